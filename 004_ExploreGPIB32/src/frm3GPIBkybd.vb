' Runs an interactive keyboard-style console for one GPIB board: each button handler sends a bus
' command (common commands such as *CLS and *RST, device clear, trigger, serial polls,
' go-to-local) through GPIB32Funcs to the address in addr. After the call it tests bit &H8000 of
' ibsta, shows RetMsg on failure, and most handlers finish by redrawing the bus-line indicators
' through GPIBSignals. The Load handler resets the interface, reads the controller address,
' asserts REN and sets the timeout before enabling any button, then either runs the listener
' search or adopts the device passed in from frm1Explore. Selection flows through shared fields:
' cmdFindLstn_Click and cmdSet_Click set FoundFlg, addr and Device, and the handlers that address
' a device refuse to act while FoundFlg is 0. Timer1 repeats *IDN? or the command-box text on each
' tick while IDNTestFlg or CMDloopFlg is set, and does nothing once a failed send or read sets
' TestHalt.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frm3GPIBkybd
	Inherits System.Windows.Forms.Form

    'Command Loop control
    Private CmdStr As String
    Private SPACE80S As String
    Private OutFlag As Short
    ''' <summary>
    ''' Carriage return plus line feed, set during Load and used to start a second line of text in
    ''' txtResults.
    ''' </summary>
    Public NL As String
    Public Msg_Format As String
    Public Cmd As String
    ''' <summary>
    ''' Set to 1 only at the end of a fully successful Load sequence.
    ''' </summary>
    Public FirstTimeFlg As Short
    Public Setpointoff As Short
    ''' <summary>
    ''' The board's own primary address, read with ibask during Load or changed by cmdSetCtlr_Click;
    ''' cmdFindLstn_Click leaves it out of the search list and cmdSet_Click refuses it as a device
    ''' address.
    ''' </summary>
    Public Ctlraddr As Short
    ''' <summary>
    ''' Selected device in its typed form (a primary address, or primary*100+secondary such as 503);
    ''' used in messages, while the bus calls use addr.
    ''' </summary>
    Public Device As Short
    Public Er As Long
    ''' <summary>
    ''' Copied from BD during Load and passed to the board-level calls ibsre, ibtmo, ibpad, iblines
    ''' and ibask.
    ''' </summary>
    Public bud As Long
    ''' <summary>
    ''' Receives the value returned by ibdev in cmdFindLstn_Click and is passed to ibdev, ibln,
    ''' ibonl and ibconfig; when nonzero it is taken offline with ibonl before another device is
    ''' opened.
    ''' </summary>
    Public ud As Long
    ''' <summary>
    ''' Set to 10 during Load and passed unchanged to each ibdev call.
    ''' </summary>
    Public eos As Long
    ''' <summary>
    ''' Timeout code chosen by the radio buttons (9 to 13, or 0); handlers that drop the timeout to
    ''' 9 for a poll restore the board to this value afterwards.
    ''' </summary>
    Public vtmo As Long
    Public Testnum As Short
    Public IDNTestFlg As Short
    ''' <summary>
    ''' While 1, each Timer1 tick sends the command-box text; set by cmdCmdtst_Click and cleared by
    ''' the stop, IFC and cmdIOloopoff handlers.
    ''' </summary>
    Public CMDloopFlg As Short
    ''' <summary>
    ''' Number of ticks run while either loop is active; shown in txtCount and reset to 0 whenever
    ''' both loop flags are clear.
    ''' </summary>
    Public LpCount As Long
    ''' <summary>
    ''' Set to 1 by a failed send in Timer1_Tick or a failed Receive in cmdRead_Click; while it is 1
    ''' the timer skips its work without clearing the loop flags, and starting either loop sets it
    ''' back to 0.
    ''' </summary>
    Public TestHalt As Short

    ''' <summary>
    ''' Raw address of the first listener found, with a secondary address (plus 96) in the high byte
    ''' when present; copied into addr at the end of cmdFindLstn_Click.
    ''' </summary>
    Public founddev As Long
    ''' <summary>
    ''' The same first listener in typed form, e.g. 503 for primary 5 and secondary 3; written to
    ''' txtAddr.
    ''' </summary>
    Public foundpsdev As Long
    ''' <summary>
    ''' 1 once a device has been found or set; while it is 0 the device handlers only show "No
    ''' devices found".
    ''' </summary>
    Public FoundFlg As Short
    ''' <summary>
    ''' Number of entries in Devlist, taken from ibcnt by cmdFindLstn_Click or set to 1 when Load
    ''' adopts a passed-in device.
    ''' </summary>
    Public FoundNum As Short
    ''' <summary>
    ''' Raw listener addresses terminated by -1; Devlist(0) = -1 marks an empty list for the poll
    ''' handlers.
    ''' </summary>
    Public Devlist(64) As Short
    ''' <summary>
    ''' Serial poll bytes filled by AllSpoll, index-aligned with Devlist.
    ''' </summary>
    Private resplist(64) As Short
    ''' <summary>
    ''' Candidate addresses for FindLstn: 0 to 30 without the controller's address, terminated by -1
    ''' at index 30.
    ''' </summary>
    Private addrlist(32) As Short
    ''' <summary>
    ''' Typed form of each Devlist entry, filled alongside it by cmdFindLstn_Click.
    ''' </summary>
    Public Devpslist(64) As Short
    ''' <summary>
    ''' Typed address; starts from frm1Explore.psaddr, takes foundpsdev after a search, and is
    ''' written into txtAddr at the end of Load.
    ''' </summary>
    Public psaddr As Integer
    Public oclines As Integer
    'Main GPIB Variables
    Private alist(1) As Integer
    Private v As Integer
    Private Const winPictureBox As Integer = 2016002
    Private Const winCommandButton As Integer = 2007557
    Private Outbuf As String
    Private Inbuf As String

    ''' <summary>
    ''' Busy-waits until VB.Timer, which counts seconds, has advanced by delaytime (0.5 waits half a
    ''' second); the empty loop never yields, so the form doesn't repaint or take input meanwhile.
    ''' </summary>
    Private Sub Tdelay(ByRef delaytime As Double)
        'Purpose:  delay in seconds
        Dim t1 As Double
        t1 = VB.Timer()
        Do Until VB.Timer() >= t1 + delaytime
        Loop
    End Sub
    ' ------------------------------------------------------------------------------------
    Public Sub GPIBSignals()
        'Purpose: updates the dialog box with the state of the GPIB data and
        ' control signals
        lblEOI.Enabled = False
        lblEOI.ForeColor = System.Drawing.Color.Gray
        lblATN.Enabled = False
        lblATN.ForeColor = System.Drawing.Color.Gray
        lblSRQ.Enabled = False
        lblSRQ.ForeColor = System.Drawing.Color.Gray
        lblREN.Enabled = False
        lblREN.ForeColor = System.Drawing.Color.Gray
        lblIFC.Enabled = False
        lblIFC.ForeColor = System.Drawing.Color.Gray
        lblNRFD.Enabled = False
        lblNRFD.ForeColor = System.Drawing.Color.Gray
        lblNDAC.Enabled = False
        lblNDAC.ForeColor = System.Drawing.Color.Gray
        lblDAV.Enabled = False
        lblDAV.ForeColor = System.Drawing.Color.Gray
        Dim ilv As Integer
        Dim glv As Short
        ' iblines takes the board value and fills glv; glv is widened into ilv so the masks below
        ' can test both of its bytes.
        ilv = bud
        GPIB32Funcs.iblines(ilv, glv)
        ilv = glv
        ' Each line lights only when both its bit in the upper byte and the matching bit in the
        ' lower byte are set; a result of &H8080 lights EOI, but &H8000 or &H0080 alone does not.
        If (ilv And &H8080) = &H8080 Then
            lblEOI.Enabled = True
            lblEOI.ForeColor = System.Drawing.Color.DarkRed
        End If
        If (ilv And &H4040) = &H4040 Then
            lblATN.Enabled = True
            lblATN.ForeColor = System.Drawing.Color.DarkRed
        End If
        If (ilv And &H2020) = &H2020 Then
            lblSRQ.Enabled = True
            lblSRQ.ForeColor = System.Drawing.Color.DarkRed
        End If
        If (ilv And &H1010) = &H1010 Then
            lblREN.Enabled = True
            lblREN.ForeColor = System.Drawing.Color.DarkRed
        End If
        If (ilv And &H808) = &H808 Then
            lblIFC.Enabled = True
            lblIFC.ForeColor = System.Drawing.Color.DarkRed
        End If
        If (ilv And &H404) = &H404 Then
            lblNRFD.Enabled = True
            lblNRFD.ForeColor = System.Drawing.Color.DarkRed
        End If
        If (ilv And &H202) = &H202 Then
            lblNDAC.Enabled = True
            lblNDAC.ForeColor = System.Drawing.Color.DarkRed
        End If
        If (ilv And &H101) = &H101 Then
            lblDAV.Enabled = True
            lblDAV.ForeColor = System.Drawing.Color.DarkRed
        End If
    End Sub

    Private Sub ckRen_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ckRen.CheckStateChanged


        'Purpose: Selects REN inactive (checkbox is false), or active
        '   (checkbox is true).

        alist(1) = &HFFFFFFFF
        ' v is 1 when the box is checked and 0 otherwise; either way it goes to ibsre on the board
        ' value, and the status is tested once after both branches.
        If ckRen.CheckState = System.Windows.Forms.CheckState.Checked Then
            v = 1
            GPIB32Funcs.ibsre(bud, v)
            txtResults.Text = "REN Asserted"
        Else
            v = 0
            GPIB32Funcs.ibsre(bud, v)
            txtResults.Text = "REN deasserted"
        End If
        ' The form's failure test after library calls is bit &H8000 of ibsta; the message shown is
        ' read from RetMsg right after gpiberr is called.
        If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
            gpiberr("ibsre Error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            txtError.Visible = False
        End If
        ' Redraws the indicators so the new REN state shows at once.
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------

    Private Sub cmdAllPoll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAllPoll.Click
        Dim j As Short
        Dim resp As String
        Dim HOLDstr As String
        HOLDstr = ""
        resp = ""
        combCmd.Text = ""
        ' Two guards: no selected device at all, or a list whose first entry is the -1 terminator,
        ' meaning no entries to poll.
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
        Else
            If Devlist(0) = -1 Then
                txtResults.Text = "Device list empty. Use Findlstn to create a device list"
                txtError.Visible = False
                Beep()
            Else
                txtResults.Text = "All Serial Poll: Polling All devices"
                ' Drops the board timeout to code 9 for the poll; vtmo is restored after the
                ' result is handled, on the error path as well.
                GPIB32Funcs.ibtmo(bud, 9)
                GPIB32Funcs.AllSpoll(BD, Devlist, resplist)
                If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                    gpiberr("AllSpoll error")
                    txtError.Text = RetMsg
                    txtError.Visible = True
                Else
                    resp = ""
                    ' Str puts a leading space before non-negative numbers, so two devices print
                    ' as "Inst 5, 16; Inst 7, 0", with HOLDstr supplying the separator from the
                    ' second entry on.
                    If FoundNum > 1 Then
                        For j = 0 To FoundNum - 1
                            resp = resp & HOLDstr & "Inst" & Str(Devlist(j)) & "," & Str(resplist(j))
                            HOLDstr = "; "
                        Next j
                        txtResults.Text = "All Serial Poll: Responses = " & resp
                    ElseIf FoundNum = 1 Then
                        resp = "Inst" & Str(Devlist(0)) & "," & Str(resplist(0))
                        txtResults.Text = "All Serial Poll: Response = " & resp
                    Else
                        Beep()
                        txtResults.Text = "All Serial Poll: No responses returned"
                    End If
                End If
                GPIB32Funcs.ibtmo(bud, vtmo)
            End If
        End If
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------


    Private Sub cmdCLS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCLS.Click
        Dim wrtstr As String
        Dim cntr As Short
        txtError.Visible = False
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
        Else
            wrtstr = "*CLS"
            txtResults.Text = ""
            combCmd.Text = ""
            ' ckCR and ckLF uncheck each other, so at most one terminator is appended; with the
            ' Load defaults this sends "*CLS" followed by LF.
            If ckCR.CheckState = System.Windows.Forms.CheckState.Checked Then wrtstr = wrtstr & ChrW(13)
            If ckLF.CheckState = System.Windows.Forms.CheckState.Checked Then wrtstr = wrtstr & ChrW(10)
            ' cntr is the last argument to Send and is 2 for every write in this form.
            cntr = 2
            GPIB32Funcs.Send(BD, addr, wrtstr, cntr)
            If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                gpiberr("Send error")
                txtError.Text = RetMsg
                txtError.Visible = True
            Else
                txtError.Visible = False
                txtResults.Text = "*CLS sent to device" & Str(Device)
            End If
        End If
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------


    Private Sub cmdCmdtst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCmdtst.Click
        'Purpose: Selects command string test loop and enables STOP LOOP button.
        If combCmd.Text = "" Then
            Beep()
            txtResults.Text = "No command specified.  Enter a command before starting the Command Loop"
        Else
            CMDloopFlg = 1
            TestHalt = 0
            cmdCmdtst.Enabled = False
            cmdCmdtstoff.Enabled = True
        End If
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------

    Private Sub cmdCMDtstoff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCmdtstoff.Click
        'Purpose: Disables command string test loops.
        CMDloopFlg = 0
        cmdCmdtst.Enabled = True
        cmdCmdtstoff.Enabled = False
        ' CMDloopFlg is 0 at this point, so the counter is hidden and reset whenever the IDN loop
        ' is also off.
        If CMDloopFlg = 0 And IDNTestFlg = 0 Then
            txtCount.Visible = False
            lblCount.Visible = False
            LpCount = 0
            TestHalt = 0
        End If
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------

    Private Sub cmdDevClr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDevClr.Click
        'Purpose: Sends the Device Clear command to the device selected.
        txtError.Visible = False
        ' addr is the bus address last assigned by cmdFindLstn_Click, cmdSet_Click or Load.
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
        Else
            combCmd.Text = ""
            GPIB32Funcs.DevClear(BD, addr)
            If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                gpiberr("DevCLr Error")
                txtError.Text = RetMsg
                txtError.Visible = True
            Else
                txtError.Visible = False
                txtResults.Text = "Selected Device Clear sent to device" & Str(Device)
            End If
        End If
        GPIBSignals()
    End Sub


    ' -----------------------------------------------------------------------------------

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        'Purpose: Closes the data screen.
        frm1Explore.treevalue = frm1Explore.treeGPIB.SelectedNode
        Me.Close()
    End Sub

    ' ------------------------------------------------------------------------------------

    Private Sub cmdFindLstn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFindLstn.Click
        'FINDLSTN returns a list of devices up to the number in the list 
        '   unless more than limit if found.
        Dim tempdev As String
        Dim Madd, Ladd As Short
        Dim i As Short
        Dim limit As Short
        Dim ILSTN As Short
        'set the list limit
        limit = 32
        txtError.Visible = False
        combCmd.Text = ""
        tempdev = ""
        founddev = 0
        txtResults.Text = "FindLstn: Wait while looking for devices"
        txtResults.Refresh()
        ' Builds a 30-entry search list that skips the controller's own address: Ctlraddr = 5
        ' gives 0,1,2,3,4,6,...,30, while Ctlraddr = 0 gives 1 to 30.
        If Ctlraddr = 0 Then
            For i = 0 To 29
                addrlist(i) = i + 1
            Next i
        Else
            For i = 0 To Ctlraddr - 1
                addrlist(i) = i
            Next i
            For i = Ctlraddr To 29
                addrlist(i) = i + 1
            Next i
        End If
        addrlist(30) = -1
        ' FindLstn fills Devlist from the candidates and leaves the number found in ibcnt.
        GPIB32Funcs.FindLstn(BD, addrlist, Devlist, limit)
        txtResults.Text = ""
        If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
            gpiberr("FindLstn error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            tempdev = ""
            For i = 0 To GPIB32Funcs.ibcnt - 1
                ' Entries above &H6000 carry a secondary address in the high byte, offset by 96;
                ' e.g. 25349 (&H6305) gives Madd 99 and Ladd 5, so the typed address is 5*100 +
                ' (99-96) = 503.
                If Devlist(i) > &H6000 Then
                    Madd = CShort(VB.Int(Devlist(i) / 256))
                    Ladd = CShort(Devlist(i) - (Madd * 256))
                    ILSTN = Ladd * 100 + (Madd - 96)
                    tempdev = tempdev & Str(ILSTN) & " "
                    Devpslist(i) = ILSTN
                    ' Only the first device found becomes the selection.
                    If i = 0 Then
                        foundpsdev = ILSTN
                        founddev = Devlist(i)
                        FoundFlg = 1
                    End If
                Else
                    ' Primary-only entries are used as they are; Madd stays 0 here because locals
                    ' start at zero on each click.
                    Ladd = Devlist(i)
                    tempdev = tempdev & Str(Devlist(i)) & " "
                    Devpslist(i) = Devlist(i)
                    If i = 0 Then
                        foundpsdev = Devpslist(i)
                        founddev = Devlist(i)
                        FoundFlg = 1
                    End If
                End If
                FoundNum = GPIB32Funcs.ibcnt
            Next i
            ' The message and selection depend on how many listeners answered; only a single
            ' listener is opened automatically with ibdev, and with several the user must type one
            ' and press SET.
            Select Case GPIB32Funcs.ibcnt
                Case Is > 63
                    Beep()
                    txtError.Text = "Found " & Str(FoundNum) & " devices, " & "check system and retry"
                    txtError.Visible = True
                    txtResults.Text = "FindLstn: Found" & Str(GPIB32Funcs.ibcnt) & " devices at addresses = " & tempdev
                    txtResults.Text = txtResults.Text & NL & "CAUTION - Not all found devices listed - Check system and retry."
                Case Is > 1
                    txtResults.Text = "FindLstn: Found" & Str(GPIB32Funcs.ibcnt) & " devices at addresses = " & tempdev
                    txtResults.Text = txtResults.Text & NL & "Multiple devices found! Enter correct device address and press SET button."
                Case 1
                    txtResults.Text = "FindLstn: Found" & Str(GPIB32Funcs.ibcnt) & " device at address = " & tempdev
                    ' Any earlier value in ud is taken offline first; Ladd and Madd come from the
                    ' one decoded entry.
                    If ud <> 0 Then GPIB32Funcs.ibonl(ud, 0) ' take old id offline, if any
                    ud = GPIB32Funcs.ibdev(BD, Ladd, Madd, vtmo, 1, eos, ud)
                Case 0
                    Beep()
                    txtResults.Text = "FindLstn: No devices found"
                    ' With nothing found, the founddev of 0 is what gets copied into addr below.
                    FoundFlg = 0
                    founddev = 0
                Case Else
                    Beep()
                    txtResults.Text = "FindLstn: Undetermined results - GPIB32Funcs.ibcnt = " & Str(GPIB32Funcs.ibcnt)
                    FoundFlg = 0
                    founddev = 0
            End Select
            ' Writes the -1 terminator after the last entry, at index FoundNum as set from ibcnt
            ' in the loop, so the poll handlers know where the list ends; 3131 goes in the same
            ' slot of Devpslist.
            Devlist(FoundNum) = -1
            Devpslist(FoundNum) = 3131
        End If
        ' Also runs after the error branch, so the selection then comes from whatever foundpsdev
        ' holds and from founddev, which was zeroed at the start of this click.
        txtAddr.Text = LTrim(Str(foundpsdev))
        Device = Val(txtAddr.Text)
        addr = founddev
        psaddr = foundpsdev
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------

    Private Sub cmdFindRQS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFindRQS.Click
        Dim response, RQresult As Short
        txtError.Visible = False
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
        Else
            If Devlist(0) = -1 Then
                txtResults.Text = "Device list empty. Use Findlstn to create a device list"
                txtError.Visible = False
                Beep()
            Else
                ' TestSRQ reports whether SRQ is asserted; when it isn't, no device is polled.
                GPIB32Funcs.TestSRQ(BD, RQresult)
                If RQresult = 0 Then
                    Beep()
                    txtResults.Text = "FindRQS: SRQ not asserted - no devices polled"
                Else
                    GPIB32Funcs.ibtmo(bud, 9)
                    If FoundNum = 0 Then
                        txtResults.Text = "FindRQS:No found devices to be polled"
                    Else
                        txtResults.Text = "FindRQS:Wait while polling devices"
                        txtResults.Refresh()
                        ' FindRQS polls the listed devices; on success ibcnt is the index in
                        ' Devlist of the requesting device, which picks the address shown.
                        GPIB32Funcs.FindRQS(BD, Devlist, response)
                        If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                            gpiberr("FindRQS Error")
                            txtError.Text = RetMsg
                            txtError.Visible = True
                            txtResults.Text = ""
                        Else
                            txtResults.Text = "FindRQS: Device found at address " & Str(Devlist(GPIB32Funcs.ibcnt)) & " with SPoll response = " & Str(response)
                        End If
                    End If
                    ' Restores the chosen timeout only on the branch that shortened it.
                    GPIB32Funcs.ibtmo(bud, vtmo)
                End If
            End If
        End If
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        Dim Temp As String
        Dim AppPath As String
        'Purpose: Opens the help menu

        AppPath = VB.CurDir()
        ' The help file is looked up in the process's current directory, which need not be the
        ' program's folder.
        Temp = "file://" & AppPath & "\GPIBkybd.chm"
        Help.ShowHelp(Me, Temp)
    End Sub

    ' -----------------------------------------------------------------------------------

    Private Sub cmdIDNtst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIDNtst.Click
        ' Shows *idn? in the command box; the timer sends its own "*IDN?" string rather than this
        ' text.
        combCmd.Text = "*idn?"
        IDNTestFlg = 1
        TestHalt = 0
        cmdIDNtst.Enabled = False
        cmdIDNtstoff.Enabled = True
    End Sub

    ' ----------------------------------------------------------------------------------

    Private Sub cmdIDNtstoff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIDNtstoff.Click
        IDNTestFlg = 0
        cmdIDNtst.Enabled = True
        cmdIDNtstoff.Enabled = False
        If CMDloopFlg = 0 And IDNTestFlg = 0 Then
            txtCount.Visible = False
            lblCount.Visible = False
            LpCount = 0
            TestHalt = 0
        End If
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------

    Private Sub cmdIFC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIFC.Click
        'Purpose: Asserts the IFC line for at least 100 usec, resetting all GPIB instruments
        txtError.Visible = False
        combCmd.Text = ""
        Dim olvs As Short
        GPIB32Funcs.SendIFC(BD)
        If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
            gpiberr("SendIFC Error")
            txtError.Text = RetMsg
            txtError.Visible = True
        Else
            txtError.Visible = False
            txtResults.Text = "Interface Clear sent"
            ' REN is re-applied from ckRen after IFC; the Unchecked and Checked states convert to
            ' 0 and 1 for ibsre.
            olvs = ckRen.CheckState
            GPIB32Funcs.ibsre(bud, olvs)
        End If
        ' Both test loops are stopped and their buttons reset whether or not IFC succeeded;
        ' TestHalt and LpCount are left as they are.
        IDNTestFlg = 0
        cmdIDNtst.Enabled = True
        cmdIDNtstoff.Enabled = False
        CMDloopFlg = 0
        cmdCmdtst.Enabled = True
        cmdCmdtstoff.Enabled = False
        txtCount.Visible = False
        lblCount.Visible = False
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------------------------------

    Private Sub cmdIOloop_Click()
        CMDloopFlg = 1
    End Sub

    Private Sub cmdIOloopoff_Click()
        ' Same counter reset as the other stop handlers, but the loop buttons and TestHalt are
        ' left untouched.
        CMDloopFlg = 0
        If CMDloopFlg = 0 And IDNTestFlg = 0 Then
            txtCount.Visible = False
            lblCount.Visible = False
            LpCount = 0
        End If
        GPIBSignals()
    End Sub

    ' --------------------------------------------------------------------------------------------------------

    Private Sub cmdRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRead.Click
        Dim n0, n1 As Short
        Dim rd_str As String
        Dim nullflag As Boolean
        Dim selterm As Short
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
        Else
            'Purpose: Issues Read statement, tests state of checkboxes, then
            ' processes the read string for display
            txtError.Visible = False
            nullflag = False

            'Determine terminator for read
            selterm = 256
            If ckCRTerm.CheckState = System.Windows.Forms.CheckState.Checked Then
                selterm = &HD
            ElseIf ckLFTerm.CheckState = System.Windows.Forms.CheckState.Checked Then
                selterm = &HA
            End If

            ' Pre-sized to 256 spaces for Receive; trailing blanks are removed by RTrim before
            ' display.
            rd_str = Space(256)
            GPIB32Funcs.Receive(BD, addr, rd_str, selterm)
            If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                gpiberr("Receive Error")
                txtError.Text = RetMsg
                txtError.Visible = True
                ' Sets TestHalt so a running test loop stops issuing commands after a read
                ' failure.
                TestHalt = 1
            Else
                ' Replaces each NUL with "*" one at a time until none remain, e.g. "A" & NUL & "B"
                ' becomes "A*B"; nullflag adds a note to the output.
                If InStr(rd_str, ChrW(0)) <> 0 Then
                    Do While InStr(rd_str, ChrW(0)) <> 0
                        n0 = Len(rd_str)
                        n1 = InStr(rd_str, ChrW(0))
                        rd_str = VB.Left(rd_str, n1 - 1) + "*" + VB.Right(rd_str, n0 - n1)
                        nullflag = True
                    Loop
                End If
                ' When unchecked, the reply is cut at the first CR, or at the first LF if there is
                ' no CR, so "V1.2" & CR & LF shows as "V1.2".
                If ckDispAll.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                    'Checkbox set to only display printable characters - truncates string if return or linefeed present
                    'position of ChrW(13), gets chars to left of CR to build the display string
                    n0 = (InStr(rd_str, ChrW(13)))
                    If n0 Then
                        rd_str = VB.Left(rd_str, n0 - 1)
                    Else
                        n0 = (InStr(rd_str, ChrW(10)))
                        If n0 Then
                            rd_str = VB.Left(rd_str, n0 - 1)
                        End If
                    End If
                Else
                    'Checkbox is set to display all characters - replaces return or linefeed with marker and continues
                    'processing
                    'reading string length and position of ChrW(13), replaces it with a <cr> marker
                    Do While (InStr(rd_str, ChrW(13))) <> 0
                        n1 = Len(rd_str)
                        n0 = (InStr(rd_str, ChrW(13)))
                        If n0 = 1 Then
                            rd_str = "<cr>" + VB.Right(rd_str, n1 - n0)
                        Else
                            rd_str = VB.Left(rd_str, n0 - 1) + "<cr>" + VB.Right(rd_str, n1 - n0)
                        End If
                    Loop
                    'reading string length and position of ChrW(10), replaces it with a <lf> marker
                    Do While (InStr(rd_str, ChrW(10))) <> 0
                        n1 = Len(rd_str)
                        n0 = (InStr(rd_str, ChrW(10)))
                        If n0 = 1 Then
                            rd_str = "<lf>" + VB.Right(rd_str, n1 - n0)
                        Else
                            rd_str = VB.Left(rd_str, n0 - 1) + "<lf>" + VB.Right(rd_str, n1 - n0)
                        End If
                    Loop
                End If
                txtError.Visible = False
                txtResults.Text = RTrim(rd_str)
                ' ibcntl still reflects the Receive call, since no other library call runs in
                ' between.
                If ckByteCnt.CheckState = System.Windows.Forms.CheckState.Checked Then
                    txtResults.Text = txtResults.Text & NL & "Byte count= " & Str(GPIB32Funcs.ibcntl)
                End If
                If nullflag Then
                    txtResults.Text = txtResults.Text & NL & "Null found and converted to '*'"
                End If
            End If
        End If
        GPIBSignals()
    End Sub
    ' ---------------------------------------------------------------------------------

    Private Sub cmdRST_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRST.Click
        Dim wrtstr As String
        Dim cntr As Short
        txtError.Visible = False
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
        Else
            ' Same write path as cmdCLS_Click, sending *RST with the chosen terminator.
            wrtstr = "*RST"
            txtResults.Text = ""
            combCmd.Text = ""
            If ckCR.CheckState = System.Windows.Forms.CheckState.Checked Then wrtstr = wrtstr & ChrW(13)
            If ckLF.CheckState = System.Windows.Forms.CheckState.Checked Then wrtstr = wrtstr & ChrW(10)
            cntr = 2
            GPIB32Funcs.Send(BD, addr, wrtstr, cntr)
            If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                gpiberr("Send error")
                txtError.Text = RetMsg
                txtError.Visible = True
            Else
                txtError.Visible = False
                txtResults.Text = "*RST sent to device" & Str(Device)
            End If
        End If
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------

    Private Sub cmdSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSend.Click
        Dim wrtstr As String
        Dim cntr As Short
        wrtstr = Space(256)
        'Purpose: Sends string to instrument.
        txtError.Visible = False
        wrtstr = combCmd.Text
        txtResults.Text = ""
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
        Else
            ' Terminators are appended before Send, so the echoed text and the "?" test below
            ' include them.
            If ckCR.CheckState = System.Windows.Forms.CheckState.Checked Then wrtstr = wrtstr & ChrW(13)
            If ckLF.CheckState = System.Windows.Forms.CheckState.Checked Then wrtstr = wrtstr & ChrW(10)
            cntr = 2
            GPIB32Funcs.Send(BD, addr, wrtstr, cntr)
            If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                gpiberr("Send error")
                txtError.Text = RetMsg
                txtError.Visible = True
            Else
                txtError.Visible = False
                ' A command containing "?" is treated as a query and answered at once by running
                ' the Read handler, whose output replaces the echo.
                If ckAutoQuery.CheckState = System.Windows.Forms.CheckState.Checked And InStr(wrtstr, "?") <> 0 Then
                    cmdRead_Click(cmdRead, New System.EventArgs())
                Else
                    txtResults.Text = "Send String => " & wrtstr
                End If
            End If
        End If
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------

    Private Sub cmdSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSet.Click
        Dim PriAddr, SecAddr, Tlen As Short
        txtError.Visible = False
        Dim drdy As Short
        Dim InTemp As Integer
        ' Val reads the leading number, so "5" and "05" both give 5 and take the primary-only
        ' branch.
        InTemp = Val(txtAddr.Text)
        If InTemp = Ctlraddr Then
            Beep()
            txtResults.Text = "New Device address same as Controller's address,  please reenter"
            GoTo lbl1
        End If
        ' Cleared before validation, so a rejected length or range leaves device commands blocked
        ' until a valid SET or FindLstn; the controller-address check above jumps past this and
        ' keeps the old selection.
        FoundFlg = 0
        ' Secondary addresses run from 00 to 30, so 1250 is out of range.
        If InTemp >= 100 And InTemp <= 3030 And InTemp Mod 100 <= 30 Then  ' if secondary address
            If ud <> 0 Then GPIB32Funcs.ibonl(ud, 0) ' take old id offline, if any
            'get primary address
            Tlen = Len(txtAddr.Text)
            ' The primary comes from the first one or two characters according to text length;
            ' "503" gives PriAddr 5 and SecAddr 3+96 = 99, so addr = 99*256+5 = 25349, the
            ' encoding cmdFindLstn_Click decodes; "0503" has length 4 and yields the same values.
            If Tlen = 3 Then
                PriAddr = Val(Microsoft.VisualBasic.Left(txtAddr.Text, 1))
                SecAddr = Val(VB.Mid(txtAddr.Text, 2, 2)) + 96
                addr = (SecAddr * 256) + PriAddr
            Else
                If Tlen = 4 Then
                    PriAddr = Val(Microsoft.VisualBasic.Left(txtAddr.Text, 2))
                    SecAddr = Val(VB.Mid(txtAddr.Text, 3, 2)) + 96
                    addr = (SecAddr * 256) + PriAddr
                Else
                    txtError.Text = "Length of address is out of range, reenter"
                    txtError.Visible = True
                    GoTo lbl1
                End If
            End If

        ElseIf InTemp >= 0 And InTemp <= 30 Then
            If ud <> 0 Then GPIB32Funcs.ibonl(ud, 0) ' take old id offline, if any
            PriAddr = Val(txtAddr.Text)
            SecAddr = 0
            addr = PriAddr
        Else
            Beep()
            txtResults.Text = "Device Address outside of 0 to 30 or 100 to 3030 range, please reenter"
            GoTo lbl1
        End If
        Device = Val(txtAddr.Text)
        ' ibdev is called with the chosen addresses, then ibln checks for a listener there; a drdy
        ' of 0 means nothing answered, and FoundFlg stays 0.
        GPIB32Funcs.ibdev(BD, PriAddr, SecAddr, vtmo, 1, eos, ud)
        GPIB32Funcs.ibln(ud, PriAddr, SecAddr, drdy)
        If drdy = 0 Then
            txtResults.Text = "Device not present at address " & Str(Device) & ".  Check device address and retry"
            Beep()
        Else
            dev = PriAddr ' connect GPIB0 to Primary Address
            txtResults.Text = "Device Address =>" & Str(Device)
            FoundFlg = 1
        End If
' All rejections jump here, so the command box is cleared and the indicators redrawn in every
' case.
lbl1:
        combCmd.Text = ""
        GPIBSignals()
    End Sub

    ' -----------------------------------------------------------------------------------

    Private Sub cmdSetCtlr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetCtlr.Click
        Dim tctlrAddr As Integer
        tctlrAddr = Val(txtCtlrAddr.Text)
        combCmd.Text = ""
        txtError.Visible = False
        txtResults.Text = ""
        ' Ctlraddr changes as soon as the value is in range, before ibpad reports, and that value
        ' is what FindLstn skips and SET rejects.
        If tctlrAddr >= 0 And tctlrAddr <= 30 Then
            Ctlraddr = Val(txtCtlrAddr.Text)
            GPIB32Funcs.ibpad(bud, Ctlraddr)
            If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                gpiberr("ibpad error")
                txtError.Text = RetMsg
                txtError.Visible = True
            Else
                txtResults.Text = "Controller Address => " & txtCtlrAddr.Text
                GPIB32Funcs.SendIFC(BD)
            End If
        Else
            Beep()
            txtResults.Text = "Improper value for the Controller Address, please reenter"
        End If
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------

    Private Sub cmdSPoll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSPoll.Click
        Dim resp As Short
        txtError.Visible = False
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
        Else
            combCmd.Text = ""
            ' ReadStatusByte fills resp with the serial poll byte of the selected device.
            GPIB32Funcs.ReadStatusByte(BD, addr, resp)
            If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                gpiberr("SPoll Error")
                txtError.Text = RetMsg
                txtError.Visible = True
            Else
                txtError.Visible = False
                txtResults.Text = "Serial poll response for device" & Str(Device) & " = " & Str(resp)
            End If
        End If
        GPIBSignals()
    End Sub
   ' ----------------------------------------------------------------------------------------------------

    Private Sub cmdTrig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTrig.Click
        txtError.Visible = False
        combCmd.Text = ""
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
        Else
            GPIB32Funcs.Trigger(BD, addr)
            If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                gpiberr("Trigger Error")
                txtError.Text = RetMsg
                txtError.Visible = True
            Else
                txtError.Visible = False
                txtResults.Text = "GET sent to device" & Str(Device)
            End If
        End If
        GPIBSignals()
    End Sub

    '' ------------------------------------------------------------------------------------

    Private Sub frm3GPIBkybd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Every bus button starts disabled and is enabled only at the end of the start-up chain
        ' SendIFC, ibask, ibsre, ibtmo; a failure at any step jumps to lbl1, leaving just Exit and
        ' Help usable.
        cmdSetCtlr.Enabled = False
        cmdSet.Enabled = False
        cmdSend.Enabled = False
        cmdRead.Enabled = False
        cmdIDNtst.Enabled = False
        cmdIDNtstoff.Enabled = False
        cmdCmdtst.Enabled = False
        cmdCmdtstoff.Enabled = False
        cmdIFC.Enabled = False
        cmdDevClr.Enabled = False
        cmdTrig.Enabled = False
        cmdDevClr.Enabled = False
        cmdSPoll.Enabled = False
        cmdFindLstn.Enabled = False
        cmdFindRQS.Enabled = False
        cmdAllPoll.Enabled = False
        cmdRST.Enabled = False
        cmdCLS.Enabled = False
        frmTimeout.Enabled = False

        SPACE80S = Space(100)
        NL = ChrW(13) & ChrW(10)
        txtRev.Text = "Revised N15(32) " & frm1Explore.Revdate
        txtError.Text = ""
        txtResults.Text = ""
        combCmd.Text = ""
        OutFlag = 0
        FoundFlg = 0
        ' The device list is empty until a search or the passed-in device fills it.
        Devlist(0) = -1
        bddev = BD
        psaddr = frm1Explore.psaddr
        Device = frm1Explore.psaddr
        txtAddr.Text = frm1Explore.psaddr
        frmCtlrAddr.Text = "GPIB" & Str(BD) & " Address"
        eos = 10
        txtCtlrAddr.Text = "0"
        Testnum = 100
        IDNTestFlg = 0
        CMDloopFlg = 0
        txtCount.Visible = False
        LpCount = 0
        cmdExit.Enabled = True
        ' Setting these check states raises their change handlers when the value actually changes,
        ' so the CR/LF exclusion and ckRen_CheckStateChanged run here, the latter before bud is
        ' assigned below.
        ckCR.CheckState = System.Windows.Forms.CheckState.Unchecked
        ckLF.CheckState = System.Windows.Forms.CheckState.Checked
        ckRen.CheckState = System.Windows.Forms.CheckState.Checked
        ckAutoQuery.CheckState = System.Windows.Forms.CheckState.Checked
        ckByteCnt.CheckState = System.Windows.Forms.CheckState.Unchecked
        ckLFTerm.CheckState = System.Windows.Forms.CheckState.Checked
        ckCRTerm.CheckState = System.Windows.Forms.CheckState.Unchecked
        txtResults.Enabled = True
        txtError.Enabled = False
        lblEOI.Enabled = False
        lblATN.Enabled = False
        lblSRQ.Enabled = False
        lblREN.Enabled = False
        lblIFC.Enabled = False
        lblNRFD.Enabled = False
        lblNDAC.Enabled = False
        lblDAV.Enabled = False
        IDNTestFlg = 0
        CMDloopFlg = 0
        combCmd.Items.Insert(0, "*esr?")
        combCmd.Items.Insert(1, "*idn?")
        combCmd.Items.Insert(2, "*stb?")

        GPIB32Funcs.SendIFC(BD)
        If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
            gpiberr("SendIFC error")
            txtError.Text = Trim(RetMsg)
            txtError.Visible = True
            GoTo lbl1
        End If
        'Need to identify if "Controller Address is PC's address or 0 for GPIB5 or not present for GPIB6"
        bud = BD
        ' ibask fills Ctlraddr, which then becomes the value shown in txtCtlrAddr.
        GPIB32Funcs.ibask(bud, &H1, Ctlraddr)
        If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
            gpiberr("ibask error")
            txtError.Text = Trim(RetMsg)
            txtError.Visible = True
            GoTo lbl1
        Else
            txtCtlrAddr.Text = Str(Ctlraddr)
            txtError.Visible = False
            'Purpose: Enables and disables REN line.
            v = &H1
            GPIB32Funcs.ibsre(bud, v)
            If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                gpiberr("ibsre Error")
                txtError.Text = RetMsg
                txtError.Visible = True
                GoTo lbl1
            Else
                ckRen.CheckState = System.Windows.Forms.CheckState.Checked
                txtError.Visible = False
                frmTimeout.Enabled = True
                ' Setting RadioButton4 raises RadioButton1_CheckedChanged if it wasn't already
                ' checked; that replaces vtmo with 12 and calls ibtmo itself before the call
                ' below. FoundFlg is still 0 here, so its ibconfig step is skipped.
                vtmo = 11
                RadioButton4.Checked = True ' RadioButton4 is 3seconds is what Gpibconfigst writes to the bcfd.txt file
                GPIB32Funcs.ibtmo(bud, vtmo)
                If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                    gpiberr("ibtmo Error")
                    txtError.Text = RetMsg
                    txtError.Visible = True
                    GoTo lbl1
                Else
                    ' Val(dev) = -1 asks for a listener search; any other value is adopted as the
                    ' only entry of Devlist, and FoundFlg is set without a presence check.
                    If Val(dev) = -1 Then
                        cmdFindLstn_Click(cmdFindLstn, New System.EventArgs())
                        If FoundFlg = 1 Then
                            dev = founddev
                            addr = founddev
                        End If
                    Else
                        txtResults.Text = ""
                        FoundFlg = 1
                        FoundNum = 1
                        founddev = dev
                        Devlist(0) = Val(dev)
                        Devlist(1) = -1
                    End If
                    ' psaddr holds the search result after cmdFindLstn_Click, or the value from
                    ' frm1Explore otherwise.
                    txtAddr.Text = LTrim(Str(psaddr))
                    cmdSetCtlr.Enabled = True
                    cmdSet.Enabled = True
                    cmdSend.Enabled = True
                    cmdRead.Enabled = True
                    cmdIDNtst.Enabled = True
                    cmdCmdtst.Enabled = True
                    cmdIFC.Enabled = True
                    cmdDevClr.Enabled = True
                    cmdTrig.Enabled = True
                    cmdDevClr.Enabled = True
                    cmdSPoll.Enabled = True
                    cmdFindLstn.Enabled = True
                    cmdFindRQS.Enabled = True
                    cmdAllPoll.Enabled = True
                    cmdRST.Enabled = True
                    cmdCLS.Enabled = True
                    FirstTimeFlg = 1
                End If
            End If
        End If
' Help wiring and the indicator redraw happen on every path, including a failed start-up.
lbl1:
        HelpProvider1.SetHelpString(cmdHelp, "Press here for help")
        HelpProvider1.SetShowHelp(cmdHelp, True)
        Me.HelpButton = True
        GPIBSignals()
    End Sub

    ' ------------------------------------------------------------------------------------------------------------

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim n1 As Short
        Dim p1 As String
        Dim temp As String
        ' With both loops off the counter is hidden and reset; while TestHalt is 1 the tick does
        ' nothing, leaving the count and flags as they were.
        If CMDloopFlg = 0 And IDNTestFlg = 0 Then
            txtCount.Visible = False
            LpCount = 0
        ElseIf TestHalt <> 1 Then
            ' The IDN loop sends "*IDN?" with the current terminator and reads the reply, whatever
            ' the command box holds.
            If IDNTestFlg = 1 Then
                p1 = "*IDN?"
                If ckCR.CheckState = System.Windows.Forms.CheckState.Checked Then p1 = p1 & ChrW(13)
                If ckLF.CheckState = System.Windows.Forms.CheckState.Checked Then p1 = p1 & ChrW(10)
                n1 = 2
                GPIB32Funcs.Send(BD, addr, p1, n1)
                If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                    temp = "Send error"
                    gpiberr(temp)
                    txtError.Text = RetMsg
                    txtError.Visible = True
                    TestHalt = 1
                Else
                    txtError.Visible = False
                    cmdRead_Click(cmdRead, New System.EventArgs())
                End If
            End If
            ' Both loops can run at once, so one tick may send "*IDN?" and then the command text,
            ' each followed by its own read.
            If CMDloopFlg = 1 Then
                ' An empty box reports an error on each tick but does not set TestHalt.
                If combCmd.Text = "" Then
                    Beep()
                    txtError.Text = "Command box empty"
                    txtError.Visible = True
                Else
                    txtError.Visible = False
                    p1 = combCmd.Text
                    If ckCR.CheckState = System.Windows.Forms.CheckState.Checked Then p1 = p1 & ChrW(13)
                    If ckLF.CheckState = System.Windows.Forms.CheckState.Checked Then p1 = p1 & ChrW(10)
                    n1 = 2
                    GPIB32Funcs.Send(BD, addr, p1, n1)
                    If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                        temp = "Send error"
                        gpiberr(temp)
                        txtError.Text = RetMsg
                        txtError.Visible = True
                        TestHalt = 1
                    Else
                        txtError.Visible = False
                        If ckAutoQuery.CheckState = System.Windows.Forms.CheckState.Checked And InStr(p1, "?") <> 0 Then
                            cmdRead_Click(cmdRead, New System.EventArgs())
                        Else
                            txtResults.Text = "Sent string => " & p1
                        End If
                    End If
                End If
            End If
            txtCount.Visible = True
            lblCount.Visible = True
            ' Counts every tick in which a loop was active, including ticks where a send failed.
            LpCount = LpCount + 1
            txtCount.Text = CStr(LpCount)
            GPIBSignals()
        End If
    End Sub

    ' ------------------------------------------------------------------------------------

    Private Sub txtAddr_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddr.TextChanged
        ' Any edit re-enables SET, including the text written by Load and cmdFindLstn_Click.
        cmdSet.Enabled = True
    End Sub
    ' -------------------------------------------------------------------------------------

    Private Sub combCmd_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles combCmd.KeyPress
        ' Enter in the command box sends it as if Send were clicked; the key is passed back
        ' unchanged, and Handled is set only for a null character.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then cmdSend_Click(cmdSend, New System.EventArgs())
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


    Private Sub ckLF_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckLF.CheckedChanged
        ' The CR and LF send terminators uncheck each other, so at most one is appended; both may
        ' be off, and then no terminator is sent.
        If ckLF.CheckState = CheckState.Checked Then
            ckCR.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub ckCR_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckCR.CheckedChanged
        If ckCR.CheckState = CheckState.Checked Then
            ckLF.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub ckCRTerm_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckCRTerm.CheckedChanged
        ' The read terminators exclude each other in the same way; with neither checked,
        ' cmdRead_Click keeps its default of 256.
        If ckCRTerm.CheckState = CheckState.Checked Then
            ckLFTerm.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub ckLFTerm_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckLFTerm.CheckedChanged
        If ckLFTerm.CheckState = CheckState.Checked Then
            ckCRTerm.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        ' Redraws the bus-line indicators on each tick, apart from any button activity.
        GPIBSignals()
    End Sub

    Private Sub cmdGTL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGTL.Click
        ' A local list that shadows the field: the current addr followed by the -1 terminator, so
        ' EnableLocal addresses only the selected device.
        Dim addrlist(3) As Short
        txtError.Visible = False
        combCmd.Text = ""
        If FoundFlg = 0 Then
            txtResults.Text = "No devices found. Use Findlstn or enter and set a device address"
            txtError.Visible = False
            Beep()
        Else
            addrlist(0) = addr
            addrlist(1) = -1
            GPIB32Funcs.EnableLocal(BD, addrlist)
            If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
                gpiberr("GTL Error")
                txtError.Text = RetMsg
                txtError.Visible = True
            Else
                txtError.Visible = False
                txtResults.Text = "GTL sent to device" & Str(Device)
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler for all six timeout buttons. It runs for the button losing its check as well as
    ''' the one gaining it, and each run maps whichever is checked to a code (9 to 13, or 0 for the
    ''' sixth) and applies it to the board.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, RadioButton5.CheckedChanged, RadioButton6.CheckedChanged
        If RadioButton1.Checked = True Then
            vtmo = 9
        ElseIf RadioButton2.Checked = True Then
            vtmo = 10
        ElseIf RadioButton3.Checked = True Then
            vtmo = 11
        ElseIf RadioButton4.Checked = True Then
            vtmo = 12
        ElseIf RadioButton5.Checked = True Then
            vtmo = 13
        ElseIf RadioButton6.Checked = True Then
            vtmo = 0
        End If
        txtError.Visible = False
        GPIB32Funcs.ibtmo(bud, vtmo)
        If (GPIB32Funcs.ibsta And &H8000) <> 0 Then
            gpiberr("ibtmo Error")
            txtError.Text = RetMsg
            txtError.Visible = True
        ElseIf FoundFlg = 1 Then
            GPIB32Funcs.ibconfig(ud, 3, vtmo)
        End If
        GPIBSignals()
    End Sub
End Class
