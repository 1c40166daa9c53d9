' Finds GPIB controller cards, keeps the driver's GPIB.INI slots in step with them, and shows the
' controllers and the instruments answering on each bus in a tree. At startup the config is loaded
' through AccessFuncs. If loading fails in the create case, a fresh file is built from the cards
' found; otherwise RefreshGPIBArray matches each card's serial number to a slot and marks it
' active. GPIBCtlrArr is the shared record of which of the 16 slots hold a present card, and
' RefreshTree reads it to open each board through GPIB32Funcs, reset it with InitCtlr and list its
' listeners with cmdFindLstn. When every slot is taken the user may clear the file, after which
' the scan restarts with RebuildFlg set so new cards are added without prompts.
Imports System.IO

Friend Class frm1Explore
    ''' <summary>
    ''' Model label of the card last found by a scan, such as 488-USB1; Shared, so there is a single
    ''' value across instances.
    ''' </summary>
    Public Shared model As String
    ''' <summary>
    ''' Serial number buffer; each probe is handed a blank-filled string, and a result still equal
    ''' to those blanks counts as nothing found.
    ''' </summary>
    Public Shared Sn As String
    ''' <summary>
    ''' Address parsed back from an INST node's text; values above 99 pack two parts, which the INST
    ''' branch of treeGPIB_AfterSelect_1 decodes.
    ''' </summary>
    Public Shared psaddr As Integer
    Public CtlrNum, CtlrID As String
    ''' <summary>
    ''' Board number passed to GPIB32Funcs calls; RefreshTree and InitCtlr set it before use, and
    ''' cmdFindLstn reads the board's own address through it.
    ''' </summary>
    Public bud As Integer
    ''' <summary>
    ''' Raw Devlist entry of the first listener found by cmdFindLstn, or 0 when none was found.
    ''' </summary>
    Public founddev As Long
    Public FoundFlg As Short
    ''' <summary>
    ''' Listener count from the last cmdFindLstn, which RefreshTree uses to size each controller's
    ''' child list.
    ''' </summary>
    Public FoundNum As Short
    ''' <summary>
    ''' Reply text from cmdQuery, cut at the first CR or LF.
    ''' </summary>
    Public Rdg As String
    Public GPIBCtlr As String 'name of controller
    ''' <summary>
    ''' Return of the last FindDev probe in RefreshGPIBArray; 1 together with a changed Sn means a
    ''' card is present.
    ''' </summary>
    Public err As Integer
    Dim Ctlrlst(10) As Short
    Dim NL As String = vbCrLf
    Public Revdate As String = "12-04-2017"
    ''' <summary>
    ''' addrlist holds the addresses handed to FindLstn, ending in -1; Devlist receives the raw
    ''' results and Devpslist their display form, and both lists end with -1 after the last entry
    ''' found.
    ''' </summary>
    Dim addrlist(32), Devlist(64), Devpslist(64), resplist(64) As Short
    ''' <summary>
    ''' Receive buffer preset: Receive writes into a string of this length, which is 100 blanks
    ''' despite the name.
    ''' </summary>
    Dim SPACE80S As String = Space(100)
    ''' <summary>
    ''' 16 rows by 3 columns, one row per GPIB.INI slot: column 0 holds the model, column 1 the
    ''' serial, and column 2 is 1 when a card for that slot was found. That is 48 elements in all,
    ''' which RefreshGPIBArray clears at once. FoundCtlrFlg becomes 1 when any card is found.
    ''' </summary>
    Dim GPIBCtlrArr As Array = Array.CreateInstance(GetType(Object), 16, 3), FoundCtlrFlg As Integer
    ''' <summary>
    ''' DefaultFuncs holds the option numbers and M_USB1_Defaults the values for them; SetDefaults
    ''' pairs them by index for every model.
    ''' </summary>
    Dim DefaultFuncs(20) As Integer, M_USB1_Defaults(20) As Integer
    ''' <summary>
    ''' RefreshFlg at 1 requests a rescan. RebuildFlg is 0 normally, 1 when the user has agreed to
    ''' clear a full GPIB.INI, and 2 while the file is being refilled, so that new cards are added
    ''' without asking.
    ''' </summary>
    Public Shared RefreshFlg, RebuildFlg
    ''' <summary>
    ''' CardSn is the serial read from hardware and FileSn the one stored in a slot; when they are
    ''' equal, the card is tied to that slot.
    ''' </summary>
    Dim CardSn, FileSn As String
    ''' <summary>
    ''' Selected tree node, handed to the forms that the buttons and the double-click open.
    ''' </summary>
    Public treevalue

    ''' <summary>
    ''' End stops the whole application at once, not just this form.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        End
    End Sub

    ''' <summary>
    ''' Checks the driver install, then either builds GPIB.INI from scratch or reconciles it with
    ''' the cards present, and finally draws the tree; every fatal check in this constructor ends
    ''' the process with End.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        lblREV.Text = "Revised N15(32) " & Revdate
        ' Both buttons need a selected controller or instrument; treeGPIB_AfterSelect_1 enables
        ' them.
        cmdComm.Enabled = False
        cmdConfig.Enabled = False
        txtError.Text = "" : txtError.Visible = False
        ' A fresh start is a normal scan, so new cards are offered to the user before they are
        ' added.
        RebuildFlg = 0
