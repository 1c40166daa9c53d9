<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm2Ctlr
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm2Ctlr))
        Me.boxCtlr = New System.Windows.Forms.GroupBox()
        Me.ckAutoSPoll = New System.Windows.Forms.CheckBox()
        Me.ckREN = New System.Windows.Forms.CheckBox()
        Me.lblTiming = New System.Windows.Forms.Label()
        Me.comboxTiming = New System.Windows.Forms.ComboBox()
        Me.ckSysCtlr = New System.Windows.Forms.CheckBox()
        Me.boxTerm = New System.Windows.Forms.GroupBox()
        Me.lblEOS = New System.Windows.Forms.Label()
        Me.txtEOS = New System.Windows.Forms.TextBox()
        Me.ck8bit = New System.Windows.Forms.CheckBox()
        Me.ckAssertEOI = New System.Windows.Forms.CheckBox()
        Me.ckTermRd = New System.Windows.Forms.CheckBox()
        Me.ckSendEOI = New System.Windows.Forms.CheckBox()
        Me.comboxTMO = New System.Windows.Forms.ComboBox()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.boxAddr = New System.Windows.Forms.GroupBox()
        Me.comboxSec = New System.Windows.Forms.ComboBox()
        Me.comboxPri = New System.Windows.Forms.ComboBox()
        Me.comboxIntfcName = New System.Windows.Forms.ComboBox()
        Me.lblIntfcName = New System.Windows.Forms.Label()
        Me.lblCtlrType = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.boxCtlr.SuspendLayout()
        Me.boxTerm.SuspendLayout()
        Me.boxAddr.SuspendLayout()
        Me.SuspendLayout()
        '
        'boxCtlr
        '
        Me.boxCtlr.Controls.Add(Me.ckAutoSPoll)
        Me.boxCtlr.Controls.Add(Me.ckREN)
        Me.boxCtlr.Controls.Add(Me.lblTiming)
        Me.boxCtlr.Controls.Add(Me.comboxTiming)
        Me.boxCtlr.Controls.Add(Me.ckSysCtlr)
        Me.boxCtlr.Controls.Add(Me.boxTerm)
        Me.boxCtlr.Controls.Add(Me.comboxTMO)
        Me.boxCtlr.Controls.Add(Me.lblTime)
        Me.boxCtlr.Controls.Add(Me.boxAddr)
        Me.boxCtlr.Controls.Add(Me.comboxIntfcName)
        Me.boxCtlr.Controls.Add(Me.lblIntfcName)
        Me.boxCtlr.Location = New System.Drawing.Point(24, 37)
        Me.boxCtlr.Name = "boxCtlr"
        Me.boxCtlr.Size = New System.Drawing.Size(453, 334)
        Me.boxCtlr.TabIndex = 0
        Me.boxCtlr.TabStop = False
        Me.boxCtlr.Text = "Ctlr ID"
        '
        'ckAutoSPoll
        '
        Me.ckAutoSPoll.AutoSize = True
        Me.ckAutoSPoll.Location = New System.Drawing.Point(182, 272)
        Me.ckAutoSPoll.Name = "ckAutoSPoll"
        Me.ckAutoSPoll.Size = New System.Drawing.Size(147, 17)
        Me.ckAutoSPoll.TabIndex = 13
        Me.ckAutoSPoll.Text = "Enable Auto Serial Polling"
        Me.ckAutoSPoll.UseVisualStyleBackColor = True
        '
        'ckREN
        '
        Me.ckREN.AutoSize = True
        Me.ckREN.Location = New System.Drawing.Point(41, 301)
        Me.ckREN.Name = "ckREN"
        Me.ckREN.Size = New System.Drawing.Size(165, 17)
        Me.ckREN.TabIndex = 6
        Me.ckREN.Text = "Assert REN when System Ctlr"
        Me.ckREN.UseVisualStyleBackColor = True
        '
        'lblTiming
        '
        Me.lblTiming.AutoSize = True
        Me.lblTiming.Location = New System.Drawing.Point(188, 217)
        Me.lblTiming.Name = "lblTiming"
        Me.lblTiming.Size = New System.Drawing.Size(59, 13)
        Me.lblTiming.TabIndex = 8
        Me.lblTiming.Text = "Bus Timing"
        '
        'comboxTiming
        '
        Me.comboxTiming.FormattingEnabled = True
        Me.comboxTiming.Location = New System.Drawing.Point(182, 233)
        Me.comboxTiming.Name = "comboxTiming"
        Me.comboxTiming.Size = New System.Drawing.Size(87, 21)
        Me.comboxTiming.TabIndex = 12
        '
        'ckSysCtlr
        '
        Me.ckSysCtlr.AutoSize = True
        Me.ckSysCtlr.Location = New System.Drawing.Point(40, 272)
        Me.ckSysCtlr.Name = "ckSysCtlr"
        Me.ckSysCtlr.Size = New System.Drawing.Size(107, 17)
        Me.ckSysCtlr.TabIndex = 5
        Me.ckSysCtlr.Text = "System Controller"
        Me.ckSysCtlr.UseVisualStyleBackColor = True
        '
        'boxTerm
        '
        Me.boxTerm.Controls.Add(Me.lblEOS)
        Me.boxTerm.Controls.Add(Me.txtEOS)
        Me.boxTerm.Controls.Add(Me.ck8bit)
        Me.boxTerm.Controls.Add(Me.ckAssertEOI)
        Me.boxTerm.Controls.Add(Me.ckTermRd)
        Me.boxTerm.Controls.Add(Me.ckSendEOI)
        Me.boxTerm.Location = New System.Drawing.Point(182, 38)
        Me.boxTerm.Name = "boxTerm"
        Me.boxTerm.Size = New System.Drawing.Size(223, 172)
        Me.boxTerm.TabIndex = 5
        Me.boxTerm.TabStop = False
        Me.boxTerm.Text = "Termination Methods"
        '
        'lblEOS
        '
        Me.lblEOS.AutoSize = True
        Me.lblEOS.Location = New System.Drawing.Point(52, 138)
        Me.lblEOS.Name = "lblEOS"
        Me.lblEOS.Size = New System.Drawing.Size(53, 13)
        Me.lblEOS.TabIndex = 11
        Me.lblEOS.Text = "EOS Byte"
        '
        'txtEOS
        '
        Me.txtEOS.Location = New System.Drawing.Point(17, 135)
        Me.txtEOS.Name = "txtEOS"
        Me.txtEOS.Size = New System.Drawing.Size(29, 20)
        Me.txtEOS.TabIndex = 4
        '
        'ck8bit
        '
        Me.ck8bit.AutoSize = True
        Me.ck8bit.Location = New System.Drawing.Point(17, 100)
        Me.ck8bit.Name = "ck8bit"
        Me.ck8bit.Size = New System.Drawing.Size(117, 17)
        Me.ck8bit.TabIndex = 10
        Me.ck8bit.Text = "8-Bit EOS Compare"
        Me.ck8bit.UseVisualStyleBackColor = True
        '
        'ckAssertEOI
        '
        Me.ckAssertEOI.AutoSize = True
        Me.ckAssertEOI.Location = New System.Drawing.Point(17, 75)
        Me.ckAssertEOI.Name = "ckAssertEOI"
        Me.ckAssertEOI.Size = New System.Drawing.Size(166, 17)
        Me.ckAssertEOI.TabIndex = 9
        Me.ckAssertEOI.Text = "Assert EOI with EOS on Write"
        Me.ckAssertEOI.UseVisualStyleBackColor = True
        '
        'ckTermRd
        '
        Me.ckTermRd.AutoSize = True
        Me.ckTermRd.Location = New System.Drawing.Point(17, 50)
        Me.ckTermRd.Name = "ckTermRd"
        Me.ckTermRd.Size = New System.Drawing.Size(142, 17)
        Me.ckTermRd.TabIndex = 8
        Me.ckTermRd.Text = "Terminate Read on EOS"
        Me.ckTermRd.UseVisualStyleBackColor = True
        '
        'ckSendEOI
        '
        Me.ckSendEOI.AutoSize = True
        Me.ckSendEOI.Location = New System.Drawing.Point(17, 25)
        Me.ckSendEOI.Name = "ckSendEOI"
        Me.ckSendEOI.Size = New System.Drawing.Size(145, 17)
        Me.ckSendEOI.TabIndex = 7
        Me.ckSendEOI.Text = "Send EOI at end of Write"
        Me.ckSendEOI.UseVisualStyleBackColor = True
        '
        'comboxTMO
        '
        Me.comboxTMO.FormattingEnabled = True
        Me.comboxTMO.Location = New System.Drawing.Point(38, 233)
        Me.comboxTMO.Name = "comboxTMO"
        Me.comboxTMO.Size = New System.Drawing.Size(78, 21)
        Me.comboxTMO.TabIndex = 4
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Location = New System.Drawing.Point(47, 217)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(45, 13)
        Me.lblTime.TabIndex = 3
        Me.lblTime.Text = "Timeout"
        '
        'boxAddr
        '
        Me.boxAddr.Controls.Add(Me.comboxSec)
        Me.boxAddr.Controls.Add(Me.comboxPri)
        Me.boxAddr.Location = New System.Drawing.Point(28, 82)
        Me.boxAddr.Name = "boxAddr"
        Me.boxAddr.Size = New System.Drawing.Size(99, 102)
        Me.boxAddr.TabIndex = 2
        Me.boxAddr.TabStop = False
        Me.boxAddr.Text = "GPIB Address"
        '
        'comboxSec
        '
        Me.comboxSec.FormattingEnabled = True
        Me.comboxSec.Location = New System.Drawing.Point(10, 61)
        Me.comboxSec.Name = "comboxSec"
        Me.comboxSec.Size = New System.Drawing.Size(78, 21)
        Me.comboxSec.TabIndex = 3
        '
        'comboxPri
        '
        Me.comboxPri.FormattingEnabled = True
        Me.comboxPri.Location = New System.Drawing.Point(10, 24)
        Me.comboxPri.Name = "comboxPri"
        Me.comboxPri.Size = New System.Drawing.Size(78, 21)
        Me.comboxPri.TabIndex = 2
        '
        'comboxIntfcName
        '
        Me.comboxIntfcName.FormattingEnabled = True
        Me.comboxIntfcName.Location = New System.Drawing.Point(38, 38)
        Me.comboxIntfcName.Name = "comboxIntfcName"
        Me.comboxIntfcName.Size = New System.Drawing.Size(78, 21)
        Me.comboxIntfcName.TabIndex = 1
        '
        'lblIntfcName
        '
        Me.lblIntfcName.AutoSize = True
        Me.lblIntfcName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntfcName.Location = New System.Drawing.Point(35, 16)
        Me.lblIntfcName.Name = "lblIntfcName"
        Me.lblIntfcName.Size = New System.Drawing.Size(91, 15)
        Me.lblIntfcName.TabIndex = 0
        Me.lblIntfcName.Text = "Interface Name"
        '
        'lblCtlrType
        '
        Me.lblCtlrType.AutoSize = True
        Me.lblCtlrType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCtlrType.Location = New System.Drawing.Point(200, 9)
        Me.lblCtlrType.Name = "lblCtlrType"
        Me.lblCtlrType.Size = New System.Drawing.Size(75, 16)
        Me.lblCtlrType.TabIndex = 1
        Me.lblCtlrType.Text = "Controller"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(170, 377)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(85, 24)
        Me.cmdOK.TabIndex = 14
        Me.cmdOK.Text = "OKay"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(277, 377)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(94, 24)
        Me.cmdCancel.TabIndex = 15
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(389, 377)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(76, 23)
        Me.cmdApply.TabIndex = 16
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'frm2Ctlr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 410)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblCtlrType)
        Me.Controls.Add(Me.boxCtlr)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm2Ctlr"
        Me.Text = "Controller Properties"
        Me.boxCtlr.ResumeLayout(False)
        Me.boxCtlr.PerformLayout()
        Me.boxTerm.ResumeLayout(False)
        Me.boxTerm.PerformLayout()
        Me.boxAddr.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents boxCtlr As System.Windows.Forms.GroupBox
    Friend WithEvents lblCtlrType As System.Windows.Forms.Label
    Friend WithEvents lblIntfcName As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents boxAddr As System.Windows.Forms.GroupBox
    Friend WithEvents comboxSec As System.Windows.Forms.ComboBox
    Friend WithEvents comboxPri As System.Windows.Forms.ComboBox
    Friend WithEvents comboxIntfcName As System.Windows.Forms.ComboBox
    Friend WithEvents boxTerm As System.Windows.Forms.GroupBox
    Friend WithEvents lblEOS As System.Windows.Forms.Label
    Friend WithEvents txtEOS As System.Windows.Forms.TextBox
    Friend WithEvents ck8bit As System.Windows.Forms.CheckBox
    Friend WithEvents ckAssertEOI As System.Windows.Forms.CheckBox
    Friend WithEvents ckTermRd As System.Windows.Forms.CheckBox
    Friend WithEvents ckSendEOI As System.Windows.Forms.CheckBox
    Friend WithEvents comboxTMO As System.Windows.Forms.ComboBox
    Friend WithEvents ckSysCtlr As System.Windows.Forms.CheckBox
    Friend WithEvents ckAutoSPoll As System.Windows.Forms.CheckBox
    Friend WithEvents ckREN As System.Windows.Forms.CheckBox
    Friend WithEvents lblTiming As System.Windows.Forms.Label
    Friend WithEvents comboxTiming As System.Windows.Forms.ComboBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
End Class
