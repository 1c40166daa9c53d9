<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm3GPIBkybd
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public cdbHelpOpen As System.Windows.Forms.OpenFileDialog
    Public cdbHelpSave As System.Windows.Forms.SaveFileDialog
    Public cdbHelpFont As System.Windows.Forms.FontDialog
    Public cdbHelpColor As System.Windows.Forms.ColorDialog
	Public cdbHelpPrint As System.Windows.Forms.PrintDialog
	Public WithEvents frmTimeout As System.Windows.Forms.GroupBox
    Public WithEvents cmdCmdtstoff As System.Windows.Forms.Button
    Public WithEvents cmdCmdtst As System.Windows.Forms.Button
	Public WithEvents frmCmdLp As System.Windows.Forms.GroupBox
	Public WithEvents txtCtlrAddr As System.Windows.Forms.TextBox
    Public WithEvents cmdSetCtlr As System.Windows.Forms.Button
	Public WithEvents frmCtlrAddr As System.Windows.Forms.GroupBox
    Public WithEvents ckRen As System.Windows.Forms.CheckBox
	Public WithEvents frmREN As System.Windows.Forms.GroupBox
    Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents txtRev As System.Windows.Forms.TextBox
	Public WithEvents txtError As System.Windows.Forms.TextBox
    Public WithEvents ckDispAll As System.Windows.Forms.CheckBox
    Public WithEvents ckByteCnt As System.Windows.Forms.CheckBox
    Public WithEvents ckAutoQuery As System.Windows.Forms.CheckBox
    Public WithEvents cmdRead As System.Windows.Forms.Button
    Public WithEvents txtResults As System.Windows.Forms.TextBox
    Public WithEvents frmResults As System.Windows.Forms.GroupBox
    Public WithEvents ckLF As System.Windows.Forms.CheckBox
    Public WithEvents ckCR As System.Windows.Forms.CheckBox
    Public WithEvents combCmd As System.Windows.Forms.ComboBox
    Public WithEvents cmdSend As System.Windows.Forms.Button
	Public WithEvents frmCMD As System.Windows.Forms.GroupBox
    Public WithEvents cmdFindRQS As System.Windows.Forms.Button
    Public WithEvents cmdAllPoll As System.Windows.Forms.Button
    Public WithEvents cmdFindLstn As System.Windows.Forms.Button
    Public WithEvents cmdCLS As System.Windows.Forms.Button
    Public WithEvents cmdRST As System.Windows.Forms.Button
    Public WithEvents frm488_2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdTrig As System.Windows.Forms.Button
    Public WithEvents cmdSPoll As System.Windows.Forms.Button
    Public WithEvents cmdDevClr As System.Windows.Forms.Button
    Public WithEvents cmdIFC As System.Windows.Forms.Button
    Public WithEvents frm488_1 As System.Windows.Forms.GroupBox
    Public WithEvents txtCount As System.Windows.Forms.TextBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents cmdIDNtstoff As System.Windows.Forms.Button
    Public WithEvents cmdIDNtst As System.Windows.Forms.Button
    Public WithEvents cmdSet As System.Windows.Forms.Button
    Public WithEvents txtAddr As System.Windows.Forms.TextBox
    Public WithEvents frmAddr As System.Windows.Forms.GroupBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents frmIDNLoop As System.Windows.Forms.GroupBox
    Public WithEvents ImageLANTAVIA As System.Windows.Forms.PictureBox
    Public WithEvents lblCount As System.Windows.Forms.Label
    Public WithEvents optTMO As System.Windows.Forms.RadioButton = New System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm3GPIBkybd))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.frmTimeout = New System.Windows.Forms.GroupBox
