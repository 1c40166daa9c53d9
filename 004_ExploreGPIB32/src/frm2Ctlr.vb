''' <summary>
''' Edits the stored settings of one GPIB controller, the board numbered BD, in a dialog opened from
''' frm1Explore. Load reads each option with Ibask into the controls while LoadingFlg is 1, so the
''' change handlers it triggers only copy values and do not mark edits. After loading, any edit sets
''' ChangeFlg, and picking another interface name sets NameChgFlg. OK and Apply first run UpdateFile
''' for a name change, which may copy or swap the controller's data onto another board number and
''' move BD. They then write every control back with Ibconfig and finish with Ibsave, LoadGPIBConfig
''' and Ibload, while CopyCTLR and SwapCTLR move the same option list between two board numbers.
''' </summary>
Public Class frm2Ctlr

    ''' <summary>
    ''' Set to 1 by any control handler once loading is done; OK and Apply write the Ibconfig
    ''' options only when it is 1, and Cancel asks before discarding.
    ''' </summary>
    Public ChangeFlg As Integer
    ''' <summary>
    ''' Set to 1 whenever the interface name selection changes, which makes OK and Apply run
    ''' UpdateFile before writing options.
    ''' </summary>
    Public NameChgFlg As Integer
    ''' <summary>
    ''' Timeout code as read and written through option 3: 0 for "None", otherwise the list index
    ''' plus 6, so "3sec" at index 6 is 12.
    ''' </summary>
    Public vtmo As Integer
    ''' <summary>
    ''' Board number the dialog currently edits; UpdateFile copies or swaps from it and then sets it
    ''' to the new number.
    ''' </summary>
    Public CurBDnum As Integer
    ''' <summary>
    ''' Board number parsed from the chosen interface name in UpdateFile.
    ''' </summary>
    Public NewBDnum As Integer
    ''' <summary>
    ''' 1 while the Load handler fills the controls, so the handlers it triggers do not count as
    ''' user edits.
    ''' </summary>
    Public LoadingFlg As Integer

    Private Sub frm2Ctlr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        Dim vbsec As Integer

        ' Set before any selection is made, since each SelectedIndex or CheckState assignment
        ' below raises the matching handler.
        LoadingFlg = 1
        lblCtlrType.Text = frm1Explore.model
        boxCtlr.Text = "Ctlr ID = " & frm1Explore.Sn

        ' Initialize Name combo box
        For i = 0 To 15
            ' Items are "GPIB0" to "GPIB15"; LTrim drops the leading space Str gives a
            ' non-negative number, and UpdateFile reads the number back from the fifth character
            ' on.
            comboxIntfcName.Items.Add("GPIB" & LTrim(Str(i)))
        Next i

        ' Initialize based on BD
        For i = 0 To 15
            ' Steps the selection up until it reaches BD, leaving CurBDnum equal to BD; if BD is
            ' outside 0 to 15 the loop ends on "GPIB15" with CurBDnum 15. Each step raises the
            ' name handler, which sets NameChgFlg until Load clears it.
            comboxIntfcName.SelectedIndex = i
            CurBDnum = i
            If i = BD Then Exit For
        Next i

        ' Initialize Pri combo box
        For i = 0 To 30
            comboxPri.Items.Add(i)
        Next i

        ' Initialize based on BD
        Call Ibask(1, BD, 1, priaddr)

        Dim vPri As Integer
        Dim vSec As Integer
        ' Copied first because each selection in the loop raises comboxPri's handler, which
        ' overwrites priaddr with the selected item; the loop stops on the match, so priaddr ends
        ' back at the stored value.
        vPri = priaddr
        For i = 0 To 30
            comboxPri.SelectedIndex = i
            If Val(comboxPri.SelectedItem) = vPri Then Exit For
        Next i

        ' Initialize Sec combo box
        For i = 0 To 0
            ' Index 0 stands for no secondary address and maps to secaddr 0.
            comboxSec.Items.Add("None")
        Next i
        For i = 1 To 31
            ' Index i shows i + 95, so the list runs 96 to 126 and index 1 shows 96; comboxSec's
            ' handler applies the same offset in reverse.
            vbsec = i + 95
            comboxSec.Items.Add(vbsec)
        Next i

        ' Initialize based on BD
        Call Ibask(1, BD, 2, secaddr)

        ' Kept aside for the same reason as vPri: comboxSec's handler rewrites secaddr on every
        ' selection in the loop.
        vSec = secaddr
        If secaddr = 0 Then
            comboxSec.SelectedIndex = 0
        Else
            For i = 1 To 31
                comboxSec.SelectedIndex = i
                If Val(comboxSec.SelectedItem) = vSec Then Exit For
            Next i
        End If

        ' Initialize TMO combo box
        comboxTMO.Items.Insert(0, "None")
        comboxTMO.Items.Insert(1, "10ms")
        comboxTMO.Items.Insert(2, "30ms")
        comboxTMO.Items.Insert(3, "100ms")
        comboxTMO.Items.Insert(4, "300ms")
        comboxTMO.Items.Insert(5, "1sec")
        comboxTMO.Items.Insert(6, "3sec")
        comboxTMO.Items.Insert(7, "10sec")
        comboxTMO.Items.Insert(8, "30sec")
        comboxTMO.Items.Insert(9, "100sec")
        comboxTMO.Items.Insert(10, "300sec")
        comboxTMO.Items.Insert(11, "1000sec")

        ' Initialize based on BD
        Call Ibask(1, BD, 3, vtmo)
        ' Inverse of the TMO handler: a stored 7 selects "10ms" at index 1. Values below 7 select
        ' nothing and vtmo keeps the stored value; values above 17 are beyond the list.
        If vtmo >= 7 Then comboxTMO.SelectedIndex = vtmo - 6

        ' Initialize Timing combo box
        comboxTiming.Items.Insert(0, "2usec")
        comboxTiming.Items.Insert(1, "500nsec")
        comboxTiming.Items.Insert(2, "350nsec")

        ' Initialize based on BD
        Dim vtiming As Integer
        Call Ibask(1, BD, 17, vtiming)
        ' The timing code is stored one above the list index, so a stored 2 selects "500nsec" at
        ' index 1; OK and Apply add the 1 back.
        comboxTiming.SelectedIndex = vtiming - 1
        ' This model hides the timing controls, but OK and Apply still write option 17 from the
        ' hidden selection.
        If frm1Explore.model = "488-USB1" Then
            comboxTiming.Visible = False
            lblTiming.Visible = False
        End If

        ' Initialize SysCtlr check box
        Call Ibask(1, BD, 10, vtiming)

        ' vtiming is reused for each flag read below; every check box is checked only when its
        ' option reads exactly 1, and any other value leaves it unchecked.
        If vtiming = 1 Then
            ckSysCtlr.CheckState = CheckState.Checked
        Else
            ckSysCtlr.CheckState = CheckState.Unchecked
        End If

        ' Initialize REN check box
        Call Ibask(1, BD, 11, vtiming)

        If vtiming = 1 Then
            ckREN.CheckState = CheckState.Checked
        Else
            ckREN.CheckState = CheckState.Unchecked
        End If

        ' Initialize SendEOI check box
        Call Ibask(1, BD, 4, vtiming)

        If vtiming = 1 Then
            ckSendEOI.CheckState = CheckState.Checked
        Else
            ckSendEOI.CheckState = CheckState.Unchecked
        End If

        ' Initialize ReadTerm check box
        Call Ibask(1, BD, 12, vtiming)

        If vtiming = 1 Then
            ckTermRd.CheckState = CheckState.Checked
        Else
            ckTermRd.CheckState = CheckState.Unchecked
        End If

        ' Initialize AssertEOI check box
        Call Ibask(1, BD, 13, vtiming)

        If vtiming = 1 Then
            ckAssertEOI.CheckState = CheckState.Checked
        Else
            ckAssertEOI.CheckState = CheckState.Unchecked
        End If

        ' Initialize 8bit check box
        Call Ibask(1, BD, 14, vtiming)

        If vtiming = 1 Then
            ck8bit.CheckState = CheckState.Checked
        Else
            ck8bit.CheckState = CheckState.Unchecked
        End If

        ' Initialize EOS char box
        Call Ibask(1, BD, 15, vtiming)
        ' Str gives a leading space for non-negative values, so 10 shows as " 10"; Val in OK and
        ' Apply skips that space.
        txtEOS.Text = Str(vtiming)

        ' Initialize Auto SPOLL check box
        Call Ibask(1, BD, 7, vtiming)
        If vtiming = 1 Then
            ckAutoSPoll.CheckState = CheckState.Checked
        Else
            ckAutoSPoll.CheckState = CheckState.Unchecked
        End If

        ' Cleared after all controls are set; NameChgFlg in particular must be reset here because
        ' the name handler does not test LoadingFlg and was set by the selection loop above.
        ChangeFlg = 0
        frm1Explore.RefreshFlg = 0
        NameChgFlg = 0
        LoadingFlg = 0

        cmdOK.Enabled = True
        ' Apply stays disabled until some handler records an edit.
        cmdApply.Enabled = False
        cmdCancel.Enabled = True

        ' Turn tooltips on
        Dim ToolTip1 As New ToolTip()
        ' A new ToolTip is created on each load and attached to the controls below; AutoPopDelay
        ' hides a tip after 5 seconds.
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.InitialDelay = 500
        ToolTip1.ReshowDelay = 500
        ToolTip1.ShowAlways = True

        ' Set up the ToolTip text for the Object.
        ToolTip1.SetToolTip(Me.comboxIntfcName, "Selects the GPIB Controller's Name.  " & _
                            "Default is 'GPIB0' for the first GPIB Controller")
        ToolTip1.SetToolTip(Me.comboxPri, "Sets the GPIB Controller's primary GPIB address.  " & _
                            "Default = 0")
        ToolTip1.SetToolTip(Me.comboxSec, "Sets the GPIB Controller's secondary GPIB address.  " & _
                            "Default is always 'None' for GPIB Controllers")
        ToolTip1.SetToolTip(Me.comboxTMO, "Sets GPIB Controller's timout value.  Default = 3 seconds")
        ToolTip1.SetToolTip(Me.comboxTiming, "Sets the GPIB Controller's bus timing value.  " & _
                            "Default = 500")
        ToolTip1.SetToolTip(Me.ckSysCtlr, "Makes the GPIB Controller the System Controller when checked. " & _
                            "Default is checked")
        ToolTip1.SetToolTip(Me.ckREN, "Forces the GPIB Controller to assert REN at power " & _
                            "turn-on time when checked.  Default is checked")
        ToolTip1.SetToolTip(Me.ckSendEOI, "Displays highlighted device's properties or " & _
                            "My Computer's GPIB.INI file")
        ToolTip1.SetToolTip(Me.ckTermRd, "Stops reading data from a device when the Controller " & _
                            "senses the termination character.  Default is checked")
        ToolTip1.SetToolTip(Me.ckAssertEOI, "Asserts EOI on the last character of a write. " & _
                            "Default is checked")
        ToolTip1.SetToolTip(Me.ck8bit, "Selects 8-bit compare of the EOS character when checked, " & _
                            "7-bit compare when unchecked. Default is unchecked")
        ToolTip1.SetToolTip(Me.txtEOS, "Sets the EOS character as a decimal value. " & _
                            "Default = 10 for a linefeed")
        ToolTip1.SetToolTip(Me.ckAutoSPoll, "Enables Auto Serial Polling when checked.  " & _
                            "Default is unchecked")
        ToolTip1.SetToolTip(Me.cmdOK, "Applies any changes to the GPIB.INI file and " & _
                            "closes the Configure window")
        ToolTip1.SetToolTip(Me.cmdCancel, "Closes the Configure window")
        ToolTip1.SetToolTip(Me.cmdApply, "Applies any changes to the GPIB.INI file. " & _
                            " Leaves the Configure window open")

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Dim msgVal As DialogResult
        ' Only ChangeFlg prompts; a pending name change alone closes without asking.
        If ChangeFlg = 1 Then
            msgVal = MessageBox.Show("Do you still want to exit?", _
                                    "File changed", MessageBoxButtons.YesNo, _
                                        MessageBoxIcon.Question)
            ' Answering No keeps the dialog open with ChangeFlg still 1.
            If msgVal = Windows.Forms.DialogResult.Yes Then
                ChangeFlg = 0
                Me.Close()
            End If
        Else
            ' treevalue is set only on this path; the confirmed-exit path closes without setting
            ' it.
            frm1Explore.treevalue = frm1Explore.treeGPIB.SelectedNode
            Me.Close()
        End If
        ' Runs whether or not the dialog closed.
        frm1Explore.Activate()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim vtiming As Integer

        ' UpdateFile may move BD to the new board number, so the Ibconfig writes below go to the
        ' board chosen by name rather than necessarily the one loaded.
        If NameChgFlg = 1 Then
            Call UpdateFile()
            frm1Explore.RefreshFlg = 1
        End If

        If ChangeFlg = 1 Then
            ' priaddr, secaddr and vtmo were kept current by the combo handlers, so they are
            ' written directly rather than read from the controls.
            Call Ibconfig(1, BD, 1, priaddr)
            Call Ibconfig(1, BD, 2, secaddr)
            Call Ibconfig(1, BD, 3, vtmo)

            ' Do System Controller check box
            If ckSysCtlr.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 10, 1)
            Else
                Call Ibconfig(1, BD, 10, 0)
            End If

            ' Do Bus Timing combo box
            vtiming = comboxTiming.SelectedIndex
            ' Index 0 ("2usec") is stored as 1 and index 2 ("350nsec") as 3.
            Call Ibconfig(1, BD, 17, vtiming + 1)

            ' Do REN check box
            If ckREN.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 11, 1)
            Else
                Call Ibconfig(1, BD, 11, 0)
            End If

            ' Do Auto SPOLL check box
            If ckAutoSPoll.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 7, 1)
            Else
                Call Ibconfig(1, BD, 7, 0)
            End If

            ' Do SendEOI
            If ckSendEOI.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 4, 1)
            Else
                Call Ibconfig(1, BD, 4, 0)
            End If

            ' Do ReadTerm
            If ckTermRd.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 12, 1)
            Else
                Call Ibconfig(1, BD, 12, 0)
            End If

            ' Do AssertEOI
            If ckAssertEOI.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 13, 1)
            Else
                Call Ibconfig(1, BD, 13, 0)
            End If

            ' Do 8-bit Comp
            If ck8bit.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 14, 1)
            Else
                Call Ibconfig(1, BD, 14, 0)
            End If

            ' Do EOS char byte
            vtiming = CInt(Val(txtEOS.Text))
            ' Val reads the leading number of the text, so " 10" gives 10 and text with no leading
            ' digits gives 0, which is then written as option 15.
            Call Ibconfig(1, BD, 15, vtiming)
        End If

        ' Saving comes first, then LoadGPIBConfig and Ibload, so the program's view of the
        ' configuration is rebuilt from what was just saved; the flags are cleared only after
        ' that.
        If ChangeFlg = 1 Or NameChgFlg = 1 Then
            Call Ibsave()
            Call LoadGPIBConfig()
            Call Ibload()
            ChangeFlg = 0
            NameChgFlg = 0
        End If

        cmdApply.Enabled = False
        ' Unlike Cancel, OK always hands the tree selection back before closing.
        frm1Explore.treevalue = frm1Explore.treeGPIB.SelectedNode
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        Dim vtiming As Integer

        ' As in OK, UpdateFile runs before the Ibconfig writes, and the save block below then
        ' reloads the configuration.
        If NameChgFlg = 1 Then
            Call UpdateFile()
            frm1Explore.RefreshFlg = 1
        End If

        ' Writes the same options as OK but leaves the dialog open, so later edits can set the
        ' flags again.
        If ChangeFlg = 1 Then
            Call Ibconfig(1, BD, 1, priaddr)
            Call Ibconfig(1, BD, 2, secaddr)
            Call Ibconfig(1, BD, 3, vtmo)

            ' Do System Controller check box
            If ckSysCtlr.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 10, 1)
            Else
                Call Ibconfig(1, BD, 10, 0)
            End If

            ' Do Bus Timing combo box
            vtiming = comboxTiming.SelectedIndex
            Call Ibconfig(1, BD, 17, vtiming + 1)

            ' Do REN check box
            If ckREN.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 11, 1)
            Else
                Call Ibconfig(1, BD, 11, 0)
            End If

            ' Do Auto SPOLL check box
            If ckAutoSPoll.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 7, 1)
            Else
                Call Ibconfig(1, BD, 7, 0)
            End If

            ' Do SendEOI
            If ckSendEOI.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 4, 1)
            Else
                Call Ibconfig(1, BD, 4, 0)
            End If

            ' Do ReadTerm
            If ckTermRd.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 12, 1)
            Else
                Call Ibconfig(1, BD, 12, 0)
            End If

            ' Do AssertEOI
            If ckAssertEOI.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 13, 1)
            Else
                Call Ibconfig(1, BD, 13, 0)
            End If

            ' Do 8-bit Comp
            If ck8bit.CheckState = CheckState.Checked Then
                Call Ibconfig(1, BD, 14, 1)
            Else
                Call Ibconfig(1, BD, 14, 0)
            End If

            ' Do EOS char byte
            vtiming = CInt(Val(txtEOS.Text))
            Call Ibconfig(1, BD, 15, vtiming)
        End If

        If ChangeFlg = 1 Or NameChgFlg = 1 Then
            Call Ibsave()
            Call LoadGPIBConfig()
            Call Ibload()
            ChangeFlg = 0
            NameChgFlg = 0
        End If
        ' Disabled even when nothing was saved; the next edit handler enables it again.
        cmdApply.Enabled = False
    End Sub

    Private Sub comboxIntfcName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboxIntfcName.SelectedIndexChanged
        ' No LoadingFlg check here, so the Load selection loop also sets this flag until Load
        ' clears it.
        NameChgFlg = 1
        cmdApply.Enabled = True
        cmdOK.Enabled = True
    End Sub

    Private Sub comboxPri_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboxPri.SelectedIndexChanged
        ' Updated on every selection, including those made during Load; only the edit flag waits
        ' for LoadingFlg to be 0.
        priaddr = CInt(comboxPri.SelectedItem)
        If LoadingFlg = 0 Then
            ChangeFlg = 1
            cmdApply.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

    Private Sub comboxSec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboxSec.SelectedIndexChanged
        If comboxSec.SelectedIndex = 0 Then
            secaddr = 0
        Else
            ' Inverse of the mapping used in Load: index 1 gives 96 and index 31 gives 126.
            secaddr = comboxSec.SelectedIndex + 95
        End If
        If LoadingFlg = 0 Then
            ChangeFlg = 1
            cmdApply.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

    Private Sub comboxTMO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboxTMO.SelectedIndexChanged
        If comboxTMO.SelectedIndex = 0 Then
            vtmo = 0
        Else
            ' Index 1 ("10ms") gives 7 and index 11 ("1000sec") gives 17.
            vtmo = comboxTMO.SelectedIndex + 6
        End If
        If LoadingFlg = 0 Then
            ChangeFlg = 1
            cmdApply.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

    Private Sub ckSysCtlr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSysCtlr.CheckedChanged
        ' Like the remaining check box, timing and EOS handlers, this only marks an edit; the
        ' value itself is read from the control when OK or Apply writes it.
        If LoadingFlg = 0 Then
            ChangeFlg = 1
            cmdApply.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

    Private Sub comboxTiming_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboxTiming.SelectedIndexChanged
        If LoadingFlg = 0 Then
            ChangeFlg = 1
            cmdApply.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

    Private Sub ckREN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckREN.CheckedChanged
        If LoadingFlg = 0 Then
            ChangeFlg = 1
            cmdApply.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

    Private Sub ckAutoSPoll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckAutoSPoll.CheckedChanged
        If LoadingFlg = 0 Then
            ChangeFlg = 1
            cmdApply.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

    Private Sub ckSendEOI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSendEOI.CheckedChanged
        If LoadingFlg = 0 Then
            ChangeFlg = 1
            cmdApply.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

    Private Sub ckTermRd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTermRd.CheckedChanged
        If LoadingFlg = 0 Then
            ChangeFlg = 1
            cmdApply.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

    Private Sub ckAssertEOI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckAssertEOI.CheckedChanged
        If LoadingFlg = 0 Then
            ChangeFlg = 1
            cmdApply.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

    Private Sub ck8bit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck8bit.CheckedChanged
        If LoadingFlg = 0 Then
            ChangeFlg = 1
            cmdApply.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

    Private Sub txtEOS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEOS.TextChanged
        If LoadingFlg = 0 Then
            ChangeFlg = 1
            cmdApply.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

    Sub UpdateFile()
        Dim Sn As String = ""
        Dim flg As Integer
        Dim tempName As String = ""
        Dim vName As String = ""

        vName = CStr(comboxIntfcName.SelectedItem)
        ' Mid takes up to two characters from position 5, so "GPIB12" gives 12 and "GPIB3" gives
        ' 3, enough for the names 0 to 15.
        NewBDnum = CInt(Val(Mid(vName, 5, 2)))

        ' Check if Name in Registry matchs config file update
        Sn = "      "
        ' Every IbSn and Ibname call in this file starts from a six-space string. Here the target
        ' board's Sn and its option 1000 decide which of the three branches runs.
        Call IbSn(NewBDnum, 0, Sn)
        Call Ibask(1, NewBDnum, 1000, flg)
        ' Case 1: Name is in Reg an no maps to Ctlr (not in Reg)
        If Val(Sn) = 0 Then
            ' Val of an all-space or non-numeric Sn is 0, so this branch runs without asking. The
            ' current board's settings are copied to the new number, then the old board's Sn is
            ' written back as spaces and its option 1000 set to 0 before saving.
            Call CopyCTLR(NewBDnum, vName, CurBDnum)
            Sn = "      "
            Call IbSn(CurBDnum, 1, Sn)
            Call Ibconfig(1, CurBDnum, 1000, 0)
            Call Ibsave()
            ' BD and CurBDnum follow the new number, so the Ibconfig writes that OK or Apply make
            ' next address it.
            BD = NewBDnum
            CurBDnum = BD
            frm1Explore.RefreshFlg = 1
            Exit Sub
            ' Neither (2-4)
        ElseIf Not (Val(Sn) = 0) And flg = 0 Then
            ' Target has a nonzero Sn but option 1000 is 0; the copy replaces its data only after
            ' the user agrees, and No leaves BD unchanged.
            If MessageBox.Show("Overwrite existing data?", "Selected Interface Name has card data", _
                             MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                                       Windows.Forms.DialogResult.Yes Then
                Call CopyCTLR(NewBDnum, vName, CurBDnum)
                Sn = "      "
                Call IbSn(CurBDnum, 1, Sn)
                Call Ibconfig(1, CurBDnum, 1000, 0)
                Call Ibsave()
                BD = NewBDnum
                CurBDnum = BD
                frm1Explore.RefreshFlg = 1
                Exit Sub
            End If
        ElseIf Not (Val(Sn) = 0) And flg = 1 Then
            ' Target has a nonzero Sn and option 1000 is 1; any other value of option 1000 matches
            ' no branch and nothing changes.
            If MessageBox.Show("Swap with existing GPIB Ctlr?", _
                               "Selected Interface Name is in use", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                                         Windows.Forms.DialogResult.Yes Then
                tempName = "      "
                ' Reads the current board's name to pass to SwapCTLR.
                Call Ibname(1, CurBDnum, 0, tempName)
                Call SwapCTLR(NewBDnum, vName, CurBDnum, tempName)
                Call Ibsave()
                BD = NewBDnum
                CurBDnum = BD
                frm1Explore.RefreshFlg = 1
            End If
        End If
    End Sub

    Sub CopyCTLR(ByVal NewBD As Integer, ByVal NewName As String, ByVal OldBD As Integer)
        Dim tempName As String = ""
        Dim flg As Integer

        ' The new board receives the name first; the old board's name is not touched here.
        Call Ibname(1, NewBD, 1, NewName)

        tempName = "      "
        ' The same string is passed to IbSn with 0 for OldBD and then with 1 for NewBD, carrying
        ' Sn across.
        Call IbSn(OldBD, 0, tempName)
        Call IbSn(NewBD, 1, tempName)

        ' Each pair below reads one option from OldBD into flg and writes it to NewBD; the old
        ' board keeps its values, and UpdateFile clears its Sn and option 1000 afterwards.
        Call Ibask(1, OldBD, 768, flg)
        Call Ibconfig(1, NewBD, 768, flg)

        Call Ibask(1, OldBD, 1, flg)
        Call Ibconfig(1, NewBD, 1, flg)
        Call Ibask(1, OldBD, 2, flg)
        Call Ibconfig(1, NewBD, 2, flg)
        Call Ibask(1, OldBD, 3, flg)
        Call Ibconfig(1, NewBD, 3, flg)
        Call Ibask(1, OldBD, 10, flg)
        Call Ibconfig(1, NewBD, 10, flg)
        Call Ibask(1, OldBD, 11, flg)
        Call Ibconfig(1, NewBD, 11, flg)
        Call Ibask(1, OldBD, 4, flg)
        Call Ibconfig(1, NewBD, 4, flg)
        Call Ibask(1, OldBD, 15, flg)
        Call Ibconfig(1, NewBD, 15, flg)
        Call Ibask(1, OldBD, 12, flg)
        Call Ibconfig(1, NewBD, 12, flg)
        Call Ibask(1, OldBD, 17, flg)
        Call Ibconfig(1, NewBD, 17, flg)
        Call Ibask(1, OldBD, 7, flg)
        Call Ibconfig(1, NewBD, 7, flg)
        Call Ibask(1, OldBD, 13, flg)
        Call Ibconfig(1, NewBD, 13, flg)
        Call Ibask(1, OldBD, 14, flg)
        Call Ibconfig(1, NewBD, 14, flg)
        Call Ibask(1, OldBD, 18, flg)
        Call Ibconfig(1, NewBD, 18, flg)
        Call Ibask(1, OldBD, 23, flg)
        Call Ibconfig(1, NewBD, 23, flg)
        Call Ibask(1, OldBD, 20, flg)
        Call Ibconfig(1, NewBD, 20, flg)

        ' Option 1000 is copied last, after all other settings are in place.
        Call Ibask(1, OldBD, 1000, flg)
        Call Ibconfig(1, NewBD, 1000, flg)
    End Sub

    Sub SwapCTLR(ByVal NewBD As Integer, ByVal NewName As String, ByVal OldBD As Integer, ByVal OldName As String)
        Dim tempName1 As String = ""
        Dim tempName2 As String = ""
        Dim flg1 As Integer
        Dim flg2 As Integer

        tempName1 = "      "
        ' Both Sn values are read before either is written, so neither is overwritten before it
        ' has been carried to the other board.
        Call IbSn(OldBD, 0, tempName1)
        tempName2 = "      "
        Call IbSn(NewBD, 0, tempName2)

        Call IbSn(NewBD, 1, tempName1)
        Call IbSn(OldBD, 1, tempName2)

        ' Each group reads the option from both boards before writing either, so the two values
        ' trade places; writing one before reading the other would copy the same value onto both
        ' boards.
        Call Ibask(1, OldBD, 768, flg1)
        Call Ibask(1, NewBD, 768, flg2)
        Call Ibconfig(1, NewBD, 768, flg1)
        Call Ibconfig(1, OldBD, 768, flg2)

        Call Ibask(1, OldBD, 1, flg1)
        Call Ibask(1, NewBD, 1, flg2)
        Call Ibconfig(1, NewBD, 1, flg1)
        Call Ibconfig(1, OldBD, 1, flg2)
        Call Ibask(1, OldBD, 2, flg1)
        Call Ibask(1, NewBD, 2, flg2)
        Call Ibconfig(1, NewBD, 2, flg1)
        Call Ibconfig(1, OldBD, 2, flg2)
        Call Ibask(1, OldBD, 3, flg1)
        Call Ibask(1, NewBD, 3, flg2)
        Call Ibconfig(1, NewBD, 3, flg1)
        Call Ibconfig(1, OldBD, 3, flg2)
        Call Ibask(1, OldBD, 10, flg1)
        Call Ibask(1, NewBD, 10, flg2)
        Call Ibconfig(1, NewBD, 10, flg1)
        Call Ibconfig(1, OldBD, 10, flg2)
        Call Ibask(1, OldBD, 11, flg1)
        Call Ibask(1, NewBD, 11, flg2)
        Call Ibconfig(1, NewBD, 11, flg1)
        Call Ibconfig(1, OldBD, 11, flg2)
        Call Ibask(1, OldBD, 4, flg1)
        Call Ibask(1, NewBD, 4, flg2)
        Call Ibconfig(1, NewBD, 4, flg1)
        Call Ibconfig(1, OldBD, 4, flg2)
        Call Ibask(1, OldBD, 15, flg1)
        Call Ibask(1, NewBD, 15, flg2)
        Call Ibconfig(1, NewBD, 15, flg1)
        Call Ibconfig(1, OldBD, 15, flg2)
        Call Ibask(1, OldBD, 12, flg1)
        Call Ibask(1, NewBD, 12, flg2)
        Call Ibconfig(1, NewBD, 12, flg1)
        Call Ibconfig(1, OldBD, 12, flg2)
        Call Ibask(1, OldBD, 17, flg1)
        Call Ibask(1, NewBD, 17, flg2)
        Call Ibconfig(1, NewBD, 17, flg1)
        Call Ibconfig(1, OldBD, 17, flg2)
        Call Ibask(1, OldBD, 7, flg1)
        Call Ibask(1, NewBD, 7, flg2)
        Call Ibconfig(1, NewBD, 7, flg1)
        Call Ibconfig(1, OldBD, 7, flg2)
        Call Ibask(1, OldBD, 13, flg1)
        Call Ibask(1, NewBD, 13, flg2)
        Call Ibconfig(1, NewBD, 13, flg1)
        Call Ibconfig(1, OldBD, 13, flg2)
        Call Ibask(1, OldBD, 14, flg1)
        Call Ibask(1, NewBD, 14, flg2)
        Call Ibconfig(1, NewBD, 14, flg1)
        Call Ibconfig(1, OldBD, 14, flg2)
        Call Ibask(1, OldBD, 18, flg1)
        Call Ibask(1, NewBD, 18, flg2)
        Call Ibconfig(1, NewBD, 18, flg1)
        Call Ibconfig(1, OldBD, 18, flg2)
        Call Ibask(1, OldBD, 23, flg1)
        Call Ibask(1, NewBD, 23, flg2)
        Call Ibconfig(1, NewBD, 23, flg1)
        Call Ibconfig(1, OldBD, 23, flg2)
        Call Ibask(1, OldBD, 20, flg1)
        Call Ibask(1, NewBD, 20, flg2)
        Call Ibconfig(1, NewBD, 20, flg1)
        Call Ibconfig(1, OldBD, 20, flg2)
    End Sub

End Class
