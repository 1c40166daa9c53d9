<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1Explore
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <DebuggerNonUserCode()> _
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
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("My Computer")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1Explore))
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.treeGPIB = New System.Windows.Forms.TreeView()
        Me.lblREV = New System.Windows.Forms.Label()
        Me.txtError = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdComm = New System.Windows.Forms.Button()
        Me.cmdScan = New System.Windows.Forms.Button()
        Me.cmdConfig = New System.Windows.Forms.Button()
        Me.lblProperties = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.cmdVerify = New System.Windows.Forms.Button()
        Me.txtProperties = New System.Windows.Forms.RichTextBox()
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(505, 358)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 31)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Exit"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'treeGPIB
        '
        Me.treeGPIB.Location = New System.Drawing.Point(25, 66)
        Me.treeGPIB.Name = "treeGPIB"
        TreeNode1.Name = "Node0"
        TreeNode1.Text = "My Computer"
        Me.treeGPIB.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.treeGPIB.Size = New System.Drawing.Size(175, 287)
        Me.treeGPIB.TabIndex = 1
        '
        'lblREV
        '
        Me.lblREV.AutoSize = True
        Me.lblREV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblREV.Location = New System.Drawing.Point(331, 380)
        Me.lblREV.Name = "lblREV"
        Me.lblREV.Size = New System.Drawing.Size(46, 13)
        Me.lblREV.TabIndex = 2
        Me.lblREV.Text = "Revised"
        '
        'txtError
        '
        Me.txtError.Location = New System.Drawing.Point(3, 23)
        Me.txtError.Name = "txtError"
        Me.txtError.Size = New System.Drawing.Size(639, 20)
        Me.txtError.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 19)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Configuration Tree"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdComm
        '
        Me.cmdComm.BackColor = System.Drawing.SystemColors.Control
        Me.cmdComm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdComm.Location = New System.Drawing.Point(219, 47)
        Me.cmdComm.Name = "cmdComm"
        Me.cmdComm.Size = New System.Drawing.Size(98, 40)
        Me.cmdComm.TabIndex = 2
        Me.cmdComm.Text = " Communicate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with Instrument"
        Me.cmdComm.UseVisualStyleBackColor = False
        '
        'cmdScan
        '
        Me.cmdScan.BackColor = System.Drawing.SystemColors.Control
        Me.cmdScan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdScan.Location = New System.Drawing.Point(25, 359)
        Me.cmdScan.Name = "cmdScan"
        Me.cmdScan.Size = New System.Drawing.Size(105, 31)
        Me.cmdScan.TabIndex = 5
        Me.cmdScan.Text = "Refresh Tree"
        Me.cmdScan.UseVisualStyleBackColor = False
        '
        'cmdConfig
        '
        Me.cmdConfig.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConfig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConfig.Location = New System.Drawing.Point(325, 47)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.Size = New System.Drawing.Size(92, 40)
        Me.cmdConfig.TabIndex = 3
        Me.cmdConfig.Text = "Configure" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "GPIB Ctlr"
        Me.cmdConfig.UseVisualStyleBackColor = False
        '
        'lblProperties
        '
        Me.lblProperties.BackColor = System.Drawing.SystemColors.Highlight
        Me.lblProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProperties.Location = New System.Drawing.Point(221, 106)
        Me.lblProperties.Name = "lblProperties"
        Me.lblProperties.Size = New System.Drawing.Size(359, 20)
        Me.lblProperties.TabIndex = 10
        Me.lblProperties.Text = "Device Properties"
        Me.lblProperties.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblTitle.Location = New System.Drawing.Point(233, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(155, 16)
        Me.lblTitle.TabIndex = 11
        Me.lblTitle.Text = "LANTAVIA GPIB EXPLORER"
        '
        'cmdVerify
        '
        Me.cmdVerify.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVerify.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVerify.Location = New System.Drawing.Point(505, 49)
        Me.cmdVerify.Name = "cmdVerify"
        Me.cmdVerify.Size = New System.Drawing.Size(75, 38)
        Me.cmdVerify.TabIndex = 4
        Me.cmdVerify.Text = "Verify Installation"
        Me.cmdVerify.UseVisualStyleBackColor = False
        '
        'txtProperties
        '
        Me.txtProperties.Location = New System.Drawing.Point(224, 126)
        Me.txtProperties.Name = "txtProperties"
        Me.txtProperties.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.txtProperties.Size = New System.Drawing.Size(355, 203)
        Me.txtProperties.TabIndex = 13
        Me.txtProperties.Text = ""
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'frm1Explore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(644, 402)
        Me.Controls.Add(Me.txtProperties)
        Me.Controls.Add(Me.cmdVerify)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblProperties)
        Me.Controls.Add(Me.cmdConfig)
        Me.Controls.Add(Me.cmdScan)
        Me.Controls.Add(Me.cmdComm)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtError)
        Me.Controls.Add(Me.lblREV)
        Me.Controls.Add(Me.treeGPIB)
        Me.Controls.Add(Me.cmdCancel)
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm1Explore"
        Me.Text = "LANTAVIA GPIB Explorer"
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents treeGPIB As System.Windows.Forms.TreeView
    Friend WithEvents lblREV As System.Windows.Forms.Label
    Friend WithEvents txtError As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdComm As System.Windows.Forms.Button
    Friend WithEvents cmdScan As System.Windows.Forms.Button
    Friend WithEvents cmdConfig As System.Windows.Forms.Button
    Friend WithEvents lblProperties As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cmdVerify As System.Windows.Forms.Button
    Friend WithEvents txtProperties As System.Windows.Forms.RichTextBox
    Friend WithEvents FileSystemWatcher1 As System.IO.FileSystemWatcher

End Class
