<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnExit = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.btnRead = New System.Windows.Forms.Button()
        Me.ckAuto = New System.Windows.Forms.CheckBox()
        Me.txtResults = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.txtSend = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIberr = New System.Windows.Forms.TextBox()
        Me.txtIbsta = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtAddr = New System.Windows.Forms.TextBox()
        Me.btnSet = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnSendRST = New System.Windows.Forms.Button()
        Me.btnFindlstn = New System.Windows.Forms.Button()
        Me.btnSendCLS = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnSPoll = New System.Windows.Forms.Button()
        Me.btnTrigger = New System.Windows.Forms.Button()
        Me.btnSendIFC = New System.Windows.Forms.Button()
        Me.btnDevClr = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.iberrETAB1 = New System.Windows.Forms.Label()
        Me.iberrESRQ1 = New System.Windows.Forms.Label()
        Me.iberrESTB1 = New System.Windows.Forms.Label()
        Me.iberrEBUS1 = New System.Windows.Forms.Label()
        Me.iberrEFSO1 = New System.Windows.Forms.Label()
        Me.iberrECAP1 = New System.Windows.Forms.Label()
        Me.iberrEOIP1 = New System.Windows.Forms.Label()
        Me.iberrENEB1 = New System.Windows.Forms.Label()
        Me.iberrEABO1 = New System.Windows.Forms.Label()
        Me.iberrESAC1 = New System.Windows.Forms.Label()
        Me.iberrEARG1 = New System.Windows.Forms.Label()
        Me.iberrEADR1 = New System.Windows.Forms.Label()
        Me.iberrENOL1 = New System.Windows.Forms.Label()
        Me.iberrECIC1 = New System.Windows.Forms.Label()
        Me.iberrEDVR1 = New System.Windows.Forms.Label()
        Me.iberrETAB = New System.Windows.Forms.Label()
        Me.iberrESRQ = New System.Windows.Forms.Label()
        Me.iberrESTB = New System.Windows.Forms.Label()
        Me.iberrEBUS = New System.Windows.Forms.Label()
        Me.iberrEFSO = New System.Windows.Forms.Label()
        Me.iberrECAP = New System.Windows.Forms.Label()
        Me.iberrEOIP = New System.Windows.Forms.Label()
        Me.iberrENEB = New System.Windows.Forms.Label()
        Me.iberrEABO = New System.Windows.Forms.Label()
        Me.iberrESAC = New System.Windows.Forms.Label()
        Me.iberrEARG = New System.Windows.Forms.Label()
        Me.iberrEADR = New System.Windows.Forms.Label()
        Me.iberrENOL = New System.Windows.Forms.Label()
        Me.iberrECIC = New System.Windows.Forms.Label()
        Me.iberrEDVR = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ibstaDCAS1 = New System.Windows.Forms.Label()
        Me.ibstaDTAS1 = New System.Windows.Forms.Label()
        Me.ibstaLACS1 = New System.Windows.Forms.Label()
        Me.ibstaTACS1 = New System.Windows.Forms.Label()
        Me.ibstaATN1 = New System.Windows.Forms.Label()
        Me.ibstaCIC1 = New System.Windows.Forms.Label()
        Me.ibstaRREM1 = New System.Windows.Forms.Label()
        Me.ibstaLOK1 = New System.Windows.Forms.Label()
        Me.ibstaCMPL1 = New System.Windows.Forms.Label()
        Me.ibstaRQS1 = New System.Windows.Forms.Label()
        Me.ibstaSRQI1 = New System.Windows.Forms.Label()
        Me.ibstaEND1 = New System.Windows.Forms.Label()
        Me.ibstaTIMO1 = New System.Windows.Forms.Label()
        Me.ibstaERR1 = New System.Windows.Forms.Label()
        Me.ibstaDCAS = New System.Windows.Forms.Label()
        Me.ibstaDTAS = New System.Windows.Forms.Label()
        Me.ibstaLACS = New System.Windows.Forms.Label()
        Me.ibstaTACS = New System.Windows.Forms.Label()
        Me.ibstaATN = New System.Windows.Forms.Label()
        Me.ibstaCIC = New System.Windows.Forms.Label()
        Me.ibstaRREM = New System.Windows.Forms.Label()
        Me.ibstaLOK = New System.Windows.Forms.Label()
        Me.ibstaCMPL = New System.Windows.Forms.Label()
        Me.ibstaRQS = New System.Windows.Forms.Label()
        Me.ibstaSRQI = New System.Windows.Forms.Label()
        Me.ibstaEND = New System.Windows.Forms.Label()
        Me.ibstaTIMO = New System.Windows.Forms.Label()
        Me.ibstaERR = New System.Windows.Forms.Label()
        Me.ImageICS = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ImageICS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(278, 414)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(100, 28)
        Me.btnExit.TabIndex = 35
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btnRead)
        Me.GroupBox8.Controls.Add(Me.ckAuto)
        Me.GroupBox8.Controls.Add(Me.txtResults)
        Me.GroupBox8.Location = New System.Drawing.Point(16, 176)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(372, 217)
        Me.GroupBox8.TabIndex = 34
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Device Response"
        '
        'btnRead
        '
        Me.btnRead.Location = New System.Drawing.Point(147, 32)
        Me.btnRead.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(207, 30)
        Me.btnRead.TabIndex = 2
        Me.btnRead.Text = "Read device Response"
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'ckAuto
        '
        Me.ckAuto.AutoSize = True
        Me.ckAuto.Checked = True
        Me.ckAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAuto.Location = New System.Drawing.Point(25, 41)
        Me.ckAuto.Margin = New System.Windows.Forms.Padding(4)
        Me.ckAuto.Name = "ckAuto"
        Me.ckAuto.Size = New System.Drawing.Size(102, 21)
        Me.ckAuto.TabIndex = 1
        Me.ckAuto.Text = "Auto Query"
        Me.ckAuto.UseVisualStyleBackColor = True
        '
        'txtResults
        '
        Me.txtResults.Location = New System.Drawing.Point(13, 71)
        Me.txtResults.Margin = New System.Windows.Forms.Padding(4)
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.Size = New System.Drawing.Size(349, 137)
        Me.txtResults.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnSend)
        Me.GroupBox6.Controls.Add(Me.txtSend)
        Me.GroupBox6.Location = New System.Drawing.Point(16, 92)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(372, 76)
        Me.GroupBox6.TabIndex = 32
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Device Commands"
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(231, 31)
        Me.btnSend.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(100, 30)
        Me.btnSend.TabIndex = 1
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'txtSend
        '
        Me.txtSend.Location = New System.Drawing.Point(13, 31)
        Me.txtSend.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSend.Name = "txtSend"
        Me.txtSend.Size = New System.Drawing.Size(208, 22)
        Me.txtSend.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(201, 64)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 17)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Iberr"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(199, 28)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 17)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Ibsta"
        '
        'txtIberr
        '
        Me.txtIberr.Location = New System.Drawing.Point(247, 60)
        Me.txtIberr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIberr.Name = "txtIberr"
        Me.txtIberr.Size = New System.Drawing.Size(121, 22)
        Me.txtIberr.TabIndex = 29
        '
        'txtIbsta
        '
        Me.txtIbsta.Location = New System.Drawing.Point(247, 28)
        Me.txtIbsta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIbsta.Name = "txtIbsta"
        Me.txtIbsta.Size = New System.Drawing.Size(121, 22)
        Me.txtIbsta.TabIndex = 28
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtAddr)
        Me.GroupBox5.Controls.Add(Me.btnSet)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 15)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(160, 70)
        Me.GroupBox5.TabIndex = 27
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Device Address"
        '
        'txtAddr
        '
        Me.txtAddr.Location = New System.Drawing.Point(13, 27)
        Me.txtAddr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddr.Name = "txtAddr"
        Me.txtAddr.Size = New System.Drawing.Size(43, 22)
        Me.txtAddr.TabIndex = 3
        '
        'btnSet
        '
        Me.btnSet.Location = New System.Drawing.Point(65, 23)
        Me.btnSet.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(83, 31)
        Me.btnSet.TabIndex = 2
        Me.btnSet.Text = "Set"
        Me.btnSet.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnSendRST)
        Me.GroupBox4.Controls.Add(Me.btnFindlstn)
        Me.GroupBox4.Controls.Add(Me.btnSendCLS)
        Me.GroupBox4.Location = New System.Drawing.Point(537, 15)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(133, 169)
        Me.GroupBox4.TabIndex = 26
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "488.2 Cmds"
        '
        'btnSendRST
        '
        Me.btnSendRST.Location = New System.Drawing.Point(17, 59)
        Me.btnSendRST.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSendRST.Name = "btnSendRST"
        Me.btnSendRST.Size = New System.Drawing.Size(100, 28)
        Me.btnSendRST.TabIndex = 6
        Me.btnSendRST.Text = "Send *RST"
        Me.btnSendRST.UseVisualStyleBackColor = True
        '
        'btnFindlstn
        '
        Me.btnFindlstn.Location = New System.Drawing.Point(17, 23)
        Me.btnFindlstn.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFindlstn.Name = "btnFindlstn"
        Me.btnFindlstn.Size = New System.Drawing.Size(100, 28)
        Me.btnFindlstn.TabIndex = 1
        Me.btnFindlstn.Text = "Find Listen"
        Me.btnFindlstn.UseVisualStyleBackColor = True
        '
        'btnSendCLS
        '
        Me.btnSendCLS.Location = New System.Drawing.Point(17, 95)
        Me.btnSendCLS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSendCLS.Name = "btnSendCLS"
        Me.btnSendCLS.Size = New System.Drawing.Size(100, 28)
        Me.btnSendCLS.TabIndex = 7
        Me.btnSendCLS.Text = "Send *CLS"
        Me.btnSendCLS.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnSPoll)
        Me.GroupBox3.Controls.Add(Me.btnTrigger)
        Me.GroupBox3.Controls.Add(Me.btnSendIFC)
        Me.GroupBox3.Controls.Add(Me.btnDevClr)
        Me.GroupBox3.Location = New System.Drawing.Point(396, 15)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(133, 169)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "488.1 Cmds"
        '
        'btnSPoll
        '
        Me.btnSPoll.Location = New System.Drawing.Point(17, 95)
        Me.btnSPoll.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSPoll.Name = "btnSPoll"
        Me.btnSPoll.Size = New System.Drawing.Size(100, 30)
        Me.btnSPoll.TabIndex = 10
        Me.btnSPoll.Text = "Serial Poll"
        Me.btnSPoll.UseVisualStyleBackColor = True
        '
        'btnTrigger
        '
        Me.btnTrigger.Location = New System.Drawing.Point(17, 133)
        Me.btnTrigger.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTrigger.Name = "btnTrigger"
        Me.btnTrigger.Size = New System.Drawing.Size(100, 28)
        Me.btnTrigger.TabIndex = 11
        Me.btnTrigger.Text = "Trigger"
        Me.btnTrigger.UseVisualStyleBackColor = True
        '
        'btnSendIFC
        '
        Me.btnSendIFC.Location = New System.Drawing.Point(17, 23)
        Me.btnSendIFC.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSendIFC.Name = "btnSendIFC"
        Me.btnSendIFC.Size = New System.Drawing.Size(100, 28)
        Me.btnSendIFC.TabIndex = 8
        Me.btnSendIFC.Text = "SendIFC"
        Me.btnSendIFC.UseVisualStyleBackColor = True
        '
        'btnDevClr
        '
        Me.btnDevClr.Location = New System.Drawing.Point(17, 59)
        Me.btnDevClr.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDevClr.Name = "btnDevClr"
        Me.btnDevClr.Size = New System.Drawing.Size(100, 28)
        Me.btnDevClr.TabIndex = 9
        Me.btnDevClr.Text = "Dev Clear"
        Me.btnDevClr.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.iberrETAB1)
        Me.GroupBox2.Controls.Add(Me.iberrESRQ1)
        Me.GroupBox2.Controls.Add(Me.iberrESTB1)
        Me.GroupBox2.Controls.Add(Me.iberrEBUS1)
        Me.GroupBox2.Controls.Add(Me.iberrEFSO1)
        Me.GroupBox2.Controls.Add(Me.iberrECAP1)
        Me.GroupBox2.Controls.Add(Me.iberrEOIP1)
        Me.GroupBox2.Controls.Add(Me.iberrENEB1)
        Me.GroupBox2.Controls.Add(Me.iberrEABO1)
        Me.GroupBox2.Controls.Add(Me.iberrESAC1)
        Me.GroupBox2.Controls.Add(Me.iberrEARG1)
        Me.GroupBox2.Controls.Add(Me.iberrEADR1)
        Me.GroupBox2.Controls.Add(Me.iberrENOL1)
        Me.GroupBox2.Controls.Add(Me.iberrECIC1)
        Me.GroupBox2.Controls.Add(Me.iberrEDVR1)
        Me.GroupBox2.Controls.Add(Me.iberrETAB)
        Me.GroupBox2.Controls.Add(Me.iberrESRQ)
        Me.GroupBox2.Controls.Add(Me.iberrESTB)
        Me.GroupBox2.Controls.Add(Me.iberrEBUS)
        Me.GroupBox2.Controls.Add(Me.iberrEFSO)
        Me.GroupBox2.Controls.Add(Me.iberrECAP)
        Me.GroupBox2.Controls.Add(Me.iberrEOIP)
        Me.GroupBox2.Controls.Add(Me.iberrENEB)
        Me.GroupBox2.Controls.Add(Me.iberrEABO)
        Me.GroupBox2.Controls.Add(Me.iberrESAC)
        Me.GroupBox2.Controls.Add(Me.iberrEARG)
        Me.GroupBox2.Controls.Add(Me.iberrEADR)
        Me.GroupBox2.Controls.Add(Me.iberrENOL)
        Me.GroupBox2.Controls.Add(Me.iberrECIC)
        Me.GroupBox2.Controls.Add(Me.iberrEDVR)
        Me.GroupBox2.Location = New System.Drawing.Point(537, 191)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(133, 278)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Iberr"
        '
        'iberrETAB1
        '
        Me.iberrETAB1.AutoSize = True
        Me.iberrETAB1.Location = New System.Drawing.Point(89, 255)
        Me.iberrETAB1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrETAB1.Name = "iberrETAB1"
        Me.iberrETAB1.Size = New System.Drawing.Size(24, 17)
        Me.iberrETAB1.TabIndex = 30
        Me.iberrETAB1.Text = "20"
        '
        'iberrESRQ1
        '
        Me.iberrESRQ1.AutoSize = True
        Me.iberrESRQ1.Location = New System.Drawing.Point(89, 239)
        Me.iberrESRQ1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrESRQ1.Name = "iberrESRQ1"
        Me.iberrESRQ1.Size = New System.Drawing.Size(24, 17)
        Me.iberrESRQ1.TabIndex = 29
        Me.iberrESRQ1.Text = "16"
        '
        'iberrESTB1
        '
        Me.iberrESTB1.AutoSize = True
        Me.iberrESTB1.Location = New System.Drawing.Point(89, 223)
        Me.iberrESTB1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrESTB1.Name = "iberrESTB1"
        Me.iberrESTB1.Size = New System.Drawing.Size(24, 17)
        Me.iberrESTB1.TabIndex = 28
        Me.iberrESTB1.Text = "15"
        '
        'iberrEBUS1
        '
        Me.iberrEBUS1.AutoSize = True
        Me.iberrEBUS1.Location = New System.Drawing.Point(89, 207)
        Me.iberrEBUS1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEBUS1.Name = "iberrEBUS1"
        Me.iberrEBUS1.Size = New System.Drawing.Size(24, 17)
        Me.iberrEBUS1.TabIndex = 27
        Me.iberrEBUS1.Text = "14"
        '
        'iberrEFSO1
        '
        Me.iberrEFSO1.AutoSize = True
        Me.iberrEFSO1.Location = New System.Drawing.Point(89, 191)
        Me.iberrEFSO1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEFSO1.Name = "iberrEFSO1"
        Me.iberrEFSO1.Size = New System.Drawing.Size(24, 17)
        Me.iberrEFSO1.TabIndex = 26
        Me.iberrEFSO1.Text = "12"
        '
        'iberrECAP1
        '
        Me.iberrECAP1.AutoSize = True
        Me.iberrECAP1.Location = New System.Drawing.Point(89, 175)
        Me.iberrECAP1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrECAP1.Name = "iberrECAP1"
        Me.iberrECAP1.Size = New System.Drawing.Size(24, 17)
        Me.iberrECAP1.TabIndex = 25
        Me.iberrECAP1.Text = "11"
        '
        'iberrEOIP1
        '
        Me.iberrEOIP1.AutoSize = True
        Me.iberrEOIP1.Location = New System.Drawing.Point(89, 159)
        Me.iberrEOIP1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEOIP1.Name = "iberrEOIP1"
        Me.iberrEOIP1.Size = New System.Drawing.Size(24, 17)
        Me.iberrEOIP1.TabIndex = 24
        Me.iberrEOIP1.Text = "10"
        '
        'iberrENEB1
        '
        Me.iberrENEB1.AutoSize = True
        Me.iberrENEB1.Location = New System.Drawing.Point(89, 143)
        Me.iberrENEB1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrENEB1.Name = "iberrENEB1"
        Me.iberrENEB1.Size = New System.Drawing.Size(16, 17)
        Me.iberrENEB1.TabIndex = 23
        Me.iberrENEB1.Text = "7"
        '
        'iberrEABO1
        '
        Me.iberrEABO1.AutoSize = True
        Me.iberrEABO1.Location = New System.Drawing.Point(89, 127)
        Me.iberrEABO1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEABO1.Name = "iberrEABO1"
        Me.iberrEABO1.Size = New System.Drawing.Size(16, 17)
        Me.iberrEABO1.TabIndex = 22
        Me.iberrEABO1.Text = "6"
        '
        'iberrESAC1
        '
        Me.iberrESAC1.AutoSize = True
        Me.iberrESAC1.Location = New System.Drawing.Point(89, 111)
        Me.iberrESAC1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrESAC1.Name = "iberrESAC1"
        Me.iberrESAC1.Size = New System.Drawing.Size(16, 17)
        Me.iberrESAC1.TabIndex = 21
        Me.iberrESAC1.Text = "5"
        '
        'iberrEARG1
        '
        Me.iberrEARG1.AutoSize = True
        Me.iberrEARG1.Location = New System.Drawing.Point(89, 95)
        Me.iberrEARG1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEARG1.Name = "iberrEARG1"
        Me.iberrEARG1.Size = New System.Drawing.Size(16, 17)
        Me.iberrEARG1.TabIndex = 20
        Me.iberrEARG1.Text = "4"
        '
        'iberrEADR1
        '
        Me.iberrEADR1.AutoSize = True
        Me.iberrEADR1.Location = New System.Drawing.Point(89, 80)
        Me.iberrEADR1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEADR1.Name = "iberrEADR1"
        Me.iberrEADR1.Size = New System.Drawing.Size(16, 17)
        Me.iberrEADR1.TabIndex = 19
        Me.iberrEADR1.Text = "3"
        '
        'iberrENOL1
        '
        Me.iberrENOL1.AutoSize = True
        Me.iberrENOL1.Location = New System.Drawing.Point(89, 64)
        Me.iberrENOL1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrENOL1.Name = "iberrENOL1"
        Me.iberrENOL1.Size = New System.Drawing.Size(16, 17)
        Me.iberrENOL1.TabIndex = 18
        Me.iberrENOL1.Text = "2"
        '
        'iberrECIC1
        '
        Me.iberrECIC1.AutoSize = True
        Me.iberrECIC1.Location = New System.Drawing.Point(89, 48)
        Me.iberrECIC1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrECIC1.Name = "iberrECIC1"
        Me.iberrECIC1.Size = New System.Drawing.Size(16, 17)
        Me.iberrECIC1.TabIndex = 17
        Me.iberrECIC1.Text = "1"
        '
        'iberrEDVR1
        '
        Me.iberrEDVR1.AutoSize = True
        Me.iberrEDVR1.Location = New System.Drawing.Point(89, 32)
        Me.iberrEDVR1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEDVR1.Name = "iberrEDVR1"
        Me.iberrEDVR1.Size = New System.Drawing.Size(16, 17)
        Me.iberrEDVR1.TabIndex = 16
        Me.iberrEDVR1.Text = "0"
        '
        'iberrETAB
        '
        Me.iberrETAB.AutoSize = True
        Me.iberrETAB.Location = New System.Drawing.Point(8, 255)
        Me.iberrETAB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrETAB.Name = "iberrETAB"
        Me.iberrETAB.Size = New System.Drawing.Size(44, 17)
        Me.iberrETAB.TabIndex = 14
        Me.iberrETAB.Text = "ETAB"
        '
        'iberrESRQ
        '
        Me.iberrESRQ.AutoSize = True
        Me.iberrESRQ.Location = New System.Drawing.Point(8, 239)
        Me.iberrESRQ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrESRQ.Name = "iberrESRQ"
        Me.iberrESRQ.Size = New System.Drawing.Size(47, 17)
        Me.iberrESRQ.TabIndex = 13
        Me.iberrESRQ.Text = "ESRQ"
        '
        'iberrESTB
        '
        Me.iberrESTB.AutoSize = True
        Me.iberrESTB.Location = New System.Drawing.Point(8, 223)
        Me.iberrESTB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrESTB.Name = "iberrESTB"
        Me.iberrESTB.Size = New System.Drawing.Size(44, 17)
        Me.iberrESTB.TabIndex = 12
        Me.iberrESTB.Text = "ESTB"
        '
        'iberrEBUS
        '
        Me.iberrEBUS.AutoSize = True
        Me.iberrEBUS.Location = New System.Drawing.Point(8, 207)
        Me.iberrEBUS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEBUS.Name = "iberrEBUS"
        Me.iberrEBUS.Size = New System.Drawing.Size(45, 17)
        Me.iberrEBUS.TabIndex = 11
        Me.iberrEBUS.Text = "EBUS"
        '
        'iberrEFSO
        '
        Me.iberrEFSO.AutoSize = True
        Me.iberrEFSO.Location = New System.Drawing.Point(8, 191)
        Me.iberrEFSO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEFSO.Name = "iberrEFSO"
        Me.iberrEFSO.Size = New System.Drawing.Size(45, 17)
        Me.iberrEFSO.TabIndex = 10
        Me.iberrEFSO.Text = "EFSO"
        '
        'iberrECAP
        '
        Me.iberrECAP.AutoSize = True
        Me.iberrECAP.Location = New System.Drawing.Point(8, 175)
        Me.iberrECAP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrECAP.Name = "iberrECAP"
        Me.iberrECAP.Size = New System.Drawing.Size(44, 17)
        Me.iberrECAP.TabIndex = 9
        Me.iberrECAP.Text = "ECAP"
        '
        'iberrEOIP
        '
        Me.iberrEOIP.AutoSize = True
        Me.iberrEOIP.Location = New System.Drawing.Point(8, 159)
        Me.iberrEOIP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEOIP.Name = "iberrEOIP"
        Me.iberrEOIP.Size = New System.Drawing.Size(40, 17)
        Me.iberrEOIP.TabIndex = 8
        Me.iberrEOIP.Text = "EOIP"
        '
        'iberrENEB
        '
        Me.iberrENEB.AutoSize = True
        Me.iberrENEB.Location = New System.Drawing.Point(8, 143)
        Me.iberrENEB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrENEB.Name = "iberrENEB"
        Me.iberrENEB.Size = New System.Drawing.Size(45, 17)
        Me.iberrENEB.TabIndex = 7
        Me.iberrENEB.Text = "ENEB"
        '
        'iberrEABO
        '
        Me.iberrEABO.AutoSize = True
        Me.iberrEABO.Location = New System.Drawing.Point(8, 127)
        Me.iberrEABO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEABO.Name = "iberrEABO"
        Me.iberrEABO.Size = New System.Drawing.Size(46, 17)
        Me.iberrEABO.TabIndex = 6
        Me.iberrEABO.Text = "EABO"
        '
        'iberrESAC
        '
        Me.iberrESAC.AutoSize = True
        Me.iberrESAC.Location = New System.Drawing.Point(8, 111)
        Me.iberrESAC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrESAC.Name = "iberrESAC"
        Me.iberrESAC.Size = New System.Drawing.Size(44, 17)
        Me.iberrESAC.TabIndex = 5
        Me.iberrESAC.Text = "ESAC"
        '
        'iberrEARG
        '
        Me.iberrEARG.AutoSize = True
        Me.iberrEARG.Location = New System.Drawing.Point(8, 95)
        Me.iberrEARG.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEARG.Name = "iberrEARG"
        Me.iberrEARG.Size = New System.Drawing.Size(47, 17)
        Me.iberrEARG.TabIndex = 4
        Me.iberrEARG.Text = "EARG"
        '
        'iberrEADR
        '
        Me.iberrEADR.AutoSize = True
        Me.iberrEADR.Location = New System.Drawing.Point(8, 80)
        Me.iberrEADR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEADR.Name = "iberrEADR"
        Me.iberrEADR.Size = New System.Drawing.Size(46, 17)
        Me.iberrEADR.TabIndex = 3
        Me.iberrEADR.Text = "EADR"
        '
        'iberrENOL
        '
        Me.iberrENOL.AutoSize = True
        Me.iberrENOL.Location = New System.Drawing.Point(8, 64)
        Me.iberrENOL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrENOL.Name = "iberrENOL"
        Me.iberrENOL.Size = New System.Drawing.Size(46, 17)
        Me.iberrENOL.TabIndex = 2
        Me.iberrENOL.Text = "ENOL"
        '
        'iberrECIC
        '
        Me.iberrECIC.AutoSize = True
        Me.iberrECIC.Location = New System.Drawing.Point(8, 48)
        Me.iberrECIC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrECIC.Name = "iberrECIC"
        Me.iberrECIC.Size = New System.Drawing.Size(38, 17)
        Me.iberrECIC.TabIndex = 1
        Me.iberrECIC.Text = "ECIC"
        '
        'iberrEDVR
        '
        Me.iberrEDVR.AutoSize = True
        Me.iberrEDVR.Location = New System.Drawing.Point(8, 32)
        Me.iberrEDVR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.iberrEDVR.Name = "iberrEDVR"
        Me.iberrEDVR.Size = New System.Drawing.Size(46, 17)
        Me.iberrEDVR.TabIndex = 0
        Me.iberrEDVR.Text = "EDVR"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ibstaDCAS1)
        Me.GroupBox1.Controls.Add(Me.ibstaDTAS1)
        Me.GroupBox1.Controls.Add(Me.ibstaLACS1)
        Me.GroupBox1.Controls.Add(Me.ibstaTACS1)
        Me.GroupBox1.Controls.Add(Me.ibstaATN1)
        Me.GroupBox1.Controls.Add(Me.ibstaCIC1)
        Me.GroupBox1.Controls.Add(Me.ibstaRREM1)
        Me.GroupBox1.Controls.Add(Me.ibstaLOK1)
        Me.GroupBox1.Controls.Add(Me.ibstaCMPL1)
        Me.GroupBox1.Controls.Add(Me.ibstaRQS1)
        Me.GroupBox1.Controls.Add(Me.ibstaSRQI1)
        Me.GroupBox1.Controls.Add(Me.ibstaEND1)
        Me.GroupBox1.Controls.Add(Me.ibstaTIMO1)
        Me.GroupBox1.Controls.Add(Me.ibstaERR1)
        Me.GroupBox1.Controls.Add(Me.ibstaDCAS)
        Me.GroupBox1.Controls.Add(Me.ibstaDTAS)
        Me.GroupBox1.Controls.Add(Me.ibstaLACS)
        Me.GroupBox1.Controls.Add(Me.ibstaTACS)
        Me.GroupBox1.Controls.Add(Me.ibstaATN)
        Me.GroupBox1.Controls.Add(Me.ibstaCIC)
        Me.GroupBox1.Controls.Add(Me.ibstaRREM)
        Me.GroupBox1.Controls.Add(Me.ibstaLOK)
        Me.GroupBox1.Controls.Add(Me.ibstaCMPL)
        Me.GroupBox1.Controls.Add(Me.ibstaRQS)
        Me.GroupBox1.Controls.Add(Me.ibstaSRQI)
        Me.GroupBox1.Controls.Add(Me.ibstaEND)
        Me.GroupBox1.Controls.Add(Me.ibstaTIMO)
        Me.GroupBox1.Controls.Add(Me.ibstaERR)
        Me.GroupBox1.Location = New System.Drawing.Point(396, 191)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(133, 278)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ibsta"
        '
        'ibstaDCAS1
        '
        Me.ibstaDCAS1.AutoSize = True
        Me.ibstaDCAS1.Location = New System.Drawing.Point(93, 240)
        Me.ibstaDCAS1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaDCAS1.Name = "ibstaDCAS1"
        Me.ibstaDCAS1.Size = New System.Drawing.Size(22, 17)
        Me.ibstaDCAS1.TabIndex = 29
        Me.ibstaDCAS1.Text = "x1"
        '
        'ibstaDTAS1
        '
        Me.ibstaDTAS1.AutoSize = True
        Me.ibstaDTAS1.Location = New System.Drawing.Point(93, 223)
        Me.ibstaDTAS1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaDTAS1.Name = "ibstaDTAS1"
        Me.ibstaDTAS1.Size = New System.Drawing.Size(22, 17)
        Me.ibstaDTAS1.TabIndex = 28
        Me.ibstaDTAS1.Text = "x2"
        '
        'ibstaLACS1
        '
        Me.ibstaLACS1.AutoSize = True
        Me.ibstaLACS1.Location = New System.Drawing.Point(93, 207)
        Me.ibstaLACS1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaLACS1.Name = "ibstaLACS1"
        Me.ibstaLACS1.Size = New System.Drawing.Size(22, 17)
        Me.ibstaLACS1.TabIndex = 27
        Me.ibstaLACS1.Text = "x4"
        '
        'ibstaTACS1
        '
        Me.ibstaTACS1.AutoSize = True
        Me.ibstaTACS1.Location = New System.Drawing.Point(93, 191)
        Me.ibstaTACS1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaTACS1.Name = "ibstaTACS1"
        Me.ibstaTACS1.Size = New System.Drawing.Size(22, 17)
        Me.ibstaTACS1.TabIndex = 26
        Me.ibstaTACS1.Text = "x8"
        '
        'ibstaATN1
        '
        Me.ibstaATN1.AutoSize = True
        Me.ibstaATN1.Location = New System.Drawing.Point(87, 175)
        Me.ibstaATN1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaATN1.Name = "ibstaATN1"
        Me.ibstaATN1.Size = New System.Drawing.Size(30, 17)
        Me.ibstaATN1.TabIndex = 25
        Me.ibstaATN1.Text = "x10"
        '
        'ibstaCIC1
        '
        Me.ibstaCIC1.AutoSize = True
        Me.ibstaCIC1.Location = New System.Drawing.Point(85, 159)
        Me.ibstaCIC1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaCIC1.Name = "ibstaCIC1"
        Me.ibstaCIC1.Size = New System.Drawing.Size(30, 17)
        Me.ibstaCIC1.TabIndex = 24
        Me.ibstaCIC1.Text = "x20"
        '
        'ibstaRREM1
        '
        Me.ibstaRREM1.AutoSize = True
        Me.ibstaRREM1.Location = New System.Drawing.Point(85, 143)
        Me.ibstaRREM1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaRREM1.Name = "ibstaRREM1"
        Me.ibstaRREM1.Size = New System.Drawing.Size(30, 17)
        Me.ibstaRREM1.TabIndex = 23
        Me.ibstaRREM1.Text = "x40"
        '
        'ibstaLOK1
        '
        Me.ibstaLOK1.AutoSize = True
        Me.ibstaLOK1.Location = New System.Drawing.Point(85, 127)
        Me.ibstaLOK1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaLOK1.Name = "ibstaLOK1"
        Me.ibstaLOK1.Size = New System.Drawing.Size(30, 17)
        Me.ibstaLOK1.TabIndex = 22
        Me.ibstaLOK1.Text = "x80"
        '
        'ibstaCMPL1
        '
        Me.ibstaCMPL1.AutoSize = True
        Me.ibstaCMPL1.Location = New System.Drawing.Point(77, 111)
        Me.ibstaCMPL1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaCMPL1.Name = "ibstaCMPL1"
        Me.ibstaCMPL1.Size = New System.Drawing.Size(38, 17)
        Me.ibstaCMPL1.TabIndex = 21
        Me.ibstaCMPL1.Text = "x100"
        '
        'ibstaRQS1
        '
        Me.ibstaRQS1.AutoSize = True
        Me.ibstaRQS1.Location = New System.Drawing.Point(77, 95)
        Me.ibstaRQS1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaRQS1.Name = "ibstaRQS1"
        Me.ibstaRQS1.Size = New System.Drawing.Size(38, 17)
        Me.ibstaRQS1.TabIndex = 20
        Me.ibstaRQS1.Text = "x800"
        '
        'ibstaSRQI1
        '
        Me.ibstaSRQI1.AutoSize = True
        Me.ibstaSRQI1.Location = New System.Drawing.Point(69, 80)
        Me.ibstaSRQI1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaSRQI1.Name = "ibstaSRQI1"
        Me.ibstaSRQI1.Size = New System.Drawing.Size(46, 17)
        Me.ibstaSRQI1.TabIndex = 19
        Me.ibstaSRQI1.Text = "x1000"
        '
        'ibstaEND1
        '
        Me.ibstaEND1.AutoSize = True
        Me.ibstaEND1.Location = New System.Drawing.Point(69, 64)
        Me.ibstaEND1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaEND1.Name = "ibstaEND1"
        Me.ibstaEND1.Size = New System.Drawing.Size(46, 17)
        Me.ibstaEND1.TabIndex = 18
        Me.ibstaEND1.Text = "x2000"
        '
        'ibstaTIMO1
        '
        Me.ibstaTIMO1.AutoSize = True
        Me.ibstaTIMO1.Location = New System.Drawing.Point(69, 48)
        Me.ibstaTIMO1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaTIMO1.Name = "ibstaTIMO1"
        Me.ibstaTIMO1.Size = New System.Drawing.Size(46, 17)
        Me.ibstaTIMO1.TabIndex = 17
        Me.ibstaTIMO1.Text = "x4000"
        '
        'ibstaERR1
        '
        Me.ibstaERR1.AutoSize = True
        Me.ibstaERR1.Location = New System.Drawing.Point(69, 32)
        Me.ibstaERR1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaERR1.Name = "ibstaERR1"
        Me.ibstaERR1.Size = New System.Drawing.Size(46, 17)
        Me.ibstaERR1.TabIndex = 16
        Me.ibstaERR1.Text = "x8000"
        '
        'ibstaDCAS
        '
        Me.ibstaDCAS.AutoSize = True
        Me.ibstaDCAS.Location = New System.Drawing.Point(8, 240)
        Me.ibstaDCAS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaDCAS.Name = "ibstaDCAS"
        Me.ibstaDCAS.Size = New System.Drawing.Size(45, 17)
        Me.ibstaDCAS.TabIndex = 13
        Me.ibstaDCAS.Text = "DCAS"
        '
        'ibstaDTAS
        '
        Me.ibstaDTAS.AutoSize = True
        Me.ibstaDTAS.Location = New System.Drawing.Point(8, 223)
        Me.ibstaDTAS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaDTAS.Name = "ibstaDTAS"
        Me.ibstaDTAS.Size = New System.Drawing.Size(45, 17)
        Me.ibstaDTAS.TabIndex = 12
        Me.ibstaDTAS.Text = "DTAS"
        '
        'ibstaLACS
        '
        Me.ibstaLACS.AutoSize = True
        Me.ibstaLACS.Location = New System.Drawing.Point(8, 207)
        Me.ibstaLACS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaLACS.Name = "ibstaLACS"
        Me.ibstaLACS.Size = New System.Drawing.Size(43, 17)
        Me.ibstaLACS.TabIndex = 11
        Me.ibstaLACS.Text = "LACS"
        '
        'ibstaTACS
        '
        Me.ibstaTACS.AutoSize = True
        Me.ibstaTACS.Location = New System.Drawing.Point(8, 191)
        Me.ibstaTACS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaTACS.Name = "ibstaTACS"
        Me.ibstaTACS.Size = New System.Drawing.Size(44, 17)
        Me.ibstaTACS.TabIndex = 10
        Me.ibstaTACS.Text = "TACS"
        '
        'ibstaATN
        '
        Me.ibstaATN.AutoSize = True
        Me.ibstaATN.Location = New System.Drawing.Point(8, 175)
        Me.ibstaATN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaATN.Name = "ibstaATN"
        Me.ibstaATN.Size = New System.Drawing.Size(36, 17)
        Me.ibstaATN.TabIndex = 9
        Me.ibstaATN.Text = "ATN"
        '
        'ibstaCIC
        '
        Me.ibstaCIC.AutoSize = True
        Me.ibstaCIC.Location = New System.Drawing.Point(8, 159)
        Me.ibstaCIC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaCIC.Name = "ibstaCIC"
        Me.ibstaCIC.Size = New System.Drawing.Size(29, 17)
        Me.ibstaCIC.TabIndex = 8
        Me.ibstaCIC.Text = "CIC"
        '
        'ibstaRREM
        '
        Me.ibstaRREM.AutoSize = True
        Me.ibstaRREM.Location = New System.Drawing.Point(8, 143)
        Me.ibstaRREM.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaRREM.Name = "ibstaRREM"
        Me.ibstaRREM.Size = New System.Drawing.Size(48, 17)
        Me.ibstaRREM.TabIndex = 7
        Me.ibstaRREM.Text = "RREM"
        '
        'ibstaLOK
        '
        Me.ibstaLOK.AutoSize = True
        Me.ibstaLOK.Location = New System.Drawing.Point(8, 127)
        Me.ibstaLOK.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaLOK.Name = "ibstaLOK"
        Me.ibstaLOK.Size = New System.Drawing.Size(36, 17)
        Me.ibstaLOK.TabIndex = 6
        Me.ibstaLOK.Text = "LOK"
        '
        'ibstaCMPL
        '
        Me.ibstaCMPL.AutoSize = True
        Me.ibstaCMPL.Location = New System.Drawing.Point(8, 111)
        Me.ibstaCMPL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaCMPL.Name = "ibstaCMPL"
        Me.ibstaCMPL.Size = New System.Drawing.Size(45, 17)
        Me.ibstaCMPL.TabIndex = 5
        Me.ibstaCMPL.Text = "CMPL"
        '
        'ibstaRQS
        '
        Me.ibstaRQS.AutoSize = True
        Me.ibstaRQS.Location = New System.Drawing.Point(8, 95)
        Me.ibstaRQS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaRQS.Name = "ibstaRQS"
        Me.ibstaRQS.Size = New System.Drawing.Size(38, 17)
        Me.ibstaRQS.TabIndex = 4
        Me.ibstaRQS.Text = "RQS"
        '
        'ibstaSRQI
        '
        Me.ibstaSRQI.AutoSize = True
        Me.ibstaSRQI.Location = New System.Drawing.Point(8, 80)
        Me.ibstaSRQI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaSRQI.Name = "ibstaSRQI"
        Me.ibstaSRQI.Size = New System.Drawing.Size(41, 17)
        Me.ibstaSRQI.TabIndex = 3
        Me.ibstaSRQI.Text = "SRQI"
        '
        'ibstaEND
        '
        Me.ibstaEND.AutoSize = True
        Me.ibstaEND.Location = New System.Drawing.Point(8, 64)
        Me.ibstaEND.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaEND.Name = "ibstaEND"
        Me.ibstaEND.Size = New System.Drawing.Size(37, 17)
        Me.ibstaEND.TabIndex = 2
        Me.ibstaEND.Text = "END"
        '
        'ibstaTIMO
        '
        Me.ibstaTIMO.AutoSize = True
        Me.ibstaTIMO.Location = New System.Drawing.Point(8, 48)
        Me.ibstaTIMO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaTIMO.Name = "ibstaTIMO"
        Me.ibstaTIMO.Size = New System.Drawing.Size(42, 17)
        Me.ibstaTIMO.TabIndex = 1
        Me.ibstaTIMO.Text = "TIMO"
        '
        'ibstaERR
        '
        Me.ibstaERR.AutoSize = True
        Me.ibstaERR.Location = New System.Drawing.Point(8, 32)
        Me.ibstaERR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ibstaERR.Name = "ibstaERR"
        Me.ibstaERR.Size = New System.Drawing.Size(37, 17)
        Me.ibstaERR.TabIndex = 0
        Me.ibstaERR.Text = "ERR"
        '
        'ImageICS
        '
        Me.ImageICS.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImageICS.Image = CType(resources.GetObject("ImageICS.Image"), System.Drawing.Image)
        Me.ImageICS.Location = New System.Drawing.Point(16, 406)
        Me.ImageICS.Margin = New System.Windows.Forms.Padding(4)
        Me.ImageICS.Name = "ImageICS"
        Me.ImageICS.Size = New System.Drawing.Size(208, 63)
        Me.ImageICS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageICS.TabIndex = 56
        Me.ImageICS.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(366, 462)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 17)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Revised "
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 481)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ImageICS)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtIberr)
        Me.Controls.Add(Me.txtIbsta)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form1"
        Me.Text = "VB32 GPIB Demo .NET 2013"
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ImageICS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRead As System.Windows.Forms.Button
    Friend WithEvents ckAuto As System.Windows.Forms.CheckBox
    Friend WithEvents txtResults As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents txtSend As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIberr As System.Windows.Forms.TextBox
    Friend WithEvents txtIbsta As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAddr As System.Windows.Forms.TextBox
    Friend WithEvents btnSet As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSendRST As System.Windows.Forms.Button
    Friend WithEvents btnFindlstn As System.Windows.Forms.Button
    Friend WithEvents btnSendCLS As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSPoll As System.Windows.Forms.Button
    Friend WithEvents btnTrigger As System.Windows.Forms.Button
    Friend WithEvents btnSendIFC As System.Windows.Forms.Button
    Friend WithEvents btnDevClr As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents iberrETAB1 As System.Windows.Forms.Label
    Friend WithEvents iberrESRQ1 As System.Windows.Forms.Label
    Friend WithEvents iberrESTB1 As System.Windows.Forms.Label
    Friend WithEvents iberrEBUS1 As System.Windows.Forms.Label
    Friend WithEvents iberrEFSO1 As System.Windows.Forms.Label
    Friend WithEvents iberrECAP1 As System.Windows.Forms.Label
    Friend WithEvents iberrEOIP1 As System.Windows.Forms.Label
    Friend WithEvents iberrENEB1 As System.Windows.Forms.Label
    Friend WithEvents iberrEABO1 As System.Windows.Forms.Label
    Friend WithEvents iberrESAC1 As System.Windows.Forms.Label
    Friend WithEvents iberrEARG1 As System.Windows.Forms.Label
    Friend WithEvents iberrEADR1 As System.Windows.Forms.Label
    Friend WithEvents iberrENOL1 As System.Windows.Forms.Label
    Friend WithEvents iberrECIC1 As System.Windows.Forms.Label
    Friend WithEvents iberrEDVR1 As System.Windows.Forms.Label
    Friend WithEvents iberrETAB As System.Windows.Forms.Label
    Friend WithEvents iberrESRQ As System.Windows.Forms.Label
    Friend WithEvents iberrESTB As System.Windows.Forms.Label
    Friend WithEvents iberrEBUS As System.Windows.Forms.Label
    Friend WithEvents iberrEFSO As System.Windows.Forms.Label
    Friend WithEvents iberrECAP As System.Windows.Forms.Label
    Friend WithEvents iberrEOIP As System.Windows.Forms.Label
    Friend WithEvents iberrENEB As System.Windows.Forms.Label
    Friend WithEvents iberrEABO As System.Windows.Forms.Label
    Friend WithEvents iberrESAC As System.Windows.Forms.Label
    Friend WithEvents iberrEARG As System.Windows.Forms.Label
    Friend WithEvents iberrEADR As System.Windows.Forms.Label
    Friend WithEvents iberrENOL As System.Windows.Forms.Label
    Friend WithEvents iberrECIC As System.Windows.Forms.Label
    Friend WithEvents iberrEDVR As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ibstaDCAS1 As System.Windows.Forms.Label
    Friend WithEvents ibstaDTAS1 As System.Windows.Forms.Label
    Friend WithEvents ibstaLACS1 As System.Windows.Forms.Label
    Friend WithEvents ibstaTACS1 As System.Windows.Forms.Label
    Friend WithEvents ibstaATN1 As System.Windows.Forms.Label
    Friend WithEvents ibstaCIC1 As System.Windows.Forms.Label
    Friend WithEvents ibstaRREM1 As System.Windows.Forms.Label
    Friend WithEvents ibstaLOK1 As System.Windows.Forms.Label
    Friend WithEvents ibstaCMPL1 As System.Windows.Forms.Label
    Friend WithEvents ibstaRQS1 As System.Windows.Forms.Label
    Friend WithEvents ibstaSRQI1 As System.Windows.Forms.Label
    Friend WithEvents ibstaEND1 As System.Windows.Forms.Label
    Friend WithEvents ibstaTIMO1 As System.Windows.Forms.Label
    Friend WithEvents ibstaERR1 As System.Windows.Forms.Label
    Friend WithEvents ibstaDCAS As System.Windows.Forms.Label
    Friend WithEvents ibstaDTAS As System.Windows.Forms.Label
    Friend WithEvents ibstaLACS As System.Windows.Forms.Label
    Friend WithEvents ibstaTACS As System.Windows.Forms.Label
    Friend WithEvents ibstaATN As System.Windows.Forms.Label
    Friend WithEvents ibstaCIC As System.Windows.Forms.Label
    Friend WithEvents ibstaRREM As System.Windows.Forms.Label
    Friend WithEvents ibstaLOK As System.Windows.Forms.Label
    Friend WithEvents ibstaCMPL As System.Windows.Forms.Label
    Friend WithEvents ibstaRQS As System.Windows.Forms.Label
    Friend WithEvents ibstaSRQI As System.Windows.Forms.Label
    Friend WithEvents ibstaEND As System.Windows.Forms.Label
    Friend WithEvents ibstaTIMO As System.Windows.Forms.Label
    Friend WithEvents ibstaERR As System.Windows.Forms.Label
    Public WithEvents ImageICS As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
