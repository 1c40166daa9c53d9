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
        Me.btnExit.Location = New System.Drawing.Point(202, 343)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 48
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btnRead)
        Me.GroupBox8.Controls.Add(Me.ckAuto)
        Me.GroupBox8.Controls.Add(Me.txtResults)
        Me.GroupBox8.Location = New System.Drawing.Point(12, 143)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(279, 176)
        Me.GroupBox8.TabIndex = 47
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Device Response"
        '
        'btnRead
        '
        Me.btnRead.Location = New System.Drawing.Point(104, 28)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(155, 24)
        Me.btnRead.TabIndex = 2
        Me.btnRead.Text = "Read device Response"
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'ckAuto
        '
        Me.ckAuto.AutoSize = True
        Me.ckAuto.Location = New System.Drawing.Point(19, 33)
        Me.ckAuto.Name = "ckAuto"
        Me.ckAuto.Size = New System.Drawing.Size(79, 17)
        Me.ckAuto.TabIndex = 1
        Me.ckAuto.Text = "Auto Query"
        Me.ckAuto.UseVisualStyleBackColor = True
        '
        'txtResults
        '
        Me.txtResults.Location = New System.Drawing.Point(10, 58)
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.Size = New System.Drawing.Size(263, 112)
        Me.txtResults.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnSend)
        Me.GroupBox6.Controls.Add(Me.txtSend)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 75)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(279, 62)
        Me.GroupBox6.TabIndex = 45
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Device Commands"
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(173, 21)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 24)
        Me.btnSend.TabIndex = 1
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'txtSend
        '
        Me.txtSend.Location = New System.Drawing.Point(10, 25)
        Me.txtSend.Name = "txtSend"
        Me.txtSend.Size = New System.Drawing.Size(157, 20)
        Me.txtSend.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(151, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Iberr"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(149, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Ibsta"
        '
        'txtIberr
        '
        Me.txtIberr.Location = New System.Drawing.Point(185, 49)
        Me.txtIberr.Name = "txtIberr"
        Me.txtIberr.Size = New System.Drawing.Size(92, 20)
        Me.txtIberr.TabIndex = 42
        '
        'txtIbsta
        '
        Me.txtIbsta.Location = New System.Drawing.Point(185, 23)
        Me.txtIbsta.Name = "txtIbsta"
        Me.txtIbsta.Size = New System.Drawing.Size(92, 20)
        Me.txtIbsta.TabIndex = 41
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtAddr)
        Me.GroupBox5.Controls.Add(Me.btnSet)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(122, 57)
        Me.GroupBox5.TabIndex = 40
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Device Address"
        '
        'txtAddr
        '
        Me.txtAddr.Location = New System.Drawing.Point(10, 22)
        Me.txtAddr.Name = "txtAddr"
        Me.txtAddr.Size = New System.Drawing.Size(33, 20)
        Me.txtAddr.TabIndex = 3
        '
        'btnSet
        '
        Me.btnSet.Location = New System.Drawing.Point(49, 19)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(62, 25)
        Me.btnSet.TabIndex = 2
        Me.btnSet.Text = "Set"
        Me.btnSet.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnSendRST)
        Me.GroupBox4.Controls.Add(Me.btnFindlstn)
        Me.GroupBox4.Controls.Add(Me.btnSendCLS)
        Me.GroupBox4.Location = New System.Drawing.Point(403, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(100, 137)
        Me.GroupBox4.TabIndex = 39
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "488.2 Cmds"
        '
        'btnSendRST
        '
        Me.btnSendRST.Location = New System.Drawing.Point(13, 48)
        Me.btnSendRST.Name = "btnSendRST"
        Me.btnSendRST.Size = New System.Drawing.Size(75, 23)
        Me.btnSendRST.TabIndex = 6
        Me.btnSendRST.Text = "Send *RST"
        Me.btnSendRST.UseVisualStyleBackColor = True
        '
        'btnFindlstn
        '
        Me.btnFindlstn.Location = New System.Drawing.Point(13, 19)
        Me.btnFindlstn.Name = "btnFindlstn"
        Me.btnFindlstn.Size = New System.Drawing.Size(75, 23)
        Me.btnFindlstn.TabIndex = 1
        Me.btnFindlstn.Text = "Find Listen"
        Me.btnFindlstn.UseVisualStyleBackColor = True
        '
        'btnSendCLS
        '
        Me.btnSendCLS.Location = New System.Drawing.Point(13, 77)
        Me.btnSendCLS.Name = "btnSendCLS"
        Me.btnSendCLS.Size = New System.Drawing.Size(75, 23)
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
        Me.GroupBox3.Location = New System.Drawing.Point(297, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(100, 137)
        Me.GroupBox3.TabIndex = 38
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "488.1 Cmds"
        '
        'btnSPoll
        '
        Me.btnSPoll.Location = New System.Drawing.Point(13, 77)
        Me.btnSPoll.Name = "btnSPoll"
        Me.btnSPoll.Size = New System.Drawing.Size(75, 24)
        Me.btnSPoll.TabIndex = 10
        Me.btnSPoll.Text = "Serial Poll"
        Me.btnSPoll.UseVisualStyleBackColor = True
        '
        'btnTrigger
        '
        Me.btnTrigger.Location = New System.Drawing.Point(13, 108)
        Me.btnTrigger.Name = "btnTrigger"
        Me.btnTrigger.Size = New System.Drawing.Size(75, 23)
        Me.btnTrigger.TabIndex = 11
        Me.btnTrigger.Text = "Trigger"
        Me.btnTrigger.UseVisualStyleBackColor = True
        '
        'btnSendIFC
        '
        Me.btnSendIFC.Location = New System.Drawing.Point(13, 19)
        Me.btnSendIFC.Name = "btnSendIFC"
        Me.btnSendIFC.Size = New System.Drawing.Size(75, 23)
        Me.btnSendIFC.TabIndex = 8
        Me.btnSendIFC.Text = "SendIFC"
        Me.btnSendIFC.UseVisualStyleBackColor = True
        '
        'btnDevClr
        '
        Me.btnDevClr.Location = New System.Drawing.Point(13, 48)
        Me.btnDevClr.Name = "btnDevClr"
        Me.btnDevClr.Size = New System.Drawing.Size(75, 23)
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
        Me.GroupBox2.Location = New System.Drawing.Point(403, 159)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(100, 213)
        Me.GroupBox2.TabIndex = 37
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Iberr"
        '
        'iberrETAB1
        '
        Me.iberrETAB1.AutoSize = True
        Me.iberrETAB1.Location = New System.Drawing.Point(67, 197)
        Me.iberrETAB1.Name = "iberrETAB1"
        Me.iberrETAB1.Size = New System.Drawing.Size(19, 13)
        Me.iberrETAB1.TabIndex = 30
        Me.iberrETAB1.Text = "20"
        '
        'iberrESRQ1
        '
        Me.iberrESRQ1.AutoSize = True
        Me.iberrESRQ1.Location = New System.Drawing.Point(67, 184)
        Me.iberrESRQ1.Name = "iberrESRQ1"
        Me.iberrESRQ1.Size = New System.Drawing.Size(19, 13)
        Me.iberrESRQ1.TabIndex = 29
        Me.iberrESRQ1.Text = "16"
        '
        'iberrESTB1
        '
        Me.iberrESTB1.AutoSize = True
        Me.iberrESTB1.Location = New System.Drawing.Point(67, 171)
        Me.iberrESTB1.Name = "iberrESTB1"
        Me.iberrESTB1.Size = New System.Drawing.Size(19, 13)
        Me.iberrESTB1.TabIndex = 28
        Me.iberrESTB1.Text = "15"
        '
        'iberrEBUS1
        '
        Me.iberrEBUS1.AutoSize = True
        Me.iberrEBUS1.Location = New System.Drawing.Point(67, 158)
        Me.iberrEBUS1.Name = "iberrEBUS1"
        Me.iberrEBUS1.Size = New System.Drawing.Size(19, 13)
        Me.iberrEBUS1.TabIndex = 27
        Me.iberrEBUS1.Text = "14"
        '
        'iberrEFSO1
        '
        Me.iberrEFSO1.AutoSize = True
        Me.iberrEFSO1.Location = New System.Drawing.Point(67, 145)
        Me.iberrEFSO1.Name = "iberrEFSO1"
        Me.iberrEFSO1.Size = New System.Drawing.Size(19, 13)
        Me.iberrEFSO1.TabIndex = 26
        Me.iberrEFSO1.Text = "12"
        '
        'iberrECAP1
        '
        Me.iberrECAP1.AutoSize = True
        Me.iberrECAP1.Location = New System.Drawing.Point(67, 132)
        Me.iberrECAP1.Name = "iberrECAP1"
        Me.iberrECAP1.Size = New System.Drawing.Size(19, 13)
        Me.iberrECAP1.TabIndex = 25
        Me.iberrECAP1.Text = "11"
        '
        'iberrEOIP1
        '
        Me.iberrEOIP1.AutoSize = True
        Me.iberrEOIP1.Location = New System.Drawing.Point(67, 119)
        Me.iberrEOIP1.Name = "iberrEOIP1"
        Me.iberrEOIP1.Size = New System.Drawing.Size(19, 13)
        Me.iberrEOIP1.TabIndex = 24
        Me.iberrEOIP1.Text = "10"
        '
        'iberrENEB1
        '
        Me.iberrENEB1.AutoSize = True
        Me.iberrENEB1.Location = New System.Drawing.Point(67, 106)
        Me.iberrENEB1.Name = "iberrENEB1"
        Me.iberrENEB1.Size = New System.Drawing.Size(13, 13)
        Me.iberrENEB1.TabIndex = 23
        Me.iberrENEB1.Text = "7"
        '
        'iberrEABO1
        '
        Me.iberrEABO1.AutoSize = True
        Me.iberrEABO1.Location = New System.Drawing.Point(67, 93)
        Me.iberrEABO1.Name = "iberrEABO1"
        Me.iberrEABO1.Size = New System.Drawing.Size(13, 13)
        Me.iberrEABO1.TabIndex = 22
        Me.iberrEABO1.Text = "6"
        '
        'iberrESAC1
        '
        Me.iberrESAC1.AutoSize = True
        Me.iberrESAC1.Location = New System.Drawing.Point(67, 80)
        Me.iberrESAC1.Name = "iberrESAC1"
        Me.iberrESAC1.Size = New System.Drawing.Size(13, 13)
        Me.iberrESAC1.TabIndex = 21
        Me.iberrESAC1.Text = "5"
        '
        'iberrEARG1
        '
        Me.iberrEARG1.AutoSize = True
        Me.iberrEARG1.Location = New System.Drawing.Point(67, 67)
        Me.iberrEARG1.Name = "iberrEARG1"
        Me.iberrEARG1.Size = New System.Drawing.Size(13, 13)
        Me.iberrEARG1.TabIndex = 20
        Me.iberrEARG1.Text = "4"
        '
        'iberrEADR1
        '
        Me.iberrEADR1.AutoSize = True
        Me.iberrEADR1.Location = New System.Drawing.Point(67, 55)
        Me.iberrEADR1.Name = "iberrEADR1"
        Me.iberrEADR1.Size = New System.Drawing.Size(13, 13)
        Me.iberrEADR1.TabIndex = 19
        Me.iberrEADR1.Text = "3"
        '
        'iberrENOL1
        '
        Me.iberrENOL1.AutoSize = True
        Me.iberrENOL1.Location = New System.Drawing.Point(67, 42)
        Me.iberrENOL1.Name = "iberrENOL1"
        Me.iberrENOL1.Size = New System.Drawing.Size(13, 13)
        Me.iberrENOL1.TabIndex = 18
        Me.iberrENOL1.Text = "2"
        '
        'iberrECIC1
        '
        Me.iberrECIC1.AutoSize = True
        Me.iberrECIC1.Location = New System.Drawing.Point(67, 29)
        Me.iberrECIC1.Name = "iberrECIC1"
        Me.iberrECIC1.Size = New System.Drawing.Size(13, 13)
        Me.iberrECIC1.TabIndex = 17
        Me.iberrECIC1.Text = "1"
        '
        'iberrEDVR1
        '
        Me.iberrEDVR1.AutoSize = True
        Me.iberrEDVR1.Location = New System.Drawing.Point(67, 16)
        Me.iberrEDVR1.Name = "iberrEDVR1"
        Me.iberrEDVR1.Size = New System.Drawing.Size(13, 13)
        Me.iberrEDVR1.TabIndex = 16
        Me.iberrEDVR1.Text = "0"
        '
        'iberrETAB
        '
        Me.iberrETAB.AutoSize = True
        Me.iberrETAB.Location = New System.Drawing.Point(6, 197)
        Me.iberrETAB.Name = "iberrETAB"
        Me.iberrETAB.Size = New System.Drawing.Size(35, 13)
        Me.iberrETAB.TabIndex = 14
        Me.iberrETAB.Text = "ETAB"
        '
        'iberrESRQ
        '
        Me.iberrESRQ.AutoSize = True
        Me.iberrESRQ.Location = New System.Drawing.Point(6, 184)
        Me.iberrESRQ.Name = "iberrESRQ"
        Me.iberrESRQ.Size = New System.Drawing.Size(37, 13)
        Me.iberrESRQ.TabIndex = 13
        Me.iberrESRQ.Text = "ESRQ"
        '
        'iberrESTB
        '
        Me.iberrESTB.AutoSize = True
        Me.iberrESTB.Location = New System.Drawing.Point(6, 171)
        Me.iberrESTB.Name = "iberrESTB"
        Me.iberrESTB.Size = New System.Drawing.Size(35, 13)
        Me.iberrESTB.TabIndex = 12
        Me.iberrESTB.Text = "ESTB"
        '
        'iberrEBUS
        '
        Me.iberrEBUS.AutoSize = True
        Me.iberrEBUS.Location = New System.Drawing.Point(6, 158)
        Me.iberrEBUS.Name = "iberrEBUS"
        Me.iberrEBUS.Size = New System.Drawing.Size(36, 13)
        Me.iberrEBUS.TabIndex = 11
        Me.iberrEBUS.Text = "EBUS"
        '
        'iberrEFSO
        '
        Me.iberrEFSO.AutoSize = True
        Me.iberrEFSO.Location = New System.Drawing.Point(6, 145)
        Me.iberrEFSO.Name = "iberrEFSO"
        Me.iberrEFSO.Size = New System.Drawing.Size(35, 13)
        Me.iberrEFSO.TabIndex = 10
        Me.iberrEFSO.Text = "EFSO"
        '
        'iberrECAP
        '
        Me.iberrECAP.AutoSize = True
        Me.iberrECAP.Location = New System.Drawing.Point(6, 132)
        Me.iberrECAP.Name = "iberrECAP"
        Me.iberrECAP.Size = New System.Drawing.Size(35, 13)
        Me.iberrECAP.TabIndex = 9
        Me.iberrECAP.Text = "ECAP"
        '
        'iberrEOIP
        '
        Me.iberrEOIP.AutoSize = True
        Me.iberrEOIP.Location = New System.Drawing.Point(6, 119)
        Me.iberrEOIP.Name = "iberrEOIP"
        Me.iberrEOIP.Size = New System.Drawing.Size(32, 13)
        Me.iberrEOIP.TabIndex = 8
        Me.iberrEOIP.Text = "EOIP"
        '
        'iberrENEB
        '
        Me.iberrENEB.AutoSize = True
        Me.iberrENEB.Location = New System.Drawing.Point(6, 106)
        Me.iberrENEB.Name = "iberrENEB"
        Me.iberrENEB.Size = New System.Drawing.Size(36, 13)
        Me.iberrENEB.TabIndex = 7
        Me.iberrENEB.Text = "ENEB"
        '
        'iberrEABO
        '
        Me.iberrEABO.AutoSize = True
        Me.iberrEABO.Location = New System.Drawing.Point(6, 93)
        Me.iberrEABO.Name = "iberrEABO"
        Me.iberrEABO.Size = New System.Drawing.Size(36, 13)
        Me.iberrEABO.TabIndex = 6
        Me.iberrEABO.Text = "EABO"
        '
        'iberrESAC
        '
        Me.iberrESAC.AutoSize = True
        Me.iberrESAC.Location = New System.Drawing.Point(6, 80)
        Me.iberrESAC.Name = "iberrESAC"
        Me.iberrESAC.Size = New System.Drawing.Size(35, 13)
        Me.iberrESAC.TabIndex = 5
        Me.iberrESAC.Text = "ESAC"
        '
        'iberrEARG
        '
        Me.iberrEARG.AutoSize = True
        Me.iberrEARG.Location = New System.Drawing.Point(6, 67)
        Me.iberrEARG.Name = "iberrEARG"
        Me.iberrEARG.Size = New System.Drawing.Size(37, 13)
        Me.iberrEARG.TabIndex = 4
        Me.iberrEARG.Text = "EARG"
        '
        'iberrEADR
        '
        Me.iberrEADR.AutoSize = True
        Me.iberrEADR.Location = New System.Drawing.Point(6, 55)
        Me.iberrEADR.Name = "iberrEADR"
        Me.iberrEADR.Size = New System.Drawing.Size(37, 13)
        Me.iberrEADR.TabIndex = 3
        Me.iberrEADR.Text = "EADR"
        '
        'iberrENOL
        '
        Me.iberrENOL.AutoSize = True
        Me.iberrENOL.Location = New System.Drawing.Point(6, 42)
        Me.iberrENOL.Name = "iberrENOL"
        Me.iberrENOL.Size = New System.Drawing.Size(36, 13)
        Me.iberrENOL.TabIndex = 2
        Me.iberrENOL.Text = "ENOL"
        '
        'iberrECIC
        '
        Me.iberrECIC.AutoSize = True
        Me.iberrECIC.Location = New System.Drawing.Point(6, 29)
        Me.iberrECIC.Name = "iberrECIC"
        Me.iberrECIC.Size = New System.Drawing.Size(31, 13)
        Me.iberrECIC.TabIndex = 1
        Me.iberrECIC.Text = "ECIC"
        '
        'iberrEDVR
        '
        Me.iberrEDVR.AutoSize = True
        Me.iberrEDVR.Location = New System.Drawing.Point(6, 16)
        Me.iberrEDVR.Name = "iberrEDVR"
        Me.iberrEDVR.Size = New System.Drawing.Size(37, 13)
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
        Me.GroupBox1.Location = New System.Drawing.Point(297, 159)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(100, 213)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ibsta"
        '
        'ibstaDCAS1
        '
        Me.ibstaDCAS1.AutoSize = True
        Me.ibstaDCAS1.Location = New System.Drawing.Point(70, 185)
        Me.ibstaDCAS1.Name = "ibstaDCAS1"
        Me.ibstaDCAS1.Size = New System.Drawing.Size(18, 13)
        Me.ibstaDCAS1.TabIndex = 29
        Me.ibstaDCAS1.Text = "x1"
        '
        'ibstaDTAS1
        '
        Me.ibstaDTAS1.AutoSize = True
        Me.ibstaDTAS1.Location = New System.Drawing.Point(70, 171)
        Me.ibstaDTAS1.Name = "ibstaDTAS1"
        Me.ibstaDTAS1.Size = New System.Drawing.Size(18, 13)
        Me.ibstaDTAS1.TabIndex = 28
        Me.ibstaDTAS1.Text = "x2"
        '
        'ibstaLACS1
        '
        Me.ibstaLACS1.AutoSize = True
        Me.ibstaLACS1.Location = New System.Drawing.Point(70, 158)
        Me.ibstaLACS1.Name = "ibstaLACS1"
        Me.ibstaLACS1.Size = New System.Drawing.Size(18, 13)
        Me.ibstaLACS1.TabIndex = 27
        Me.ibstaLACS1.Text = "x4"
        '
        'ibstaTACS1
        '
        Me.ibstaTACS1.AutoSize = True
        Me.ibstaTACS1.Location = New System.Drawing.Point(70, 145)
        Me.ibstaTACS1.Name = "ibstaTACS1"
        Me.ibstaTACS1.Size = New System.Drawing.Size(18, 13)
        Me.ibstaTACS1.TabIndex = 26
        Me.ibstaTACS1.Text = "x8"
        '
        'ibstaATN1
        '
        Me.ibstaATN1.AutoSize = True
        Me.ibstaATN1.Location = New System.Drawing.Point(65, 132)
        Me.ibstaATN1.Name = "ibstaATN1"
        Me.ibstaATN1.Size = New System.Drawing.Size(24, 13)
        Me.ibstaATN1.TabIndex = 25
        Me.ibstaATN1.Text = "x10"
        '
        'ibstaCIC1
        '
        Me.ibstaCIC1.AutoSize = True
        Me.ibstaCIC1.Location = New System.Drawing.Point(64, 119)
        Me.ibstaCIC1.Name = "ibstaCIC1"
        Me.ibstaCIC1.Size = New System.Drawing.Size(24, 13)
        Me.ibstaCIC1.TabIndex = 24
        Me.ibstaCIC1.Text = "x20"
        '
        'ibstaRREM1
        '
        Me.ibstaRREM1.AutoSize = True
        Me.ibstaRREM1.Location = New System.Drawing.Point(64, 106)
        Me.ibstaRREM1.Name = "ibstaRREM1"
        Me.ibstaRREM1.Size = New System.Drawing.Size(24, 13)
        Me.ibstaRREM1.TabIndex = 23
        Me.ibstaRREM1.Text = "x40"
        '
        'ibstaLOK1
        '
        Me.ibstaLOK1.AutoSize = True
        Me.ibstaLOK1.Location = New System.Drawing.Point(64, 93)
        Me.ibstaLOK1.Name = "ibstaLOK1"
        Me.ibstaLOK1.Size = New System.Drawing.Size(24, 13)
        Me.ibstaLOK1.TabIndex = 22
        Me.ibstaLOK1.Text = "x80"
        '
        'ibstaCMPL1
        '
        Me.ibstaCMPL1.AutoSize = True
        Me.ibstaCMPL1.Location = New System.Drawing.Point(58, 80)
        Me.ibstaCMPL1.Name = "ibstaCMPL1"
        Me.ibstaCMPL1.Size = New System.Drawing.Size(30, 13)
        Me.ibstaCMPL1.TabIndex = 21
        Me.ibstaCMPL1.Text = "x100"
        '
        'ibstaRQS1
        '
        Me.ibstaRQS1.AutoSize = True
        Me.ibstaRQS1.Location = New System.Drawing.Point(58, 67)
        Me.ibstaRQS1.Name = "ibstaRQS1"
        Me.ibstaRQS1.Size = New System.Drawing.Size(30, 13)
        Me.ibstaRQS1.TabIndex = 20
        Me.ibstaRQS1.Text = "x800"
        '
        'ibstaSRQI1
        '
        Me.ibstaSRQI1.AutoSize = True
        Me.ibstaSRQI1.Location = New System.Drawing.Point(52, 55)
        Me.ibstaSRQI1.Name = "ibstaSRQI1"
        Me.ibstaSRQI1.Size = New System.Drawing.Size(36, 13)
        Me.ibstaSRQI1.TabIndex = 19
        Me.ibstaSRQI1.Text = "x1000"
        '
        'ibstaEND1
        '
        Me.ibstaEND1.AutoSize = True
        Me.ibstaEND1.Location = New System.Drawing.Point(52, 42)
        Me.ibstaEND1.Name = "ibstaEND1"
        Me.ibstaEND1.Size = New System.Drawing.Size(36, 13)
        Me.ibstaEND1.TabIndex = 18
        Me.ibstaEND1.Text = "x2000"
        '
        'ibstaTIMO1
        '
        Me.ibstaTIMO1.AutoSize = True
        Me.ibstaTIMO1.Location = New System.Drawing.Point(52, 29)
        Me.ibstaTIMO1.Name = "ibstaTIMO1"
        Me.ibstaTIMO1.Size = New System.Drawing.Size(36, 13)
        Me.ibstaTIMO1.TabIndex = 17
        Me.ibstaTIMO1.Text = "x4000"
        '
        'ibstaERR1
        '
        Me.ibstaERR1.AutoSize = True
        Me.ibstaERR1.Location = New System.Drawing.Point(52, 16)
        Me.ibstaERR1.Name = "ibstaERR1"
        Me.ibstaERR1.Size = New System.Drawing.Size(36, 13)
        Me.ibstaERR1.TabIndex = 16
        Me.ibstaERR1.Text = "x8000"
        '
        'ibstaDCAS
        '
        Me.ibstaDCAS.AutoSize = True
        Me.ibstaDCAS.Location = New System.Drawing.Point(6, 185)
        Me.ibstaDCAS.Name = "ibstaDCAS"
        Me.ibstaDCAS.Size = New System.Drawing.Size(36, 13)
        Me.ibstaDCAS.TabIndex = 13
        Me.ibstaDCAS.Text = "DCAS"
        '
        'ibstaDTAS
        '
        Me.ibstaDTAS.AutoSize = True
        Me.ibstaDTAS.Location = New System.Drawing.Point(6, 171)
        Me.ibstaDTAS.Name = "ibstaDTAS"
        Me.ibstaDTAS.Size = New System.Drawing.Size(36, 13)
        Me.ibstaDTAS.TabIndex = 12
        Me.ibstaDTAS.Text = "DTAS"
        '
        'ibstaLACS
        '
        Me.ibstaLACS.AutoSize = True
        Me.ibstaLACS.Location = New System.Drawing.Point(6, 158)
        Me.ibstaLACS.Name = "ibstaLACS"
        Me.ibstaLACS.Size = New System.Drawing.Size(34, 13)
        Me.ibstaLACS.TabIndex = 11
        Me.ibstaLACS.Text = "LACS"
        '
        'ibstaTACS
        '
        Me.ibstaTACS.AutoSize = True
        Me.ibstaTACS.Location = New System.Drawing.Point(6, 145)
        Me.ibstaTACS.Name = "ibstaTACS"
        Me.ibstaTACS.Size = New System.Drawing.Size(35, 13)
        Me.ibstaTACS.TabIndex = 10
        Me.ibstaTACS.Text = "TACS"
        '
        'ibstaATN
        '
        Me.ibstaATN.AutoSize = True
        Me.ibstaATN.Location = New System.Drawing.Point(6, 132)
        Me.ibstaATN.Name = "ibstaATN"
        Me.ibstaATN.Size = New System.Drawing.Size(29, 13)
        Me.ibstaATN.TabIndex = 9
        Me.ibstaATN.Text = "ATN"
        '
        'ibstaCIC
        '
        Me.ibstaCIC.AutoSize = True
        Me.ibstaCIC.Location = New System.Drawing.Point(6, 119)
        Me.ibstaCIC.Name = "ibstaCIC"
        Me.ibstaCIC.Size = New System.Drawing.Size(24, 13)
        Me.ibstaCIC.TabIndex = 8
        Me.ibstaCIC.Text = "CIC"
        '
        'ibstaRREM
        '
        Me.ibstaRREM.AutoSize = True
        Me.ibstaRREM.Location = New System.Drawing.Point(6, 106)
        Me.ibstaRREM.Name = "ibstaRREM"
        Me.ibstaRREM.Size = New System.Drawing.Size(39, 13)
        Me.ibstaRREM.TabIndex = 7
        Me.ibstaRREM.Text = "RREM"
        '
        'ibstaLOK
        '
        Me.ibstaLOK.AutoSize = True
        Me.ibstaLOK.Location = New System.Drawing.Point(6, 93)
        Me.ibstaLOK.Name = "ibstaLOK"
        Me.ibstaLOK.Size = New System.Drawing.Size(28, 13)
        Me.ibstaLOK.TabIndex = 6
        Me.ibstaLOK.Text = "LOK"
        '
        'ibstaCMPL
        '
        Me.ibstaCMPL.AutoSize = True
        Me.ibstaCMPL.Location = New System.Drawing.Point(6, 80)
        Me.ibstaCMPL.Name = "ibstaCMPL"
        Me.ibstaCMPL.Size = New System.Drawing.Size(36, 13)
        Me.ibstaCMPL.TabIndex = 5
        Me.ibstaCMPL.Text = "CMPL"
        '
        'ibstaRQS
        '
        Me.ibstaRQS.AutoSize = True
        Me.ibstaRQS.Location = New System.Drawing.Point(6, 67)
        Me.ibstaRQS.Name = "ibstaRQS"
        Me.ibstaRQS.Size = New System.Drawing.Size(30, 13)
        Me.ibstaRQS.TabIndex = 4
        Me.ibstaRQS.Text = "RQS"
        '
        'ibstaSRQI
        '
        Me.ibstaSRQI.AutoSize = True
        Me.ibstaSRQI.Location = New System.Drawing.Point(6, 55)
        Me.ibstaSRQI.Name = "ibstaSRQI"
        Me.ibstaSRQI.Size = New System.Drawing.Size(33, 13)
        Me.ibstaSRQI.TabIndex = 3
        Me.ibstaSRQI.Text = "SRQI"
        '
        'ibstaEND
        '
        Me.ibstaEND.AutoSize = True
        Me.ibstaEND.Location = New System.Drawing.Point(6, 42)
        Me.ibstaEND.Name = "ibstaEND"
        Me.ibstaEND.Size = New System.Drawing.Size(30, 13)
        Me.ibstaEND.TabIndex = 2
        Me.ibstaEND.Text = "END"
        '
        'ibstaTIMO
        '
        Me.ibstaTIMO.AutoSize = True
        Me.ibstaTIMO.Location = New System.Drawing.Point(6, 29)
        Me.ibstaTIMO.Name = "ibstaTIMO"
        Me.ibstaTIMO.Size = New System.Drawing.Size(34, 13)
        Me.ibstaTIMO.TabIndex = 1
        Me.ibstaTIMO.Text = "TIMO"
        '
        'ibstaERR
        '
        Me.ibstaERR.AutoSize = True
        Me.ibstaERR.Location = New System.Drawing.Point(6, 16)
        Me.ibstaERR.Name = "ibstaERR"
        Me.ibstaERR.Size = New System.Drawing.Size(30, 13)
        Me.ibstaERR.TabIndex = 0
        Me.ibstaERR.Text = "ERR"
        '
        'ImageICS
        '
        Me.ImageICS.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImageICS.Image = CType(resources.GetObject("ImageICS.Image"), System.Drawing.Image)
        Me.ImageICS.Location = New System.Drawing.Point(12, 321)
        Me.ImageICS.Name = "ImageICS"
        Me.ImageICS.Size = New System.Drawing.Size(156, 51)
        Me.ImageICS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageICS.TabIndex = 56
        Me.ImageICS.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(509, 380)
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
        Me.Name = "Form1"
        Me.Text = "VB32 Gpib Demo"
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

End Class