' Target of the jump after ClearGPIBini: the whole load-and-scan sequence runs again on the
' emptied file.
start:
        If AccessFuncs.TestGpibDirEnvVar() = 0 Then
            MessageBox.Show("Reinstall LANTAVIA's 488.2 v3 GPIB Driver", "GPIBDIR variable missing", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        ' Only bit 1 of the result is tested; any other bits are ignored.
        If (AccessFuncs.TestGpibLib() And 1) <> 1 Then
            MessageBox.Show("Uninstall all GPIB drivers and reinstall LANTAVIA's 488.2V3 GPIB Driver", "Wrong or mising GPIB-32.DLL", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        AccessFuncs.Ibload() 'load all device specific options (ibload.bas)
        ' A set 32768 bit in Ibsta is the failure test used throughout this form; Iberr then picks
        ' the case.
        If (AccessFuncs.Ibsta And 32768) Then
            If AccessFuncs.Iberr = 1000 Then
                MessageBox.Show("Reinstall the GPIB Driver", "Unable to find GPIBDIR variable", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End
            End If

            If AccessFuncs.Iberr = 1001 Then
                ' For Iberr 1001 a new config file is created and filled from the cards found,
                ' instead of an existing one being reconciled.
                AccessFuncs.Ibcreate() 'create new device in the GPIB.INI file (ibcreate.bas)
                If (AccessFuncs.Ibsta And 32768) Then
                    MessageBox.Show("Reinstall the GPIB Driver", "Unable to create GPIB Config File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End
                End If
                ' BD numbers the next slot to fill. Cards take consecutive slots from 0 in the
                ' order USB1, USB2, LPCI, and each family is probed at indexes 0 to 15.
                BD = 0
                FoundCtlrFlg = 0
                For I = 0 To 15

                    ' The probe must both return 1 and overwrite these six blanks for the card to
                    ' count.
                    Sn = "      "
                    If AccessFuncs.USB1FindDev32(I, Sn) = 1 And Sn <> "      " Then
                        GPIBCtlrArr(BD, 0) = "488-USB1"
                        GPIBCtlrArr(BD, 1) = Sn
                        GPIBCtlrArr(BD, 2) = 1
                        FoundCtlrFlg = 1
                        model = "488-USB1"
                        ' SetDefaults writes the name GPIB<BD>, the serial and the model's option
                        ' values into slot BD. Ibsta is checked afterwards because SetDefaults
                        ' reports its own failures only in txtError.
                        SetDefaults(BD, model, Sn)
                        If (AccessFuncs.Ibsta And 32768) Then
                            MessageBox.Show("Check file permissions", "Unable to write defaults to Config File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End
                        End If
                        ' Saving after each card keeps the file current even if a later card makes
                        ' the run stop.
                        AccessFuncs.Ibsave()
                        If (AccessFuncs.Ibsta And 32768) Then
                            MessageBox.Show("Check for file use conflicts", "Unable to save Config File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End
                        End If
                        BD = BD + 1
                        ' Slots run from 0 to 15, so a 17th card has nowhere to go. OK clears the
                        ' file and restarts; Cancel keeps the cards already written.
                        If BD > 15 Then
                            If MessageBox.Show("GPIB.ini file is full and needs compacting.  Okay to clear and reload the file?", "GPIB.INI file full", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                                RebuildFlg = 1
                                GoTo clearini
                            End If
                            GoTo inifull
                        End If
                    End If

                Next I

                ' Same steps for USB2 cards, continuing BD from where the USB1 loop stopped.
                For I = 0 To 15

                    Sn = "      "
                    If AccessFuncs.USB2FindDev32(I, Sn) = 1 And Sn <> "      " Then
                        GPIBCtlrArr(BD, 0) = "488-USB2"
                        GPIBCtlrArr(BD, 1) = Sn
                        GPIBCtlrArr(BD, 2) = 1
                        FoundCtlrFlg = 1
                        model = "488-USB2"
                        SetDefaults(BD, model, Sn)
                        If (AccessFuncs.Ibsta And 32768) Then
                            MessageBox.Show("Check file permissions", "Unable to write defaults to Config File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End
                        End If
                        AccessFuncs.Ibsave()
                        If (AccessFuncs.Ibsta And 32768) Then
                            MessageBox.Show("Check for file use conflicts", "Unable to save Config File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End
                        End If
                        BD = BD + 1
                        If BD > 15 Then
                            If MessageBox.Show("GPIB.ini file is full and needs compacting.  Okay to clear and reload the file?", "GPIB.INI file full", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                                RebuildFlg = 1
                                GoTo clearini
                            End If
                            GoTo inifull
                        End If
                    End If

                Next I

                ' Same steps for LPCI cards, continuing the slot numbering.
                For I = 0 To 15

                    Sn = "      "
                    If AccessFuncs.LPCIFindDev32(I, Sn) = 1 And Sn <> "      " Then
                        GPIBCtlrArr(BD, 0) = "488-LPCI"
                        GPIBCtlrArr(BD, 1) = Sn
                        GPIBCtlrArr(BD, 2) = 1
                        FoundCtlrFlg = 1
                        model = "488-LPCI"
                        SetDefaults(BD, model, Sn)
                        If (AccessFuncs.Ibsta And 32768) Then
                            MessageBox.Show("Check file permissions", "Unable to write defaults to Config File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End
                        End If
                        AccessFuncs.Ibsave()
                        If (AccessFuncs.Ibsta And 32768) Then
                            MessageBox.Show("Check for file use conflicts", "Unable to save Config File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End
                        End If
                        BD = BD + 1
                        If BD > 15 Then
                            If MessageBox.Show("GPIB.ini file is full and needs compacting.  Okay to clear and reload the file?", "GPIB.INI file full", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                                RebuildFlg = 1
                                GoTo clearini
                            End If
                            GoTo inifull
                        End If
                    End If

                Next I

' Reached when GPIB.INI is full and the user keeps it; the cards not yet found are left out.
inifull:
                ' Also reached after all three loops finish normally; with no card found there is
                ' nothing to write, so the program ends.
                If FoundCtlrFlg = 0 Then
                    'no controllers found to add
                    MessageBox.Show("Check connections and re-run this program to create the GPIB.INI file", "No GPIB Controllers found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End
                End If

            ElseIf AccessFuncs.Iberr = 1002 Then
                ' 1002 and every other error code end the program with the same message.
                MessageBox.Show("Reinstall the GPIB Driver", "Unable to read GPIB.INI file", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End
            Else
                MessageBox.Show("Reinstall the GPIB Driver", "Unable to read GPIB.INI file", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End
            End If
        Else
            'load() successful
            RefreshGPIBArray()
            ' Saves the slot states that RefreshGPIBArray set, including the active flags and any
            ' cards it added.
            AccessFuncs.Ibsave()
            If FoundCtlrFlg = 0 Then
                'no controllers found to add
                MessageBox.Show("Check Controller connections and re-run this program", "No GPIB Controllers found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End
            End If
        End If

        AccessFuncs.Ibload() 'load all device specific options after Ibcreate (ibload.bas)
        ' RefreshTree relies on GPIBCtlrArr as filled by the create loops or by RefreshGPIBArray.
        RefreshTree()

        Exit Sub
' Reached only from the full-file prompts above, after the user chose OK.
clearini:
        ClearGPIBini()
        ' Value 2 marks the refill, so on the next pass RefreshGPIBArray adds cards without
        ' prompting and then returns the flag to 0.
        RebuildFlg = 2

        GoTo start

    End Sub

    ''' <summary>
    ''' Blanks the name and serial of all 16 slots and saves. Afterwards every slot counts as free,
    ''' because its name no longer contains GPIB. Any write failure ends the program.
    ''' </summary>
    Public Sub ClearGPIBini()
        Sn = "      "
        For I = 0 To 15
            ' The 1 before the name is the same mode SetDefaults uses to store a slot's name; five
            ' blanks replace the name.
            AccessFuncs.Ibname(1, I, 1, "     ")
            If (AccessFuncs.Ibsta And 32768) Then
                MessageBox.Show("Check for GPIB.ini file use conflicts, I=" & Str(I), "Unable to write to GPIB.ini File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End
            End If
            ' Sn was set to six blanks above, so each slot's stored serial is blanked too, and no
            ' card will match it on the next scan.
            AccessFuncs.IbSn(I, 1, Sn)
            If (AccessFuncs.Ibsta And 32768) Then
                MessageBox.Show("Check for GPIB.ini file use conflicts, I=" & Str(I), "Unable to write to GPIB.ini File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End
            End If
        Next
        AccessFuncs.Ibsave()
        If (AccessFuncs.Ibsta And 32768) Then
            MessageBox.Show("Check for GPIB.ini file use conflicts", "Unable to save GPIB.ini File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If
    End Sub

    ''' <summary>
    ''' Rescans only when RefreshFlg is 1; the flag is left unchanged here.
    ''' </summary>
    Public Sub frm1Explore_Activate(ByVal sender As Object, ByVal e As EventArgs)
        If RefreshFlg = 1 Then
            RefreshGPIBArray()
        End If
    End Sub

    ''' <summary>
    ''' Rescans, saves and redraws; unlike startup, finding no controllers only warns and keeps the
    ''' program open.
    ''' </summary>
    Private Sub cmdScan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdScan.Click
        RefreshGPIBArray()
        AccessFuncs.Ibsave()
        If (AccessFuncs.Ibsta And 32768) Then
            MessageBox.Show("Check for file use conflicts", "Unable to save GPIB.ini File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If
        If FoundCtlrFlg = 0 Then
            MessageBox.Show("Check Controller connections and re-run this program", "No GPIB Controllers found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If
        RefreshTree()
    End Sub

    ''' <summary>
    ''' Rebuilds GPIBCtlrArr from the hardware. Every slot is first marked inactive; then each card
    ''' found is either matched by serial number to a slot and marked active, or added to the first
    ''' free slot. The active flag is option 1000, the same id SetDefaults writes last.
    ''' </summary>
    Private Sub RefreshGPIBArray()
start:
        ' Target of the jump after a full file is cleared, so the clear is followed by a complete
        ' rescan.
        Call AccessFuncs.LoadGPIBConfig()
        ' 48 = 16 rows x 3 columns, the whole array, so cards that are missing now lose their
        ' rows.
        System.Array.Clear(GPIBCtlrArr, 0, 48)
        FoundCtlrFlg = 0
        ' This local FoundFlg hides the class field of the same name inside this method; it
        ' records whether the current card got a slot.
        Dim j As Integer, FoundFlg As Integer
        Dim TmpName As String
        FoundFlg = 0
        txtProperties.Text = ""

        For I = 0 To 15
            ' Option 1000 is set to 0 in every slot, and only slots matched or added below get 1
            ' again, so removed cards end up inactive.
            AccessFuncs.Ibconfig(1, I, 1000, 0)
            If (AccessFuncs.Ibsta And 32768) Then
                MessageBox.Show("Unable to write to Config File", "Check for file conflicts", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End
            End If
        Next

        For I = 0 To 15
            ' Seven blanks here; the probe result is compared with the same seven.
            Sn = "       "
            err = AccessFuncs.USB1FindDev(I, Sn)

            If err = 1 And Sn <> "       " Then
                model = "488-USB1"
                CardSn = Sn
                FileSn = "       "
                FoundCtlrFlg = 1
                FoundFlg = 0
                ' Linear search of all 16 slots for a stored serial equal to the card's; the first
                ' match wins.
                For j = 0 To 15

                    Call AccessFuncs.IbSn(j, 0, FileSn)
                    If CardSn = FileSn Then
                        GPIBCtlrArr(j, 0) = model
                        GPIBCtlrArr(j, 1) = Sn
                        GPIBCtlrArr(j, 2) = 1
                        FoundFlg = 1
                        AccessFuncs.Ibconfig(1, j, 1000, 1)
                        Exit For
                    End If
                Next j
                ' Reaching this point means no slot holds this serial.
                If FoundCtlrFlg = 1 And FoundFlg = 0 Then
                    'USB1 found ctlr not in cfg file, add to it if permitted
                    If RebuildFlg = 0 Then
                        ' Any answer but Yes, including Cancel, skips this card and moves to the
                        ' next probe index. During a rebuild the question is not asked.
                        If MessageBox.Show("Do you want to add it?", "Found New USB GPIB Ctlr not in the Configuration File", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Hand) <> Windows.Forms.DialogResult.Yes Then Continue For
                    End If
                    ' A slot is free when its stored name does not contain GPIB, as after
                    ' ClearGPIBini. For example, if slots 0 and 1 hold GPIB0 and GPIB1 and slot 2
                    ' is blank, the card becomes GPIB2.
                    For J2 = 0 To 15
                        TmpName = "      "
                        AccessFuncs.Ibname(1, J2, 0, TmpName) 'read name
                        If InStr(TmpName, "GPIB") = 0 Then
                            BD = J2
                            GPIBCtlrArr(J2, 0) = model
                            GPIBCtlrArr(J2, 1) = Sn
                            GPIBCtlrArr(J2, 2) = 1
                            SetDefaults(BD, model, Sn)
                            If (AccessFuncs.Ibsta And 32768) Then
                                MessageBox.Show("Unable to write defaults to Config File", "Check for file conflicts", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End
                            End If
                            FoundFlg = 1
                            Exit For
                        End If
                    Next J2
                    ' No free slot: OK clears the whole file and rescans; otherwise the card stays
                    ' unconfigured and the user is told to remove it.
                    If FoundFlg = 0 Then
                        'gpib.ini full
                        If MessageBox.Show("GPIB.ini file is full and needs compacting.  Okay to clear and reload the file?", "GPIB.INI file full", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                            RebuildFlg = 1 'this will initiate a new build
                            ' Jumps out of both loops; clearini acts only when RebuildFlg is 1.
                            GoTo clearini
                        End If
                        MessageBox.Show("Remove new GPIB Controller", "GPIB.INI file full", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
        Next I

        ' Same matching and adding for USB2 cards; slots taken by USB1 cards above are already
        ' named GPIB, so they are not free.
        For I = 0 To 15
            Sn = "       "
            err = AccessFuncs.USB2FindDev(I, Sn)

            If err = 1 And Sn <> "       " Then
                'an unused USB2 is present, see if its in the GPIB.INI file
                model = "488-USB2"
                CardSn = Sn
                FileSn = "       "
                FoundCtlrFlg = 1
                FoundFlg = 0
                For j = 0 To 15

                    Call AccessFuncs.IbSn(j, 0, FileSn)
                    If CardSn = FileSn Then
                        GPIBCtlrArr(j, 0) = model
                        GPIBCtlrArr(j, 1) = Sn
                        GPIBCtlrArr(j, 2) = 1
                        FoundFlg = 1
                        AccessFuncs.Ibconfig(1, j, 1000, 1)

                        Exit For
                    End If
                Next j
                If FoundCtlrFlg = 1 And FoundFlg = 0 Then
                    'USB2 found ctlr not in cfg file, add to it if permitted
                    If RebuildFlg = 0 Then
                        If MessageBox.Show("Do you want to add it?", "Found New USB2 GPIB Ctlr not in the Configuration File", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Hand) <> Windows.Forms.DialogResult.Yes Then Continue For
                    End If
                    For J2 = 0 To 15
                        TmpName = "        "
                        AccessFuncs.Ibname(1, J2, 0, TmpName) 'read name
                        If InStr(TmpName, "GPIB") = 0 Then
                            BD = J2
                            GPIBCtlrArr(J2, 0) = model
                            GPIBCtlrArr(J2, 1) = Sn
                            GPIBCtlrArr(J2, 2) = 1
                            SetDefaults(BD, model, Sn)
                            If (AccessFuncs.Ibsta And 32768) Then
                                MessageBox.Show("Unable to write defaults to Config File", "Check for file conflicts", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End
                            End If
                            FoundFlg = 1
                            Exit For
                        End If
                    Next J2
                    If FoundFlg = 0 Then
                        'gpib.ini full
                        If MessageBox.Show("GPIB.ini file is full and needs compacting.  Okay to clear and reload the file?", "GPIB.INI file full", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                            RebuildFlg = 1 'this will initiate a new build
                            GoTo clearini
                        End If
                        MessageBox.Show("Remove new GPIB Controller", "GPIB.INI file full", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
        Next I

        ' Same again for LPCI cards, whose serial buffer is six blanks instead of seven.
        For I = 0 To 15
            Sn = "      "
            err = AccessFuncs.LPCIFindDev(I, Sn)
            If err = 1 And Sn <> "      " Then
                model = "488-LPCI"
                CardSn = Sn
                FileSn = "      "
                FoundCtlrFlg = 1
                FoundFlg = 0
                For j = 0 To 15

                    AccessFuncs.IbSn(j, 0, FileSn)
                    If CardSn = FileSn Then
                        GPIBCtlrArr(j, 0) = model
                        GPIBCtlrArr(j, 1) = Sn
                        GPIBCtlrArr(j, 2) = 1
                        FoundFlg = 1
                        AccessFuncs.Ibconfig(1, j, 1000, 1)
                        Exit For
                    End If
                Next j
                If FoundCtlrFlg = 1 And FoundFlg = 0 Then
                    'found ctlr not in cfg file, add to it if permitted
                    If RebuildFlg = 0 Then
                        If MessageBox.Show("Do you want to add it?", "Found New LPCI GPIB Ctlr not in the Configuration File", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Hand) <> Windows.Forms.DialogResult.Yes Then Continue For
                    End If
                    For J2 = 0 To 15
                        TmpName = "      "
                        AccessFuncs.Ibname(1, J2, 0, TmpName) 'read name
                        If InStr(TmpName, "GPIB") = 0 Then
                            BD = J2
                            GPIBCtlrArr(J2, 0) = model
                            GPIBCtlrArr(J2, 1) = Sn
                            GPIBCtlrArr(J2, 2) = 1
                            SetDefaults(BD, model, Sn)
                            If (AccessFuncs.Ibsta And 32768) Then
                                MessageBox.Show("Unable to write defaults to Config File", "Check for file conflicts", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End
                            End If
                            FoundFlg = 1
                            Exit For
                        End If
                    Next J2
                    If FoundFlg = 0 Then
                        'gpib.ini full
                        If MessageBox.Show("GPIB.ini file is full and needs compacting.  Okay to clear and reload the file?", "GPIB.INI file full", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                            RebuildFlg = 1 'this will initiate a new build
                            GoTo clearini
                        End If
                        MessageBox.Show("Remove new GPIB Controller", "GPIB.INI file full", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
        Next I

        ' A normal end skips the clear step.
        GoTo FINI

clearini:
        ' Entered only by the full-file jumps, each of which sets RebuildFlg to 1 just before, so
        ' this branch always clears and rescans.
        If RebuildFlg = 1 Then
            ClearGPIBini()
            RebuildFlg = 2
            GoTo start
        End If
FINI:
        ' A completed refill returns to normal mode, so later scans ask again before adding.
        If RebuildFlg = 2 Then
            RebuildFlg = 0
        End If

    End Sub

    ''' <summary>
    ''' Redraws the tree: My Computer at the root, one child per active slot that the driver can
    ''' open, and under each controller one child per listener found. A board that passes ibfind but
    ''' then fails InitCtlr ends the program.
    ''' </summary>
    Private Sub RefreshTree()
        Dim DevName As String, j, i, ctr As Integer, resp As Integer
        ' ctr is the index of the current controller's node under My Computer. It grows only when
        ' a node was added, which keeps it aligned even if ibfind fails for some slot.
        ctr = 0
        treeGPIB.Nodes.Clear()
        treeGPIB.BeginUpdate()
        treeGPIB.Nodes.Add("My Computer")

        For I = 0 To 15
            If GPIBCtlrArr(I, 2) = 1 Then
                ' The form's own Name property holds the board name; Str(3) gives " 3", and LTrim
                ' turns the result into GPIB3.
                Me.Name = "GPIB" & LTrim(Str(I))
                bud = I 'board number
                BD = I 'board number
                'Board Name
                GPIB32Funcs.ibfind(Me.Name, bud)
                ' On ibfind failure the board gets no node and the error text is shown, but the
                ' loop continues with the next slot.
                If (GPIB32Funcs.ibsta And 32768) Then
                    Call gpiberr("ibfind error")
                    txtError.Text = RetMsg
                    txtError.Visible = True
                Else

                    'place at My Computer level after verifying and clearing ctlr
                    treeGPIB.Nodes(0).Nodes.Add(Me.Name)

                    'init ctlr
                    InitCtlr(Me.Name, I)
                    ' InitCtlr reports failure only by leaving text in txtError, so an empty box
                    ' means success.
                    If txtError.Text = "" Then

                        'Find all devices connected to the controller
                        cmdFindLstn(I)
                        ' A controller with no listeners still has a node, so ctr must advance
                        ' either way.
                        If FoundNum = 0 Then
                            ctr = ctr + 1
                        Else
                            'place all devices under controller name
                            For j = 0 To FoundNum - 1
                                ' Builds a label such as "INST0, Addr  5". Str adds a leading
                                ' blank to the address, and treeGPIB_AfterSelect_1 parses the
                                ' address back from the text after the comma.
                                DevName = "INST" & LTrim(Str(j)) & ", Addr " & Str(Devpslist(j))

                                treeGPIB.Nodes(0).Nodes(ctr).Nodes.Add(DevName)
                            Next
                            ctr = ctr + 1
                        End If
                    Else
                        MessageBox.Show("GPIB Ctlr failed initialization", "Check System and retry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End
                    End If
                End If


            ElseIf I = 0 Then
                ' Only slot 0 is checked; the warning waits until the tree is drawn.
                resp = 1 'missing GPIB0
            End If
        Next I
        treeGPIB.EndUpdate()
        treeGPIB.ExpandAll()
        If resp = 1 Then
            Beep()
            MessageBox.Show("GPIB0 missing.  Recommend configuring another controller as GPIB0 before running any programs", "GPIB0 missing", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Adds a fixed set of sample nodes; a root node must already exist at index 0, or Nodes(0)
    ''' fails.
    ''' </summary>
    Private Sub InitializeTreeView()
        treeGPIB.BeginUpdate()
        treeGPIB.Nodes(0).Nodes.Add("GPIB0")
        treeGPIB.Nodes(0).Nodes.Add("GPIB1")
        treeGPIB.Nodes(0).Nodes(1).Nodes.Add("Inst1")
        treeGPIB.Nodes(0).Nodes(1).Nodes(0).Nodes.Add("Great Grandchild")
        treeGPIB.EndUpdate()
    End Sub

    ''' <summary>
    ''' Sets hover help for the controls and clears RefreshFlg. Delays are in milliseconds, so tips
    ''' appear after half a second and hide after five seconds.
    ''' </summary>
    Private Sub frm1Explore_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim toolTip1 As New ToolTip()
        RefreshFlg = 0
        toolTip1.AutoPopDelay = 5000
        toolTip1.InitialDelay = 500
        toolTip1.ReshowDelay = 500
        toolTip1.ShowAlways = True
        ' Set up the ToolTip text for the Object.
        toolTip1.SetToolTip(cmdComm, "Launches GPIBkybd Program")
        toolTip1.SetToolTip(cmdConfig, "Opens GPIB Controller Configuration Window")
        toolTip1.SetToolTip(cmdCancel, "Closes the GPIB Explorer Program")
        toolTip1.SetToolTip(cmdScan, "Refreshes the GPIB Tree by scanning for all GPIB Controllers and Devices connected to them ")
        toolTip1.SetToolTip(treeGPIB, "Tree displays all found GPIB Controllers and the Devices connected to them.  Highlight a Controller or Device to display its properties")
        toolTip1.SetToolTip(txtProperties, "Window displays highlighted device's properties or My Computer's GPIB.INI file")
    End Sub

    ''' <summary>
    ''' Resets board BD and prepares it for instrument traffic: interface clear, remote enable on,
    ''' and a timeout taken from the board's own option 3. Each failure writes the driver message to
    ''' txtError and stops, which is how callers learn of it; Name is not used.
    ''' </summary>
    Private Sub InitCtlr(ByVal Name As String, ByVal BD As Integer)
        txtError.Text = ""
        txtError.Visible = False
        GPIB32Funcs.SendIFC(BD)
        If (GPIB32Funcs.ibsta And 32768) Then
            Call gpiberr("SendIFC error")
            txtError.Text = RetMsg
            txtError.Visible = True
            Exit Sub
        End If

        ' Turn on REN
        Dim v As Integer
        ' ibsre and ibtmo take the board through bud, so bud must be set to BD first.
        bud = BD
        v = 1
        GPIB32Funcs.ibsre(bud, v)
        If (GPIB32Funcs.ibsta And 32768) Then
            Call gpiberr("ibsre Error")
            txtError.Text = RetMsg
            txtError.Visible = True
            Exit Sub
        End If

        Dim tout As Integer
        'Set Command tmo
        GPIB32Funcs.ibask(BD, 3, tout)
        GPIB32Funcs.ibtmo(bud, tout)
        If (GPIB32Funcs.ibsta And 32768) Then
            Call gpiberr("ibtmo Error")
            txtError.Text = RetMsg
            txtError.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Asks board BD which addresses have a listener and fills Devlist and Devpslist with FoundNum
    ''' entries, each list then ended by -1. The board's own primary address is left out of the
    ''' probe list.
    ''' </summary>
    Private Sub cmdFindLstn(ByVal BD As Integer)

        Dim j As Short
        Dim primary As Short, secondary As Short
        Dim primaryAddr As Integer
        Dim FindStr As String
        Dim MaxDevs As Short

        txtError.Visible = False

        FindStr = ""
        ' At most 32 results are requested, though Devlist has room for 65.
        MaxDevs = 32
        founddev = 0
        ' Reads the board's primary address through bud, which callers must have set to the same
        ' board as BD.
        GPIB32Funcs.ibask(bud, 1, primaryAddr)

        ' The probe list is 0 to 30 without the board's own address, 30 entries in all. For
        ' address 0 it is 1 to 30; for address 5 it is 0 to 4, then 6 to 30.
        If primaryAddr = 0 Then
            For j = 0 To 29
                addrlist(j) = j + 1
            Next j
        Else
            For j = 0 To primaryAddr - 1
                addrlist(j) = j
            Next
            For j = primaryAddr To 29
                addrlist(j) = j + 1
            Next
        End If
        ' -1 ends the list for FindLstn.
        addrlist(30) = -1
        GPIB32Funcs.FindLstn(BD, addrlist, Devlist, MaxDevs)
        If (GPIB32Funcs.ibsta And 32768) Then
            Call gpiberr("FindLstn error")
            txtError.Text = RetMsg
            txtError.Visible = True
            ' No listeners are listed for this board.
            FoundNum = 0
            Exit Sub
        End If
        FindStr = ""
        ' After FindLstn, ibcnt is the number of listeners found.
        FoundNum = GPIB32Funcs.ibcnt

        If GPIB32Funcs.ibcnt >= 1 Then

            For j = 0 To GPIB32Funcs.ibcnt - 1
                ' Entries above 24576 hold a second part in the high byte. Worked example: 24835
                ' gives Int(24835/256) = 97 and a low byte of 3, so the shown address is 3*100 +
                ' (97-96) = 301. treeGPIB_AfterSelect_1 turns 301 back into 24835.
                If Devlist(j) > 24576 Then 'no primary address so one has been set up
                    secondary = CShort(Int(Devlist(j) / 256))
                    primary = CShort((Devlist(j) - (secondary * 256)) * 100 + (secondary - 96))
                    FindStr = FindStr + Str(primary) + " "
                    Devpslist(j) = primary 'mod 9/15/15
                    If j = 0 Then
                        founddev = Devlist(j)
                        FoundFlg = 1
                    End If
                Else
                    ' Plain entries are shown unchanged.
                    FindStr = FindStr + Str(Devlist(j)) + " "
                    Devpslist(j) = Devlist(j) 'mod 5/28/15
                    If j = 0 Then
                        founddev = Devlist(j)
                        FoundFlg = 1
                    End If
                End If
            Next
        End If 'end of IF(ibcnt=)

        ' Counts above 63 are reported as an error, and 0 or a negative count clears founddev and
        ' FoundFlg; counts from 1 to 63 need no action.
        Select Case GPIB32Funcs.ibcnt
        Case Is > 63
            Beep()
            txtError.Text = "Found " & Str(FoundNum) & " devices, check system and retry"
            txtError.Visible = True
        Case Is > 1 'more than one listener addressed (normal operation)

        Case Is = 1 'only one listener addressed

        Case Is = 0 'found no devices or error occured

            Beep()
            FoundFlg = 0
            founddev = 0
        Case Else
            Beep()
            FoundFlg = 0
            founddev = 0
        End Select
        ' Marks the end of both lists at index ibcnt; RefreshTree uses FoundNum rather than this
        ' marker.
        Devlist(GPIB32Funcs.ibcnt) = -1 'EOT for list of found devices
        Devpslist(GPIB32Funcs.ibcnt) = -1
    End Sub

    ''' <summary>
    ''' Opens frm3GPIBkybd with treevalue set to the selected node, as cmdComm_Click does.
    ''' </summary>
    Private Sub treeGPIB_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles treeGPIB.NodeMouseDoubleClick
        treevalue = treeGPIB.SelectedNode
        frm3GPIBkybd.Show()
    End Sub

    ''' <summary>
    ''' Fills txtProperties for the clicked node, choosing by its text. The root lists GPIB.INI, a
    ''' GPIBn node shows the card's model and serial, and an INST node resets its controller and
    ''' asks the instrument for *IDN?. The buttons are enabled to match the kind of node.
    ''' </summary>
    Private Sub treeGPIB_AfterSelect_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeGPIB.AfterSelect
        Dim psnode As String = e.Node.Text
        Dim k As Integer
        ' Only the root text contains My. Tests run in order, so a name containing several keys
        ' takes the first matching branch.
        If InStr(psnode, "My") Then
            txtProperties.Text = "GPIB.INI File Values" & vbCrLf
            txtProperties.Text = txtProperties.Text & "Device Name, Model, Serial Number/ID, and Status" & vbCrLf
            'read all GPIB.INI file values
            Dim TmpStr, model, Sn, status As String
            For I = 0 To 15
                TmpStr = "      "
                AccessFuncs.Ibname(1, I, 0, TmpStr)
                ' Names are cut to GPIB plus the number: 5 characters for slots 0 to 9 and 6 for
                ' slots 10 to 15.
                If I <= 9 Then
                    TmpStr = Strings.Left(TmpStr, 5)
                Else
                    TmpStr = Strings.Left(TmpStr, 6)
                End If

                model = "         "
                ' Option 768 holds the model code. The three codes listed are the ones SetDefaults
                ' writes for USB1, USB2 and LPCI; any other code leaves the blank label.
                AccessFuncs.Ibask(1, I, 768, k)
                Select Case k
                Case 8
                    model = "488-USB,  "
                Case 258
                    model = "488-USB2,"
                Case 259
                    model = "488-LPCI,  "
                End Select

                Sn = "       "
                AccessFuncs.IbSn(I, 0, Sn)
                ' Option 1000 is the active flag that RefreshGPIBArray sets for cards found in
                ' this run.
                AccessFuncs.Ibask(1, I, 1000, k)
                If k = 1 Then
                    status = ", Active"
                Else
                    status = " "
                End If
                ' Slots blanked by ClearGPIBini, or never named, are left out.
                If InStr(TmpStr, "GPIB") Then
                    txtProperties.Text = txtProperties.Text & "Ctlr = " & TmpStr & ", Model " & model & " S/N " & Sn & status & vbCrLf
                End If
            Next
            cmdConfig.Enabled = False
            cmdComm.Enabled = False

        ElseIf InStr(psnode, "GPIB") Then
            GPIBCtlr = e.Node.Text
            ' Node text is GPIB plus one or two digits, so the board number starts at character 5.
            If (e.Node.Text.Length = 5) Then
                BD = Val(Mid(GPIBCtlr, 5, 1))
            ElseIf (e.Node.Text.Length = 6) Then
                BD = Val(Mid(GPIBCtlr, 5, 2))
            Else
                MsgBox("Bad node name. Suggest recreating GPIB.INI file", 0, "Node Test Error")
            End If
            addr = -1 'no listener addressed
            dev = -1
            ' Model and serial come from this board's row of GPIBCtlrArr as filled by the last
            ' scan, not from the file.
            model = GPIBCtlrArr(BD, 0) 'model of ctlr
            Sn = GPIBCtlrArr(BD, 1) 'serial number of ctlr
            k = Asc(Mid(Sn, 3, 1)) 'rev letter to number
            If k >= 74 Then
                Sn = Mid(Sn, 1, 2) & LTrim(Str(k - 64)) & Mid(Sn, 4, 3)
                Sn = Strings.Left(Sn, 7)
            ElseIf k >= 65 Then
                Sn = Mid(Sn, 1, 2) & "0" & Chr(k - 16) & Mid(Sn, 4, 3)
                Sn = Strings.Left(Sn, 7)
            Else
                Sn = Strings.Left(Sn, 7)
            End If
            cmdConfig.Enabled = True
            cmdComm.Enabled = True
            txtProperties.Text = "Device Name = " & e.Node.Text
            txtProperties.Text = txtProperties.Text & NL & "Model = " & model
            txtProperties.Text = txtProperties.Text & NL & "S/N = " & Sn
        ElseIf InStr(psnode, "INST") Then
            Dim PsName As String
            Dim j, pos As Integer
            cmdConfig.Enabled = False
            ' Instruments can be talked to but not configured, so only cmdComm is enabled.
            cmdComm.Enabled = True
            ' The label form is "INSTj, Addr  n": the text before the comma is the name, and the
            ' address is converted from the last characters.
            pos = InStr(psnode, ",")
            j = Len(psnode)
            PsName = Strings.Left(psnode, pos - 1)
            txtProperties.Text = "Device Name = " & PsName & NL
            ' j - pos - 5 keeps the address together with the blanks before it; the conversion to
            ' Integer ignores those blanks.
            psaddr = Strings.Right(psnode, j - pos - 5)
            ' Reverses cmdFindLstn's encoding: 301 gives j1 = 3 and j2 = 1, so addr = (1+96)*256 +
            ' 3 = 24835, the raw value FindLstn returned.
            If psaddr > 99 Then
                Dim j1, j2 As Integer
                j1 = Math.DivRem(psaddr, 100, j2)
                addr = (j2 + 96) * 256 + j1
            Else
                addr = psaddr
            End If
            dev = addr
            txtProperties.Text = txtProperties.Text & "GPIB Address = " & Str(psaddr) & NL
            ' The board is taken from the parent controller node's text; for example, GPIB12 gives
            ' 12, read from character 5 on.
            GPIBCtlr = treeGPIB.SelectedNode.Parent.Text
            j = Len(GPIBCtlr)
            BD = Val(Mid(GPIBCtlr, 5, j - 2))
            ' The controller is reset before every query. If the reset fails, the *IDN? query is
            ' skipped and txtError shows the reason.
            InitCtlr(GPIBCtlr, BD)
            If txtError.Text = "" Then
                CmdStr = "*IDN?" & vbLf
                ' cmdQuery leaves the reply in Rdg and signals failure through txtError, which
                ' InitCtlr has just cleared.
                cmdQuery(dev, CmdStr)
                If txtError.Text = "" Then
                    txtProperties.Text = txtProperties.Text & "IDN Msg = " & Rdg
                Else
                    txtProperties.Text = txtProperties.Text & "Instrument did not reply to '*IDN?'"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends Outstring to addr on board BD, the shared board number rather than a parameter. If the
    ''' text contains a question mark, the reply is read into Rdg. Failures leave the driver message
    ''' in txtError.
    ''' </summary>
    Private Sub cmdQuery(ByVal addr As Integer, ByVal Outstring As String)
        Dim v As Short
        Dim termChar As Integer
        Dim EOS As Integer
        txtError.Visible = False
        v = 2
        GPIB32Funcs.Send(BD, addr, Outstring, v)
        If (GPIB32Funcs.ibsta And 32768) Then ' GPIB
            Call gpiberr("Send error")
            txtError.Text = RetMsg
            txtError.Visible = True
            Exit Sub
        End If
        ' if a query was sent (contains a "?"), wait for response
        If InStr(Outstring, "?") Then
            ' Receive stops at byte 10, a line feed.
            termChar = 10
            ' Rdg is refilled with 100 blanks so Receive has a buffer of that length to write
            ' into.
            Rdg = SPACE80S
            GPIB32Funcs.Receive(BD, addr, Rdg, termChar)   'Read result
            If (GPIB32Funcs.ibsta And 32768) Then ' GPIB
                Call gpiberr("Receive Error")
                txtError.Text = RetMsg
                txtError.Visible = True
                Exit Sub
            End If
            ' The reply is cut at the first CR, or else at the first LF; InStr gives 0 when the
            ' character is absent, and False compares equal to 0. For example, "ABC,1" followed by
            ' CR LF becomes "ABC,1". With neither character present, the buffer's trailing blanks
            ' remain.
            EOS = InStr(Rdg, vbCr)
            If (EOS <> False) Then
                Rdg = Strings.Left(Rdg, EOS - 1)
            Else
                EOS = InStr(Rdg, Chr(10))
                If EOS <> False Then
                    Rdg = Strings.Left(Rdg, EOS - 1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Names slot BD GPIB&lt;BD&gt;, stores Sn as its serial, then writes 20 option values for the
    ''' three known models; any other model gets only the name and serial. It stops at the first
    ''' failed write, leaving a message in txtError and the error bit in Ibsta, which the callers
    ''' test.
    ''' </summary>
    Private Sub SetDefaults(ByVal BD As Integer, ByVal model As String, ByVal Sn As String)
        Dim I As Integer

        ' Me.Name is again used as scratch text for the slot name.
        Me.Name = "GPIB" & LTrim(Str(BD))
        AccessFuncs.Ibname(1, BD, 1, Me.Name)
        AccessFuncs.IbSn(BD, 1, Sn)

        ' These are option ids. The trailing labels here and in the value lists are not in the
        ' same order; only the shared index decides which value goes to which option.
        DefaultFuncs(0) = 768 'API_MODEL
        DefaultFuncs(1) = 1   'PRIMARY
        DefaultFuncs(2) = 2   'SECONDARY
        DefaultFuncs(3) = 3   'TIMEOUT
        DefaultFuncs(4) = 10  'REVISION
        DefaultFuncs(5) = 11  'MObility
        DefaultFuncs(6) = 4   'EOT_Enable
        DefaultFuncs(7) = 15  'CIC
        DefaultFuncs(8) = 12  'PAD
        DefaultFuncs(9) = 17  'REN
        DefaultFuncs(10) = 7  'EOS_Char
        DefaultFuncs(11) = 13 'SAD
        DefaultFuncs(12) = 14 'EOI
        DefaultFuncs(13) = 18 'Autoserialpoll
        DefaultFuncs(14) = 23 'EOS_Mode
        DefaultFuncs(15) = 19 'PP_POLL
        DefaultFuncs(16) = 20 'PP_POLL_RESP
        DefaultFuncs(17) = 24 'ST_Bus
        DefaultFuncs(18) = 26 'CMD_Queue
        DefaultFuncs(19) = 1000 'Active_Ctlr
        ' Values pair by index with DefaultFuncs: index 3 writes 13 to option 3, and index 19
        ' writes 1 to option 1000, marking the slot active. The three models differ only in
        ' element 0, the value for option 768.
        If model = "488-USB1" Then
            M_USB1_Defaults(0) = 8 'API_MODEL
            M_USB1_Defaults(1) = 0 'PRIMARY
            M_USB1_Defaults(2) = 0 'SECONDARY
            M_USB1_Defaults(3) = 13 'TIMEOUT
            M_USB1_Defaults(4) = 1    'EOT_Enable
            M_USB1_Defaults(5) = 1  'REVISION
            M_USB1_Defaults(6) = 1  'MObility
            M_USB1_Defaults(7) = 10  'EOS_Char
            M_USB1_Defaults(8) = 1  'SAD
            M_USB1_Defaults(9) = 2  'EOI
            M_USB1_Defaults(10) = 0  'Autoserialpoll
            M_USB1_Defaults(11) = 1  'EOS_Mode
            M_USB1_Defaults(12) = 0  'PP_POLL
            M_USB1_Defaults(13) = 0  'PP_POLL_RESP
            M_USB1_Defaults(14) = 0 'Status Byte - ST_Bus
            M_USB1_Defaults(15) = 0  'PAD_SECONDARY
            M_USB1_Defaults(16) = 0 'CIC
            M_USB1_Defaults(17) = 11  'CMD_Queue
            M_USB1_Defaults(18) = 1  'REN
            M_USB1_Defaults(19) = 1  'Active_Ctlr

            ' Writes all 20 pairs into slot BD; the first failure ends both the loop and the
            ' method.
            For I = 0 To 19
                AccessFuncs.Ibconfig(1, BD, DefaultFuncs(I), M_USB1_Defaults(I))
                If (AccessFuncs.Ibsta And 32768) Then
                    txtError.Text = "GPIB.INI write failed.  Restart Explorer"
                    txtError.Visible = True
                    Exit Sub
                End If
            Next I
        ElseIf model = "488-USB2" Then
            ' Same values as for USB1, except the model code 258 at index 0.
            M_USB1_Defaults(0) = 258 'API_MODEL
            M_USB1_Defaults(1) = 0 'PRIMARY
            M_USB1_Defaults(2) = 0 'SECONDARY
            M_USB1_Defaults(3) = 13 'TIMEOUT
            M_USB1_Defaults(4) = 1   'EOT_Enable
            M_USB1_Defaults(5) = 1  'REVISION
            M_USB1_Defaults(6) = 1  'MObility
            M_USB1_Defaults(7) = 10  'EOS_Char
            M_USB1_Defaults(8) = 1  'SAD
            M_USB1_Defaults(9) = 2  'EOI
            M_USB1_Defaults(10) = 0  'Autoserialpoll
            M_USB1_Defaults(11) = 1  'EOS_Mode
            M_USB1_Defaults(12) = 0  'PP_POLL
            M_USB1_Defaults(13) = 0  'PP_POLL_RESP
            M_USB1_Defaults(14) = 0 'Status Byte - ST_Bus
            M_USB1_Defaults(15) = 0  'PAD_SECONDARY
            M_USB1_Defaults(16) = 0 'CIC
            M_USB1_Defaults(17) = 11  'CMD_Queue
            M_USB1_Defaults(18) = 1  'REN
            M_USB1_Defaults(19) = 1  'Active_Ctlr

            For I = 0 To 19
                AccessFuncs.Ibconfig(1, BD, DefaultFuncs(I), M_USB1_Defaults(I))
                If (AccessFuncs.Ibsta And 32768) Then
                    txtError.Text = "GPIB.INI write failed.  Restart Explorer"
                    txtError.Visible = True
                    Exit Sub
                End If
            Next I

        ElseIf model = "488-LPCI" Then
            ' Same values again, with model code 259.
            M_USB1_Defaults(0) = 259 'API_MODEL
            M_USB1_Defaults(1) = 0 'PRIMARY
            M_USB1_Defaults(2) = 0 'SECONDARY
            M_USB1_Defaults(3) = 13 'TIMEOUT
            M_USB1_Defaults(4) = 1  'EOT_Enable
            M_USB1_Defaults(5) = 1  'REVISION
            M_USB1_Defaults(6) = 1  'MObility
            M_USB1_Defaults(7) = 10  'EOS_Char
            M_USB1_Defaults(8) = 1  'SAD
            M_USB1_Defaults(9) = 2  'EOI
            M_USB1_Defaults(10) = 0  'Autoserialpoll
            M_USB1_Defaults(11) = 1  'EOS_Mode
            M_USB1_Defaults(12) = 0  'PP_POLL
            M_USB1_Defaults(13) = 0  'PP_POLL_RESP
            M_USB1_Defaults(14) = 0 'Status Byte - ST_Bus
            M_USB1_Defaults(15) = 0  'PAD_SECONDARY
            M_USB1_Defaults(16) = 0 'CIC
            M_USB1_Defaults(17) = 11  'CMD_Queue
            M_USB1_Defaults(18) = 1  'REN
            M_USB1_Defaults(19) = 1  'Active_Ctlr

            For I = 0 To 19
                AccessFuncs.Ibconfig(1, BD, DefaultFuncs(I), M_USB1_Defaults(I))
                If (AccessFuncs.Ibsta And 32768) Then
                    txtError.Text = "GPIB.INI write failed.  Restart Explorer"
                    txtError.Visible = True
                    Exit Sub
                End If
            Next I
        End If
    End Sub

    ''' <summary>
    ''' Opens frm2Ctlr modally on the selected node; if RefreshFlg is 1 once it closes, a full
    ''' rescan runs and the flag is cleared.
    ''' </summary>
    Private Sub cmdConfig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConfig.Click
        treevalue = treeGPIB.SelectedNode
        frm2Ctlr.ShowDialog()
        If RefreshFlg = 1 Then
            cmdScan_Click(eventSender, eventArgs)
            RefreshFlg = 0
        End If
    End Sub

    ''' <summary>
    ''' Opens frm3GPIBkybd without waiting, after handing over the selected node.
    ''' </summary>
    Private Sub cmdComm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdComm.Click
        treevalue = treeGPIB.SelectedNode
        frm3GPIBkybd.Show()
    End Sub

    ''' <summary>
    ''' Opens frm4Verify without waiting; no node is passed.
    ''' </summary>
    Private Sub cmdVerify_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdVerify.Click
        frm4Verify.Show()
    End Sub

End Class