Me.RadioButton6 = New System.Windows.Forms.RadioButton
Me.RadioButton5 = New System.Windows.Forms.RadioButton
Me.RadioButton4 = New System.Windows.Forms.RadioButton
Me.RadioButton3 = New System.Windows.Forms.RadioButton
Me.RadioButton2 = New System.Windows.Forms.RadioButton
Me.RadioButton1 = New System.Windows.Forms.RadioButton
Me.cmdCmdtstoff = New System.Windows.Forms.Button
Me.cmdCmdtst = New System.Windows.Forms.Button
Me.txtCtlrAddr = New System.Windows.Forms.TextBox
Me.cmdSetCtlr = New System.Windows.Forms.Button
Me.ckRen = New System.Windows.Forms.CheckBox
Me.cmdHelp = New System.Windows.Forms.Button
Me.ckDispAll = New System.Windows.Forms.CheckBox
Me.ckByteCnt = New System.Windows.Forms.CheckBox
Me.ckAutoQuery = New System.Windows.Forms.CheckBox
Me.cmdRead = New System.Windows.Forms.Button
Me.ckLF = New System.Windows.Forms.CheckBox
Me.ckCR = New System.Windows.Forms.CheckBox
Me.cmdSend = New System.Windows.Forms.Button
Me.cmdFindRQS = New System.Windows.Forms.Button
Me.cmdAllPoll = New System.Windows.Forms.Button
Me.cmdFindLstn = New System.Windows.Forms.Button
Me.cmdCLS = New System.Windows.Forms.Button
Me.cmdRST = New System.Windows.Forms.Button
Me.cmdTrig = New System.Windows.Forms.Button
Me.cmdSPoll = New System.Windows.Forms.Button
Me.cmdDevClr = New System.Windows.Forms.Button
Me.cmdIFC = New System.Windows.Forms.Button
Me.cmdIDNtstoff = New System.Windows.Forms.Button
Me.cmdIDNtst = New System.Windows.Forms.Button
Me.cmdSet = New System.Windows.Forms.Button
Me.txtAddr = New System.Windows.Forms.TextBox
Me.cmdExit = New System.Windows.Forms.Button
Me.ckLFTerm = New System.Windows.Forms.CheckBox
Me.ckCRTerm = New System.Windows.Forms.CheckBox
Me.txtResults = New System.Windows.Forms.TextBox
Me.combCmd = New System.Windows.Forms.ComboBox
Me.txtCount = New System.Windows.Forms.TextBox
Me.boxSignals = New System.Windows.Forms.GroupBox
Me.lblSRQ = New System.Windows.Forms.Label
Me.lblDAV = New System.Windows.Forms.Label
Me.lblIFC = New System.Windows.Forms.Label
Me.lblEOI = New System.Windows.Forms.Label
Me.lblNRFD = New System.Windows.Forms.Label
Me.lblNDAC = New System.Windows.Forms.Label
Me.lblREN = New System.Windows.Forms.Label
Me.lblATN = New System.Windows.Forms.Label
Me.cmdGTL = New System.Windows.Forms.Button
Me.cdbHelpOpen = New System.Windows.Forms.OpenFileDialog
Me.cdbHelpSave = New System.Windows.Forms.SaveFileDialog
Me.cdbHelpFont = New System.Windows.Forms.FontDialog
Me.cdbHelpColor = New System.Windows.Forms.ColorDialog
Me.cdbHelpPrint = New System.Windows.Forms.PrintDialog
Me.frmCmdLp = New System.Windows.Forms.GroupBox
Me.frmCtlrAddr = New System.Windows.Forms.GroupBox
Me.frmREN = New System.Windows.Forms.GroupBox
Me.txtRev = New System.Windows.Forms.TextBox
Me.txtError = New System.Windows.Forms.TextBox
Me.frmResults = New System.Windows.Forms.GroupBox
Me.frmCMD = New System.Windows.Forms.GroupBox
Me.lblSend = New System.Windows.Forms.Label
Me.frm488_2 = New System.Windows.Forms.GroupBox
Me.frm488_1 = New System.Windows.Forms.GroupBox
Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
Me.frmAddr = New System.Windows.Forms.GroupBox
Me.frmIDNLoop = New System.Windows.Forms.GroupBox
Me.ImageLANTAVIA = New System.Windows.Forms.PictureBox
Me.lblCount = New System.Windows.Forms.Label
Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
Me.frmTimeout.SuspendLayout()
Me.boxSignals.SuspendLayout()
Me.frmCmdLp.SuspendLayout()
Me.frmCtlrAddr.SuspendLayout()
Me.frmREN.SuspendLayout()
Me.frmResults.SuspendLayout()
Me.frmCMD.SuspendLayout()
Me.frm488_2.SuspendLayout()
Me.frm488_1.SuspendLayout()
Me.frmAddr.SuspendLayout()
Me.frmIDNLoop.SuspendLayout()
CType(Me.ImageLANTAVIA, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'frmTimeout
'
Me.frmTimeout.BackColor = System.Drawing.SystemColors.ControlLight
Me.frmTimeout.Controls.Add(Me.RadioButton6)
Me.frmTimeout.Controls.Add(Me.RadioButton5)
Me.frmTimeout.Controls.Add(Me.RadioButton4)
Me.frmTimeout.Controls.Add(Me.RadioButton3)
Me.frmTimeout.Controls.Add(Me.RadioButton2)
Me.frmTimeout.Controls.Add(Me.RadioButton1)
Me.frmTimeout.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frmTimeout.ForeColor = System.Drawing.SystemColors.ControlText
Me.frmTimeout.Location = New System.Drawing.Point(16, 479)
Me.frmTimeout.Name = "frmTimeout"
Me.frmTimeout.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frmTimeout.Size = New System.Drawing.Size(466, 35)
Me.frmTimeout.TabIndex = 50
Me.frmTimeout.TabStop = False
Me.frmTimeout.Text = "Device Timeout"
Me.ToolTip1.SetToolTip(Me.frmTimeout, "Selects GPIB bus timeouts")
'
'RadioButton6
'
Me.RadioButton6.AutoSize = True
Me.RadioButton6.Location = New System.Drawing.Point(377, 15)
Me.RadioButton6.Name = "RadioButton6"
Me.RadioButton6.Size = New System.Drawing.Size(50, 18)
Me.RadioButton6.TabIndex = 5
Me.RadioButton6.TabStop = True
Me.RadioButton6.Text = "None"
Me.RadioButton6.UseVisualStyleBackColor = True
'
'RadioButton5
'
Me.RadioButton5.AutoSize = True
Me.RadioButton5.Location = New System.Drawing.Point(304, 15)
Me.RadioButton5.Name = "RadioButton5"
Me.RadioButton5.Size = New System.Drawing.Size(55, 18)
Me.RadioButton5.TabIndex = 4
Me.RadioButton5.TabStop = True
Me.RadioButton5.Text = "10sec"
Me.RadioButton5.UseVisualStyleBackColor = True
'
'RadioButton4
'
Me.RadioButton4.AutoSize = True
Me.RadioButton4.Location = New System.Drawing.Point(239, 15)
Me.RadioButton4.Name = "RadioButton4"
Me.RadioButton4.Size = New System.Drawing.Size(49, 18)
Me.RadioButton4.TabIndex = 3
Me.RadioButton4.TabStop = True
Me.RadioButton4.Text = "3sec"
Me.RadioButton4.UseVisualStyleBackColor = True
'
'RadioButton3
'
Me.RadioButton3.AutoSize = True
Me.RadioButton3.Location = New System.Drawing.Point(175, 15)
Me.RadioButton3.Name = "RadioButton3"
Me.RadioButton3.Size = New System.Drawing.Size(49, 18)
Me.RadioButton3.TabIndex = 2
Me.RadioButton3.TabStop = True
Me.RadioButton3.Text = "1sec"
Me.RadioButton3.UseVisualStyleBackColor = True
'
'RadioButton2
'
Me.RadioButton2.AutoSize = True
Me.RadioButton2.Location = New System.Drawing.Point(91, 15)
Me.RadioButton2.Name = "RadioButton2"
Me.RadioButton2.Size = New System.Drawing.Size(57, 18)
Me.RadioButton2.TabIndex = 1
Me.RadioButton2.TabStop = True
Me.RadioButton2.Text = "300ms"
Me.RadioButton2.UseVisualStyleBackColor = True
'
'RadioButton1
'
Me.RadioButton1.AutoSize = True
Me.RadioButton1.Location = New System.Drawing.Point(14, 15)
Me.RadioButton1.Name = "RadioButton1"
Me.RadioButton1.Size = New System.Drawing.Size(57, 18)
Me.RadioButton1.TabIndex = 0
Me.RadioButton1.TabStop = True
Me.RadioButton1.Text = "100ms"
Me.RadioButton1.UseVisualStyleBackColor = True
'
'cmdCmdtstoff
'
Me.cmdCmdtstoff.BackColor = System.Drawing.SystemColors.Control
Me.cmdCmdtstoff.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCmdtstoff.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdCmdtstoff.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCmdtstoff.Location = New System.Drawing.Point(119, 17)
Me.cmdCmdtstoff.Name = "cmdCmdtstoff"
Me.cmdCmdtstoff.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCmdtstoff.Size = New System.Drawing.Size(73, 25)
Me.cmdCmdtstoff.TabIndex = 27
Me.cmdCmdtstoff.Text = "Stop Loop"
Me.ToolTip1.SetToolTip(Me.cmdCmdtstoff, "Stops Device Command loop")
Me.cmdCmdtstoff.UseVisualStyleBackColor = False
'
'cmdCmdtst
'
Me.cmdCmdtst.BackColor = System.Drawing.SystemColors.Control
Me.cmdCmdtst.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCmdtst.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdCmdtst.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCmdtst.Location = New System.Drawing.Point(14, 17)
Me.cmdCmdtst.Name = "cmdCmdtst"
Me.cmdCmdtst.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCmdtst.Size = New System.Drawing.Size(77, 25)
Me.cmdCmdtst.TabIndex = 26
Me.cmdCmdtst.Text = "Start Loop"
Me.ToolTip1.SetToolTip(Me.cmdCmdtst, "Starts loop using text inthe Device Command box")
Me.cmdCmdtst.UseVisualStyleBackColor = False
'
'txtCtlrAddr
'
Me.txtCtlrAddr.AcceptsReturn = True
Me.txtCtlrAddr.BackColor = System.Drawing.SystemColors.Window
Me.txtCtlrAddr.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtCtlrAddr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtCtlrAddr.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtCtlrAddr.Location = New System.Drawing.Point(64, 26)
Me.txtCtlrAddr.MaxLength = 0
Me.txtCtlrAddr.Name = "txtCtlrAddr"
Me.txtCtlrAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtCtlrAddr.Size = New System.Drawing.Size(33, 20)
Me.txtCtlrAddr.TabIndex = 3
Me.ToolTip1.SetToolTip(Me.txtCtlrAddr, "GPIB Controller's primary GPIB address, typically 0 or 21")
'
'cmdSetCtlr
'
Me.cmdSetCtlr.BackColor = System.Drawing.SystemColors.Control
Me.cmdSetCtlr.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdSetCtlr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdSetCtlr.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdSetCtlr.Location = New System.Drawing.Point(16, 24)
Me.cmdSetCtlr.Name = "cmdSetCtlr"
Me.cmdSetCtlr.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdSetCtlr.Size = New System.Drawing.Size(42, 25)
Me.cmdSetCtlr.TabIndex = 2
Me.cmdSetCtlr.Text = "Set"
Me.ToolTip1.SetToolTip(Me.cmdSetCtlr, "Sets new Controller Address")
Me.cmdSetCtlr.UseVisualStyleBackColor = False
'
'ckRen
'
Me.ckRen.BackColor = System.Drawing.SystemColors.ControlLight
Me.ckRen.Checked = True
Me.ckRen.CheckState = System.Windows.Forms.CheckState.Checked
Me.ckRen.Cursor = System.Windows.Forms.Cursors.Default
Me.ckRen.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ckRen.ForeColor = System.Drawing.SystemColors.ControlText
Me.ckRen.Location = New System.Drawing.Point(4, 19)
Me.ckRen.Name = "ckRen"
Me.ckRen.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ckRen.Size = New System.Drawing.Size(98, 32)
Me.ckRen.TabIndex = 8
Me.ckRen.Text = "Remote (REN)"
Me.ToolTip1.SetToolTip(Me.ckRen, "Asserts REN")
Me.ckRen.UseVisualStyleBackColor = False
'
'cmdHelp
'
Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdHelp.Location = New System.Drawing.Point(520, 33)
Me.cmdHelp.Name = "cmdHelp"
Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdHelp.Size = New System.Drawing.Size(84, 25)
Me.cmdHelp.TabIndex = 40
Me.cmdHelp.Text = "Help"
Me.ToolTip1.SetToolTip(Me.cmdHelp, "Displays help file")
Me.cmdHelp.UseVisualStyleBackColor = False
'
'ckDispAll
'
Me.ckDispAll.BackColor = System.Drawing.SystemColors.ControlLight
Me.ckDispAll.Cursor = System.Windows.Forms.Cursors.Default
Me.ckDispAll.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ckDispAll.ForeColor = System.Drawing.SystemColors.ControlText
Me.ckDispAll.Location = New System.Drawing.Point(16, 48)
Me.ckDispAll.Name = "ckDispAll"
Me.ckDispAll.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ckDispAll.Size = New System.Drawing.Size(161, 17)
Me.ckDispAll.TabIndex = 17
Me.ckDispAll.Text = "Display All Characters"
Me.ToolTip1.SetToolTip(Me.ckDispAll, "Shows all characters including non-printing characters")
Me.ckDispAll.UseVisualStyleBackColor = False
'
'ckByteCnt
'
Me.ckByteCnt.BackColor = System.Drawing.SystemColors.ControlLight
Me.ckByteCnt.Cursor = System.Windows.Forms.Cursors.Default
Me.ckByteCnt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ckByteCnt.ForeColor = System.Drawing.SystemColors.ControlText
Me.ckByteCnt.Location = New System.Drawing.Point(16, 32)
Me.ckByteCnt.Name = "ckByteCnt"
Me.ckByteCnt.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ckByteCnt.Size = New System.Drawing.Size(153, 17)
Me.ckByteCnt.TabIndex = 16
Me.ckByteCnt.Text = "Display Byte Count"
Me.ToolTip1.SetToolTip(Me.ckByteCnt, "Displays input byte count")
Me.ckByteCnt.UseVisualStyleBackColor = False
'
'ckAutoQuery
'
Me.ckAutoQuery.BackColor = System.Drawing.SystemColors.ControlLight
Me.ckAutoQuery.Cursor = System.Windows.Forms.Cursors.Default
Me.ckAutoQuery.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ckAutoQuery.ForeColor = System.Drawing.SystemColors.ControlText
Me.ckAutoQuery.Location = New System.Drawing.Point(16, 17)
Me.ckAutoQuery.Name = "ckAutoQuery"
Me.ckAutoQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ckAutoQuery.Size = New System.Drawing.Size(121, 16)
Me.ckAutoQuery.TabIndex = 15
Me.ckAutoQuery.Text = "Auto Query"
Me.ToolTip1.SetToolTip(Me.ckAutoQuery, "Reads a response to any query with a '?' in the command string")
Me.ckAutoQuery.UseVisualStyleBackColor = False
'
'cmdRead
'
Me.cmdRead.BackColor = System.Drawing.SystemColors.Control
Me.cmdRead.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdRead.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdRead.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdRead.Location = New System.Drawing.Point(223, 12)
Me.cmdRead.Name = "cmdRead"
Me.cmdRead.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdRead.Size = New System.Drawing.Size(138, 25)
Me.cmdRead.TabIndex = 20
Me.cmdRead.Text = "Read Device Response"
Me.ToolTip1.SetToolTip(Me.cmdRead, "Reads device data")
Me.cmdRead.UseVisualStyleBackColor = False
'
'ckLF
'
Me.ckLF.BackColor = System.Drawing.SystemColors.ControlLight
Me.ckLF.Checked = True
Me.ckLF.CheckState = System.Windows.Forms.CheckState.Checked
Me.ckLF.Cursor = System.Windows.Forms.Cursors.Default
Me.ckLF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ckLF.ForeColor = System.Drawing.SystemColors.ControlText
Me.ckLF.Location = New System.Drawing.Point(196, 16)
Me.ckLF.Name = "ckLF"
Me.ckLF.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ckLF.Size = New System.Drawing.Size(41, 17)
Me.ckLF.TabIndex = 11
Me.ckLF.Text = "LF"
Me.ToolTip1.SetToolTip(Me.ckLF, "Adds a linefeed terminator to command string")
Me.ckLF.UseVisualStyleBackColor = False
'
'ckCR
'
Me.ckCR.BackColor = System.Drawing.SystemColors.ControlLight
Me.ckCR.Cursor = System.Windows.Forms.Cursors.Default
Me.ckCR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ckCR.ForeColor = System.Drawing.SystemColors.ControlText
Me.ckCR.Location = New System.Drawing.Point(141, 16)
Me.ckCR.Name = "ckCR"
Me.ckCR.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ckCR.Size = New System.Drawing.Size(42, 17)
Me.ckCR.TabIndex = 10
Me.ckCR.Text = "CR"
Me.ToolTip1.SetToolTip(Me.ckCR, "Adds a carriage return character to command string")
Me.ckCR.UseVisualStyleBackColor = False
'
'cmdSend
'
Me.cmdSend.BackColor = System.Drawing.SystemColors.Control
Me.cmdSend.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdSend.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdSend.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdSend.Location = New System.Drawing.Point(312, 32)
Me.cmdSend.Name = "cmdSend"
Me.cmdSend.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdSend.Size = New System.Drawing.Size(49, 25)
Me.cmdSend.TabIndex = 913
Me.cmdSend.Text = "Send"
Me.ToolTip1.SetToolTip(Me.cmdSend, "Sends text in then Device Command String box")
Me.cmdSend.UseVisualStyleBackColor = False
'
'cmdFindRQS
'
Me.cmdFindRQS.BackColor = System.Drawing.SystemColors.Control
Me.cmdFindRQS.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdFindRQS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdFindRQS.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdFindRQS.Location = New System.Drawing.Point(16, 82)
Me.cmdFindRQS.Name = "cmdFindRQS"
Me.cmdFindRQS.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdFindRQS.Size = New System.Drawing.Size(84, 25)
Me.cmdFindRQS.TabIndex = 36
Me.cmdFindRQS.Text = "Find RSQ"
Me.ToolTip1.SetToolTip(Me.cmdFindRQS, "Finds device asserting SRQ")
Me.cmdFindRQS.UseVisualStyleBackColor = False
'
'cmdAllPoll
'
Me.cmdAllPoll.BackColor = System.Drawing.SystemColors.Control
Me.cmdAllPoll.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdAllPoll.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdAllPoll.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdAllPoll.Location = New System.Drawing.Point(16, 50)
Me.cmdAllPoll.Name = "cmdAllPoll"
Me.cmdAllPoll.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdAllPoll.Size = New System.Drawing.Size(84, 25)
Me.cmdAllPoll.TabIndex = 35
Me.cmdAllPoll.Text = "All Poll"
Me.ToolTip1.SetToolTip(Me.cmdAllPoll, "Serial Polls all GPIB devices")
Me.cmdAllPoll.UseVisualStyleBackColor = False
'
'cmdFindLstn
'
Me.cmdFindLstn.BackColor = System.Drawing.SystemColors.Control
Me.cmdFindLstn.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdFindLstn.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdFindLstn.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdFindLstn.Location = New System.Drawing.Point(16, 19)
Me.cmdFindLstn.Name = "cmdFindLstn"
Me.cmdFindLstn.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdFindLstn.Size = New System.Drawing.Size(84, 25)
Me.cmdFindLstn.TabIndex = 34
Me.cmdFindLstn.Text = "Find Listeners"
Me.ToolTip1.SetToolTip(Me.cmdFindLstn, "Finds all GPIB devices on the bus")
Me.cmdFindLstn.UseVisualStyleBackColor = False
'
'cmdCLS
'
Me.cmdCLS.BackColor = System.Drawing.SystemColors.Control
Me.cmdCLS.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCLS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdCLS.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCLS.Location = New System.Drawing.Point(16, 144)
Me.cmdCLS.Name = "cmdCLS"
Me.cmdCLS.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCLS.Size = New System.Drawing.Size(84, 25)
Me.cmdCLS.TabIndex = 38
Me.cmdCLS.Text = "Send  *CLS"
Me.ToolTip1.SetToolTip(Me.cmdCLS, "Sends *CLS to the set device")
Me.cmdCLS.UseVisualStyleBackColor = False
'
'cmdRST
'
Me.cmdRST.BackColor = System.Drawing.SystemColors.Control
Me.cmdRST.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdRST.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdRST.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdRST.Location = New System.Drawing.Point(16, 113)
Me.cmdRST.Name = "cmdRST"
Me.cmdRST.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdRST.Size = New System.Drawing.Size(84, 25)
Me.cmdRST.TabIndex = 37
Me.cmdRST.Text = "Send *RST"
Me.ToolTip1.SetToolTip(Me.cmdRST, "Sends *RST to the set device")
Me.cmdRST.UseVisualStyleBackColor = False
'
'cmdTrig
'
Me.cmdTrig.BackColor = System.Drawing.SystemColors.Control
Me.cmdTrig.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdTrig.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdTrig.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdTrig.Location = New System.Drawing.Point(16, 106)
Me.cmdTrig.Name = "cmdTrig"
Me.cmdTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdTrig.Size = New System.Drawing.Size(84, 25)
Me.cmdTrig.TabIndex = 32
Me.cmdTrig.Text = "Trigger"
Me.ToolTip1.SetToolTip(Me.cmdTrig, "Triggers the set device")
Me.cmdTrig.UseVisualStyleBackColor = False
'
'cmdSPoll
'
Me.cmdSPoll.BackColor = System.Drawing.SystemColors.Control
Me.cmdSPoll.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdSPoll.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdSPoll.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdSPoll.Location = New System.Drawing.Point(16, 75)
Me.cmdSPoll.Name = "cmdSPoll"
Me.cmdSPoll.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdSPoll.Size = New System.Drawing.Size(84, 25)
Me.cmdSPoll.TabIndex = 31
Me.cmdSPoll.Text = "Serial Poll"
Me.ToolTip1.SetToolTip(Me.cmdSPoll, "Serial Polls the set device")
Me.cmdSPoll.UseVisualStyleBackColor = False
'
'cmdDevClr
'
Me.cmdDevClr.BackColor = System.Drawing.SystemColors.Control
Me.cmdDevClr.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdDevClr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdDevClr.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdDevClr.Location = New System.Drawing.Point(16, 44)
Me.cmdDevClr.Name = "cmdDevClr"
Me.cmdDevClr.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdDevClr.Size = New System.Drawing.Size(84, 25)
Me.cmdDevClr.TabIndex = 30
Me.cmdDevClr.Text = "Device Clear"
Me.ToolTip1.SetToolTip(Me.cmdDevClr, "Sends Device Clear to the set device")
Me.cmdDevClr.UseVisualStyleBackColor = False
'
'cmdIFC
'
Me.cmdIFC.BackColor = System.Drawing.SystemColors.Control
Me.cmdIFC.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdIFC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdIFC.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdIFC.Location = New System.Drawing.Point(16, 16)
Me.cmdIFC.Name = "cmdIFC"
Me.cmdIFC.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdIFC.Size = New System.Drawing.Size(84, 25)
Me.cmdIFC.TabIndex = 29
Me.cmdIFC.Text = "Send IFC"
Me.ToolTip1.SetToolTip(Me.cmdIFC, "Sends IFC (Abort) to all devices")
Me.cmdIFC.UseVisualStyleBackColor = False
'
'cmdIDNtstoff
'
Me.cmdIDNtstoff.BackColor = System.Drawing.SystemColors.Control
Me.cmdIDNtstoff.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdIDNtstoff.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdIDNtstoff.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdIDNtstoff.Location = New System.Drawing.Point(119, 19)
Me.cmdIDNtstoff.Name = "cmdIDNtstoff"
Me.cmdIDNtstoff.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdIDNtstoff.Size = New System.Drawing.Size(73, 25)
Me.cmdIDNtstoff.TabIndex = 24
Me.cmdIDNtstoff.Text = "Stop Loop"
Me.ToolTip1.SetToolTip(Me.cmdIDNtstoff, "Stops *IDN? query loop")
Me.cmdIDNtstoff.UseVisualStyleBackColor = False
'
'cmdIDNtst
'
Me.cmdIDNtst.BackColor = System.Drawing.SystemColors.Control
Me.cmdIDNtst.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdIDNtst.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdIDNtst.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdIDNtst.Location = New System.Drawing.Point(14, 19)
Me.cmdIDNtst.Name = "cmdIDNtst"
Me.cmdIDNtst.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdIDNtst.Size = New System.Drawing.Size(75, 25)
Me.cmdIDNtst.TabIndex = 23
Me.cmdIDNtst.Text = "Run Loop"
Me.ToolTip1.SetToolTip(Me.cmdIDNtst, "Starts *IDN? query loop")
Me.cmdIDNtst.UseVisualStyleBackColor = False
'
'cmdSet
'
Me.cmdSet.BackColor = System.Drawing.SystemColors.Control
Me.cmdSet.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdSet.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdSet.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdSet.Location = New System.Drawing.Point(14, 22)
Me.cmdSet.Name = "cmdSet"
Me.cmdSet.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdSet.Size = New System.Drawing.Size(38, 25)
Me.cmdSet.TabIndex = 5
Me.cmdSet.Text = "Set"
Me.ToolTip1.SetToolTip(Me.cmdSet, "Sets current device address")
Me.cmdSet.UseVisualStyleBackColor = False
'
'txtAddr
'
Me.txtAddr.AcceptsReturn = True
Me.txtAddr.BackColor = System.Drawing.SystemColors.Window
Me.txtAddr.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtAddr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtAddr.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtAddr.Location = New System.Drawing.Point(58, 24)
Me.txtAddr.MaxLength = 0
Me.txtAddr.Name = "txtAddr"
Me.txtAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtAddr.Size = New System.Drawing.Size(42, 20)
Me.txtAddr.TabIndex = 6
Me.ToolTip1.SetToolTip(Me.txtAddr, "Device Primary addresses 0-30, secondary addresses 0000-3030")
'
'cmdExit
'
Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdExit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdExit.Location = New System.Drawing.Point(520, 489)
Me.cmdExit.Name = "cmdExit"
Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdExit.Size = New System.Drawing.Size(84, 25)
Me.cmdExit.TabIndex = 39
Me.cmdExit.Text = "Close"
Me.ToolTip1.SetToolTip(Me.cmdExit, "Closes the GPIB keyboard window")
Me.cmdExit.UseVisualStyleBackColor = False
'
'ckLFTerm
'
Me.ckLFTerm.AutoSize = True
Me.ckLFTerm.Location = New System.Drawing.Point(269, 48)
Me.ckLFTerm.Name = "ckLFTerm"
Me.ckLFTerm.Size = New System.Drawing.Size(91, 18)
Me.ckLFTerm.TabIndex = 19
Me.ckLFTerm.Text = "LF Terminator" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
Me.ToolTip1.SetToolTip(Me.ckLFTerm, "Sets LineFeed as the read string terminator")
Me.ckLFTerm.UseVisualStyleBackColor = True
'
'ckCRTerm
'
Me.ckCRTerm.AutoSize = True
Me.ckCRTerm.Location = New System.Drawing.Point(164, 48)
Me.ckCRTerm.Name = "ckCRTerm"
Me.ckCRTerm.Size = New System.Drawing.Size(93, 18)
Me.ckCRTerm.TabIndex = 18
Me.ckCRTerm.Text = "CR Terminator"
Me.ToolTip1.SetToolTip(Me.ckCRTerm, "Sets Carriage Return as the read string terminator")
Me.ckCRTerm.UseVisualStyleBackColor = True
'
'txtResults
'
Me.txtResults.AcceptsReturn = True
Me.txtResults.BackColor = System.Drawing.SystemColors.Window
Me.txtResults.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtResults.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtResults.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtResults.Location = New System.Drawing.Point(14, 71)
Me.txtResults.MaxLength = 0
Me.txtResults.Multiline = True
Me.txtResults.Name = "txtResults"
Me.txtResults.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtResults.Size = New System.Drawing.Size(345, 73)
Me.txtResults.TabIndex = 21
Me.ToolTip1.SetToolTip(Me.txtResults, "Displays command results or device response")
'
'combCmd
'
Me.combCmd.BackColor = System.Drawing.SystemColors.Window
Me.combCmd.Cursor = System.Windows.Forms.Cursors.Default
Me.combCmd.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.combCmd.ForeColor = System.Drawing.SystemColors.WindowText
Me.combCmd.Location = New System.Drawing.Point(16, 36)
Me.combCmd.Name = "combCmd"
Me.combCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.combCmd.Size = New System.Drawing.Size(282, 22)
Me.combCmd.TabIndex = 12
Me.ToolTip1.SetToolTip(Me.combCmd, "ASCII command string")
'
'txtCount
'
Me.txtCount.AcceptsReturn = True
Me.txtCount.BackColor = System.Drawing.SystemColors.Window
Me.txtCount.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtCount.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtCount.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtCount.Location = New System.Drawing.Point(278, 378)
Me.txtCount.MaxLength = 0
Me.txtCount.Name = "txtCount"
Me.txtCount.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtCount.Size = New System.Drawing.Size(81, 20)
Me.txtCount.TabIndex = 32
Me.txtCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.ToolTip1.SetToolTip(Me.txtCount, "Displays number of test loops executed")
Me.txtCount.Visible = False
'
'boxSignals
'
Me.boxSignals.BackColor = System.Drawing.SystemColors.ControlLight
Me.boxSignals.Controls.Add(Me.lblSRQ)
Me.boxSignals.Controls.Add(Me.lblDAV)
Me.boxSignals.Controls.Add(Me.lblIFC)
Me.boxSignals.Controls.Add(Me.lblEOI)
Me.boxSignals.Controls.Add(Me.lblNRFD)
Me.boxSignals.Controls.Add(Me.lblNDAC)
Me.boxSignals.Controls.Add(Me.lblREN)
Me.boxSignals.Controls.Add(Me.lblATN)
Me.boxSignals.Location = New System.Drawing.Point(423, 64)
Me.boxSignals.Name = "boxSignals"
Me.boxSignals.Size = New System.Drawing.Size(59, 171)
Me.boxSignals.TabIndex = 41
Me.boxSignals.TabStop = False
Me.boxSignals.Text = " GPIB   Signals"
Me.ToolTip1.SetToolTip(Me.boxSignals, "Displays GPIB Bus Signals at the end of the last command")
'
'lblSRQ
'
Me.lblSRQ.AutoSize = True
Me.lblSRQ.Location = New System.Drawing.Point(12, 80)
Me.lblSRQ.Name = "lblSRQ"
Me.lblSRQ.Size = New System.Drawing.Size(29, 14)
Me.lblSRQ.TabIndex = 44
Me.lblSRQ.Text = "SRQ"
'
'lblDAV
'
Me.lblDAV.AutoSize = True
Me.lblDAV.Location = New System.Drawing.Point(12, 140)
Me.lblDAV.Name = "lblDAV"
Me.lblDAV.Size = New System.Drawing.Size(29, 14)
Me.lblDAV.TabIndex = 49
Me.lblDAV.Text = "DAV"
'
'lblIFC
'
Me.lblIFC.AutoSize = True
Me.lblIFC.Location = New System.Drawing.Point(12, 95)
Me.lblIFC.Name = "lblIFC"
Me.lblIFC.Size = New System.Drawing.Size(22, 14)
Me.lblIFC.TabIndex = 46
Me.lblIFC.Text = "IFC"
'
'lblEOI
'
Me.lblEOI.AutoSize = True
Me.lblEOI.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblEOI.Location = New System.Drawing.Point(12, 35)
Me.lblEOI.Name = "lblEOI"
Me.lblEOI.Size = New System.Drawing.Size(23, 14)
Me.lblEOI.TabIndex = 42
Me.lblEOI.Text = "EOI"
'
'lblNRFD
'
Me.lblNRFD.AutoSize = True
Me.lblNRFD.Location = New System.Drawing.Point(12, 110)
Me.lblNRFD.Name = "lblNRFD"
Me.lblNRFD.Size = New System.Drawing.Size(34, 14)
Me.lblNRFD.TabIndex = 47
Me.lblNRFD.Text = "NRFD"
'
'lblNDAC
'
Me.lblNDAC.AutoSize = True
Me.lblNDAC.Location = New System.Drawing.Point(12, 125)
Me.lblNDAC.Name = "lblNDAC"
Me.lblNDAC.Size = New System.Drawing.Size(36, 14)
Me.lblNDAC.TabIndex = 48
Me.lblNDAC.Text = "NDAC"
'
'lblREN
'
Me.lblREN.AutoSize = True
Me.lblREN.Location = New System.Drawing.Point(12, 65)
Me.lblREN.Name = "lblREN"
Me.lblREN.Size = New System.Drawing.Size(27, 14)
Me.lblREN.TabIndex = 45
Me.lblREN.Text = "REN"
'
'lblATN
'
Me.lblATN.AutoSize = True
Me.lblATN.Location = New System.Drawing.Point(12, 50)
Me.lblATN.Name = "lblATN"
Me.lblATN.Size = New System.Drawing.Size(27, 14)
Me.lblATN.TabIndex = 43
Me.lblATN.Text = "ATN"
'
'cmdGTL
'
Me.cmdGTL.BackColor = System.Drawing.SystemColors.Control
Me.cmdGTL.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdGTL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdGTL.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdGTL.Location = New System.Drawing.Point(16, 137)
Me.cmdGTL.Name = "cmdGTL"
Me.cmdGTL.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdGTL.Size = New System.Drawing.Size(84, 25)
Me.cmdGTL.TabIndex = 33
Me.cmdGTL.Text = "Go to Local"
Me.ToolTip1.SetToolTip(Me.cmdGTL, "Triggers the set device")
Me.cmdGTL.UseVisualStyleBackColor = False
'
'cdbHelpOpen
'
Me.cdbHelpOpen.FileName = "GPIBkybd.chm"
'
'frmCmdLp
'
Me.frmCmdLp.BackColor = System.Drawing.SystemColors.ControlLight
Me.frmCmdLp.Controls.Add(Me.cmdCmdtstoff)
Me.frmCmdLp.Controls.Add(Me.cmdCmdtst)
Me.frmCmdLp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frmCmdLp.ForeColor = System.Drawing.SystemColors.ControlText
Me.frmCmdLp.Location = New System.Drawing.Point(16, 415)
Me.frmCmdLp.Name = "frmCmdLp"
Me.frmCmdLp.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frmCmdLp.Size = New System.Drawing.Size(209, 51)
Me.frmCmdLp.TabIndex = 25
Me.frmCmdLp.TabStop = False
Me.frmCmdLp.Text = "Device Command Loop"
'
'frmCtlrAddr
'
Me.frmCtlrAddr.BackColor = System.Drawing.SystemColors.ControlLight
Me.frmCtlrAddr.Controls.Add(Me.txtCtlrAddr)
Me.frmCtlrAddr.Controls.Add(Me.cmdSetCtlr)
Me.frmCtlrAddr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frmCtlrAddr.ForeColor = System.Drawing.SystemColors.ControlText
Me.frmCtlrAddr.Location = New System.Drawing.Point(16, 35)
Me.frmCtlrAddr.Name = "frmCtlrAddr"
Me.frmCtlrAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frmCtlrAddr.Size = New System.Drawing.Size(120, 59)
Me.frmCtlrAddr.TabIndex = 1
Me.frmCtlrAddr.TabStop = False
Me.frmCtlrAddr.Text = "Controller Address"
'
'frmREN
'
Me.frmREN.BackColor = System.Drawing.SystemColors.ControlLight
Me.frmREN.Controls.Add(Me.ckRen)
Me.frmREN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frmREN.ForeColor = System.Drawing.SystemColors.ControlText
Me.frmREN.Location = New System.Drawing.Point(285, 37)
Me.frmREN.Name = "frmREN"
Me.frmREN.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frmREN.Size = New System.Drawing.Size(108, 57)
Me.frmREN.TabIndex = 7
Me.frmREN.TabStop = False
Me.frmREN.Text = "REN Line"
'
'txtRev
'
Me.txtRev.AcceptsReturn = True
Me.txtRev.BackColor = System.Drawing.SystemColors.InactiveBorder
Me.txtRev.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtRev.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtRev.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtRev.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtRev.Location = New System.Drawing.Point(307, 520)
Me.txtRev.MaxLength = 0
Me.txtRev.Name = "txtRev"
Me.txtRev.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtRev.Size = New System.Drawing.Size(175, 13)
Me.txtRev.TabIndex = 26
'
'txtError
'
Me.txtError.AcceptsReturn = True
Me.txtError.BackColor = System.Drawing.SystemColors.Window
Me.txtError.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtError.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtError.Location = New System.Drawing.Point(1, 0)
Me.txtError.MaxLength = 0
Me.txtError.Multiline = True
Me.txtError.Name = "txtError"
Me.txtError.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtError.Size = New System.Drawing.Size(644, 31)
Me.txtError.TabIndex = 20
Me.txtError.Visible = False
'
'frmResults
'
Me.frmResults.BackColor = System.Drawing.SystemColors.ControlLight
Me.frmResults.Controls.Add(Me.ckLFTerm)
Me.frmResults.Controls.Add(Me.ckCRTerm)
Me.frmResults.Controls.Add(Me.ckDispAll)
Me.frmResults.Controls.Add(Me.ckByteCnt)
Me.frmResults.Controls.Add(Me.ckAutoQuery)
Me.frmResults.Controls.Add(Me.cmdRead)
Me.frmResults.Controls.Add(Me.txtResults)
Me.frmResults.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frmResults.ForeColor = System.Drawing.SystemColors.ControlText
Me.frmResults.Location = New System.Drawing.Point(16, 183)
Me.frmResults.Name = "frmResults"
Me.frmResults.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frmResults.Size = New System.Drawing.Size(377, 155)
Me.frmResults.TabIndex = 14
Me.frmResults.TabStop = False
Me.frmResults.Text = "Device Response"
'
'frmCMD
'
Me.frmCMD.BackColor = System.Drawing.SystemColors.ControlLight
Me.frmCMD.Controls.Add(Me.lblSend)
Me.frmCMD.Controls.Add(Me.ckLF)
Me.frmCMD.Controls.Add(Me.combCmd)
Me.frmCMD.Controls.Add(Me.ckCR)
Me.frmCMD.Controls.Add(Me.cmdSend)
Me.frmCMD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frmCMD.ForeColor = System.Drawing.SystemColors.ControlText
Me.frmCMD.Location = New System.Drawing.Point(16, 104)
Me.frmCMD.Name = "frmCMD"
Me.frmCMD.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frmCMD.Size = New System.Drawing.Size(377, 67)
Me.frmCMD.TabIndex = 9
Me.frmCMD.TabStop = False
Me.frmCMD.Text = "Device Command"
'
'lblSend
'
Me.lblSend.AutoSize = True
Me.lblSend.Location = New System.Drawing.Point(21, 16)
Me.lblSend.Name = "lblSend"
Me.lblSend.Size = New System.Drawing.Size(113, 14)
Me.lblSend.TabIndex = 43
Me.lblSend.Text = "Command Terminators"
'
'frm488_2
'
Me.frm488_2.BackColor = System.Drawing.SystemColors.ControlLight
Me.frm488_2.Controls.Add(Me.cmdFindRQS)
Me.frm488_2.Controls.Add(Me.cmdAllPoll)
Me.frm488_2.Controls.Add(Me.cmdFindLstn)
Me.frm488_2.Controls.Add(Me.cmdCLS)
Me.frm488_2.Controls.Add(Me.cmdRST)
Me.frm488_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frm488_2.ForeColor = System.Drawing.SystemColors.ControlText
Me.frm488_2.Location = New System.Drawing.Point(504, 246)
Me.frm488_2.Name = "frm488_2"
Me.frm488_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frm488_2.Size = New System.Drawing.Size(113, 179)
Me.frm488_2.TabIndex = 33
Me.frm488_2.TabStop = False
Me.frm488_2.Text = "488.2 Commands"
'
'frm488_1
'
Me.frm488_1.BackColor = System.Drawing.SystemColors.ControlLight
Me.frm488_1.Controls.Add(Me.cmdGTL)
Me.frm488_1.Controls.Add(Me.cmdTrig)
Me.frm488_1.Controls.Add(Me.cmdSPoll)
Me.frm488_1.Controls.Add(Me.cmdDevClr)
Me.frm488_1.Controls.Add(Me.cmdIFC)
Me.frm488_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frm488_1.ForeColor = System.Drawing.SystemColors.ControlText
Me.frm488_1.Location = New System.Drawing.Point(504, 64)
Me.frm488_1.Name = "frm488_1"
Me.frm488_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frm488_1.Size = New System.Drawing.Size(113, 171)
Me.frm488_1.TabIndex = 28
Me.frm488_1.TabStop = False
Me.frm488_1.Text = "488.1 Commands"
'
'Timer1
'
Me.Timer1.Enabled = True
Me.Timer1.Interval = 250
'
'frmAddr
'
Me.frmAddr.BackColor = System.Drawing.SystemColors.ControlLight
Me.frmAddr.Controls.Add(Me.cmdSet)
Me.frmAddr.Controls.Add(Me.txtAddr)
Me.frmAddr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frmAddr.ForeColor = System.Drawing.SystemColors.ControlText
Me.frmAddr.Location = New System.Drawing.Point(157, 35)
Me.frmAddr.Name = "frmAddr"
Me.frmAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frmAddr.Size = New System.Drawing.Size(116, 57)
Me.frmAddr.TabIndex = 4
Me.frmAddr.TabStop = False
Me.frmAddr.Text = " Device Address"
'
'frmIDNLoop
'
Me.frmIDNLoop.BackColor = System.Drawing.SystemColors.ControlLight
Me.frmIDNLoop.Controls.Add(Me.cmdIDNtst)
Me.frmIDNLoop.Controls.Add(Me.cmdIDNtstoff)
Me.frmIDNLoop.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frmIDNLoop.ForeColor = System.Drawing.SystemColors.ControlText
Me.frmIDNLoop.Location = New System.Drawing.Point(16, 352)
Me.frmIDNLoop.Name = "frmIDNLoop"
Me.frmIDNLoop.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frmIDNLoop.Size = New System.Drawing.Size(209, 51)
Me.frmIDNLoop.TabIndex = 22
Me.frmIDNLoop.TabStop = False
Me.frmIDNLoop.Text = "IDN Message Loop"
'
'ImageLANTAVIA
'
Me.ImageLANTAVIA.Cursor = System.Windows.Forms.Cursors.Default
Me.ImageLANTAVIA.Image = CType(resources.GetObject("ImageLANTAVIA.Image"), System.Drawing.Image)
Me.ImageLANTAVIA.Location = New System.Drawing.Point(480, 432)
Me.ImageLANTAVIA.Name = "ImageLANTAVIA"
Me.ImageLANTAVIA.Size = New System.Drawing.Size(156, 51)
Me.ImageLANTAVIA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
Me.ImageLANTAVIA.TabIndex = 45
Me.ImageLANTAVIA.TabStop = False
'
'lblCount
'
Me.lblCount.BackColor = System.Drawing.SystemColors.Control
Me.lblCount.Cursor = System.Windows.Forms.Cursors.Default
Me.lblCount.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblCount.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblCount.Location = New System.Drawing.Point(282, 354)
Me.lblCount.Name = "lblCount"
Me.lblCount.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblCount.Size = New System.Drawing.Size(77, 17)
Me.lblCount.TabIndex = 8
Me.lblCount.Text = "Loop Count"
Me.lblCount.Visible = False
'
'HelpProvider1
'
Me.HelpProvider1.HelpNamespace = "GPIBkybd.chm"
'
'Timer2
'
Me.Timer2.Enabled = True
Me.Timer2.Interval = 250
'
'frm3GPIBkybd
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.ClientSize = New System.Drawing.Size(645, 533)
Me.Controls.Add(Me.boxSignals)
Me.Controls.Add(Me.frmTimeout)
Me.Controls.Add(Me.frmCmdLp)
Me.Controls.Add(Me.frmCtlrAddr)
Me.Controls.Add(Me.frmREN)
Me.Controls.Add(Me.cmdHelp)
Me.Controls.Add(Me.txtRev)
Me.Controls.Add(Me.txtError)
Me.Controls.Add(Me.frmResults)
Me.Controls.Add(Me.frmCMD)
Me.Controls.Add(Me.frm488_2)
Me.Controls.Add(Me.frm488_1)
Me.Controls.Add(Me.txtCount)
Me.Controls.Add(Me.frmAddr)
Me.Controls.Add(Me.cmdExit)
Me.Controls.Add(Me.frmIDNLoop)
Me.Controls.Add(Me.ImageLANTAVIA)
Me.Controls.Add(Me.lblCount)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(4, 23)
Me.Name = "frm3GPIBkybd"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text = "LANTAVIA COMMUNICATE (GPIBkybd)"
Me.frmTimeout.ResumeLayout(False)
Me.frmTimeout.PerformLayout()
Me.boxSignals.ResumeLayout(False)
Me.boxSignals.PerformLayout()
Me.frmCmdLp.ResumeLayout(False)
Me.frmCtlrAddr.ResumeLayout(False)
Me.frmCtlrAddr.PerformLayout()
Me.frmREN.ResumeLayout(False)
Me.frmResults.ResumeLayout(False)
Me.frmResults.PerformLayout()
Me.frmCMD.ResumeLayout(False)
Me.frmCMD.PerformLayout()
Me.frm488_2.ResumeLayout(False)
Me.frm488_1.ResumeLayout(False)
Me.frmAddr.ResumeLayout(False)
Me.frmAddr.PerformLayout()
Me.frmIDNLoop.ResumeLayout(False)
CType(Me.ImageLANTAVIA, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblSend As System.Windows.Forms.Label
    Friend WithEvents ckLFTerm As System.Windows.Forms.CheckBox
    Friend WithEvents ckCRTerm As System.Windows.Forms.CheckBox
    Friend WithEvents boxSignals As System.Windows.Forms.GroupBox
    Friend WithEvents lblEOI As System.Windows.Forms.Label
    Friend WithEvents lblNRFD As System.Windows.Forms.Label
    Friend WithEvents lblNDAC As System.Windows.Forms.Label
    Friend WithEvents lblREN As System.Windows.Forms.Label
    Friend WithEvents lblATN As System.Windows.Forms.Label
    Friend WithEvents lblDAV As System.Windows.Forms.Label
    Friend WithEvents lblIFC As System.Windows.Forms.Label
    Friend WithEvents lblSRQ As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents cmdGTL As System.Windows.Forms.Button
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
#End Region
End Class
