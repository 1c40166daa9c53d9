''' <summary>
''' Drives GPIB board 0 from a form. Each button handler greys every status label, makes one
''' NI-488.2 call, writes a success or error line to txtResults based on the top bit of ibsta, and
''' then lights the labels for the status and error bits now set. The field addr carries the device
''' address between handlers: btnSet or the listener search fills it, and the send, clear, poll,
''' trigger and read calls all target it. Resets must run before the call and ErrorChecking after
''' it, or labels lit by an earlier call stay black. btnSend can chain into btnRead when a query is
''' sent with automatic reading on.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Device address shared by every device-directed handler; it is 0 until btnSet parses a value
    ''' or btnFindlstn takes the first listener found.
    ''' </summary>
    Dim addr As Short
    Private Sub btnSendIFC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendIFC.Click

        ' Greying all labels before the call means ErrorChecking afterwards only blackens bits
        ' produced by this call.
        Resets()
        SendIFC(0)
        ' Only the &H8000 bit of the global ibsta chooses between the two messages; every other
        ' bit is shown by ErrorChecking.
        If ibsta And &H8000 Then
            txtResults.Text = "SendIFC Error"
        Else
            txtResults.Text = "Interface Clear sent"
        End If

        ErrorChecking()
    End Sub

    ''' <summary>
    ''' Turns the per-thread status into label colours: for each status bit set, and for the one
    ''' error code matching iberr, the pair of labels named after it (plain and "1" suffix) turns
    ''' black, while the rest keep the grey Resets gave them.
    ''' </summary>
    Sub ErrorChecking()
        ' The Thread* functions return the status of the last GPIB call made on this thread;
        ' txtIbsta and txtIberr show the raw numbers.
        Dim Ibstatus As Integer = ThreadIbsta()
        Dim Iberror As Integer = ThreadIberr()
        Dim Bytecnt As Integer = ThreadIbcnt()
        Dim Bytecntl as long= ThreadIbcntl()
        txtIbsta.Text = ThreadIbsta()
        txtIberr.Text = ThreadIberr()
        ' The error code is examined only while the &H8000 bit is set; e.g. Ibstatus = &H8100 with
        ' Iberror equal to EARG blackens ERR, EARG and CMPL.
        If (Ibstatus And &H8000) Then
            ibstaERR.ForeColor = Color.Black
            ibstaERR1.ForeColor = Color.Black
            If (Iberror = EDVR) Then
                iberrEDVR.ForeColor = Color.Black
                iberrEDVR1.ForeColor = Color.Black
            End If
            If (Iberror = ECIC) Then
                iberrECIC.ForeColor = Color.Black
                iberrECIC1.ForeColor = Color.Black
            End If
            If (Iberror = ENOL) Then
                iberrENOL.ForeColor = Color.Black
                iberrENOL1.ForeColor = Color.Black
            End If
            If (Iberror = EADR) Then
                iberrEADR.ForeColor = Color.Black
                iberrEADR1.ForeColor = Color.Black
            End If
            If (Iberror = EARG) Then
                iberrEARG.ForeColor = Color.Black
                iberrEARG1.ForeColor = Color.Black
            End If
            If (Iberror = ESAC) Then
                iberrESAC.ForeColor = Color.Black
                iberrESAC1.ForeColor = Color.Black
            End If
            If (Iberror = EABO) Then
                iberrEABO.ForeColor = Color.Black
                iberrEABO1.ForeColor = Color.Black
            End If
            If (Iberror = ENEB) Then
                iberrENEB.ForeColor = Color.Black
                iberrENEB1.ForeColor = Color.Black
            End If
            If (Iberror = EOIP) Then
                iberrEOIP.ForeColor = Color.Black
                iberrEOIP1.ForeColor = Color.Black
            End If
            If (Iberror = ECAP) Then
                iberrECAP.ForeColor = Color.Black
                iberrECAP1.ForeColor = Color.Black
            End If
            If (Iberror = EFSO) Then
                iberrEFSO.ForeColor = Color.Black
                iberrEFSO1.ForeColor = Color.Black
            End If
            If (Iberror = EBUS) Then
                iberrEBUS.ForeColor = Color.Black
                iberrEBUS1.ForeColor = Color.Black
            End If
            If (Iberror = ESTB) Then
                iberrESTB.ForeColor = Color.Black
                iberrESTB1.ForeColor = Color.Black
            End If
            If (Iberror = ESRQ) Then
                iberrESRQ.ForeColor = Color.Black
                iberrESRQ1.ForeColor = Color.Black
            End If
            If (Iberror = ETAB) Then
                iberrETAB.ForeColor = Color.Black
                iberrETAB1.ForeColor = Color.Black
            End If

        End If

        ' These tests are independent, so several pairs can light at once; &H2100, for instance,
        ' blackens END and CMPL and nothing else.
        If (Ibstatus And &H4000) Then
            ibstaTIMO.ForeColor = Color.Black
            ibstaTIMO1.ForeColor = Color.Black
        End If

        If (Ibstatus And &H2000) Then
            ibstaEND.ForeColor = Color.Black
            ibstaEND1.ForeColor = Color.Black
        End If
        If (Ibstatus And &H1000) Then
            ibstaSRQI.ForeColor = Color.Black
            ibstaSRQI1.ForeColor = Color.Black
        End If

        If (Ibstatus And &H800) Then
            ibstaRQS.ForeColor = Color.Black
            ibstaRQS1.ForeColor = Color.Black
        End If
        If (Ibstatus And &H100) Then
            ibstaCMPL.ForeColor = Color.Black
            ibstaCMPL1.ForeColor = Color.Black
        End If
        If (Ibstatus And &H80) Then
            ibstaLOK.ForeColor = Color.Black
            ibstaLOK1.ForeColor = Color.Black
        End If
        If (Ibstatus And &H40) Then
            ibstaRREM.ForeColor = Color.Black
            ibstaRREM1.ForeColor = Color.Black
        End If
        If (Ibstatus And &H20) Then
            ibstaCIC.ForeColor = Color.Black
            ibstaCIC1.ForeColor = Color.Black
        End If
        If (Ibstatus And &H10) Then
            ibstaATN.ForeColor = Color.Black
            ibstaATN1.ForeColor = Color.Black
        End If
        If (Ibstatus And &H8) Then
            ibstaTACS.ForeColor = Color.Black
            ibstaTACS1.ForeColor = Color.Black
        End If
        If (Ibstatus And &H4) Then
            ibstaLACS.ForeColor = Color.Black
            ibstaLACS1.ForeColor = Color.Black
        End If
        If (Ibstatus And &H2) Then
            ibstaDTAS.ForeColor = Color.Black
            ibstaDTAS1.ForeColor = Color.Black
        End If
        If (Ibstatus And &H1) Then
            ibstaDCAS.ForeColor = Color.Black
            ibstaDCAS1.ForeColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Sets every status and error label pair back to grey so the next ErrorChecking starts from a
    ''' blank display.
    ''' </summary>
    Sub Resets()
        ibstaERR.ForeColor = Color.Gray
        ibstaERR1.ForeColor = Color.Gray
        iberrEDVR.ForeColor = Color.Gray
        iberrEDVR1.ForeColor = Color.Gray
        iberrECIC.ForeColor = Color.Gray
        iberrECIC1.ForeColor = Color.Gray
        iberrENOL.ForeColor = Color.Gray
        iberrENOL1.ForeColor = Color.Gray
        iberrEADR.ForeColor = Color.Gray
        iberrEADR1.ForeColor = Color.Gray
        iberrEARG.ForeColor = Color.Gray
        iberrEARG.ForeColor = Color.Gray
        iberrEARG1.ForeColor = Color.Gray
        iberrESAC.ForeColor = Color.Gray
        iberrESAC1.ForeColor = Color.Gray
        iberrEABO.ForeColor = Color.Gray
        iberrEABO1.ForeColor = Color.Gray
        iberrENEB.ForeColor = Color.Gray
        iberrENEB1.ForeColor = Color.Gray
        iberrEOIP.ForeColor = Color.Gray
        iberrEOIP1.ForeColor = Color.Gray
        iberrECAP.ForeColor = Color.Gray
        iberrECAP1.ForeColor = Color.Gray
        iberrEFSO.ForeColor = Color.Gray
        iberrEFSO1.ForeColor = Color.Gray
        iberrEBUS.ForeColor = Color.Gray
        iberrEBUS1.ForeColor = Color.Gray
        iberrESTB.ForeColor = Color.Gray
        iberrESTB1.ForeColor = Color.Gray
        iberrESRQ.ForeColor = Color.Gray
        iberrESRQ1.ForeColor = Color.Gray
        iberrETAB.ForeColor = Color.Gray
        iberrETAB1.ForeColor = Color.Gray
        ibstaTIMO.ForeColor = Color.Gray
        ibstaTIMO1.ForeColor = Color.Gray
        ibstaEND.ForeColor = Color.Gray
        ibstaEND1.ForeColor = Color.Gray
        ibstaSRQI.ForeColor = Color.Gray
        ibstaSRQI1.ForeColor = Color.Gray
        ibstaRQS.ForeColor = Color.Gray
        ibstaRQS1.ForeColor = Color.Gray
        ibstaCMPL.ForeColor = Color.Gray
        ibstaCMPL1.ForeColor = Color.Gray
        ibstaLOK.ForeColor = Color.Gray
        ibstaLOK1.ForeColor = Color.Gray
        ibstaRREM.ForeColor = Color.Gray
        ibstaRREM1.ForeColor = Color.Gray
        ibstaCIC.ForeColor = Color.Gray
        ibstaCIC1.ForeColor = Color.Gray
        ibstaATN.ForeColor = Color.Gray
        ibstaATN1.ForeColor = Color.Gray
        ibstaTACS.ForeColor = Color.Gray
        ibstaTACS1.ForeColor = Color.Gray
        ibstaLACS.ForeColor = Color.Gray
        ibstaLACS1.ForeColor = Color.Gray
        ibstaDTAS.ForeColor = Color.Gray
        ibstaDTAS1.ForeColor = Color.Gray
        ibstaDCAS.ForeColor = Color.Gray
        ibstaDCAS1.ForeColor = Color.Gray
    End Sub
    Private Sub btnFindlstn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindlstn.Click
        ' Finds all Listeners on specified GPIB device (interface) board.
        ' Shows the currently listening GPIB device primary addresses
        ' at the specified board in txtResults.  This function
        ' will check primary addresses 1 to 30.

        ' Flag for End of String.
        Dim NOADDR As Short = -1

        ' dev(0) keeps its default 0, so the list handed to FindLstn is address 0, then 1 through
        ' 30, then the NOADDR marker in dev(31).
        Dim dev(32) As Short      'Primary Addresses to find.
        Dim result(32) As Short   'List of listening addresses.
        ' Set to 30 below and passed as the fourth argument of FindLstn.
        Dim num_listeners As Short ' Total number of listeners on board.
        Dim i As Integer
        ' Set up table for 30 devices
        For i = 1 To 30
            dev(i) = i
        Next i

        ' NOADDR flags the end of the address list.
        dev(31) = NOADDR
        Resets()
        ' Set the number of devices to search for to 30.
        num_listeners = 30

        '  Check for listeners, 30 devices.
        Call FindLstn(0, dev, result, num_listeners)

        ' ibcnt counts the listeners written to result, the board itself at result(0) included, so
        ' the devices are result(1) through result(ibcnt - 1).
        If (ibcnt > 1) Then
            ' With result = {0, 5, 9} and ibcnt = 3, txtAddr shows " 5", addr becomes 5 and
            ' txtResults reads "Address's found 5 9".
            txtAddr.Text = Str(result(1))
            addr = result(1)
            txtResults.Text = "Address's found"
            For i = 1 To ibcnt - 1
                ' Str puts a leading space before non-negative numbers, which separates the
                ' addresses in the list.
                txtResults.Text = txtResults.Text & Str(result(i))
            Next i
        Else
            txtResults.Text = "No Address's found"
        End If
        ErrorChecking()
    End Sub

    Private Sub btnSendRST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendRST.Click
        Resets()
        ' length is passed as the fourth argument of Send and holds 1 here, as it does for *CLS
        ' and for free text.
        Dim cmd As String
        Dim length As Short

        cmd = "*RST"

        txtResults.Text = ""
        length = 1

        ' If neither btnSet nor btnFindlstn has run, this goes to address 0.
        Call Send(0, addr, cmd, length)

        If (ibsta And &H8000) Then
            txtResults.Text = "Error Sending *RST"
        Else
            txtResults.Text = "*RST sent to device"
        End If

        ErrorChecking()
    End Sub

    Private Sub btnSendCLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendCLS.Click
        Dim cmd As String
        Dim length As Short

        'Send Clear (*CLS) to the device
        ' specified at address addr.
        cmd = "*CLS"

        txtResults.Text = ""
        length = 1
        Resets()

        Call Send(0, addr, cmd, length)

        If (ibsta And &H8000) Then
            txtResults.Text = "Error Sending *CLS"
        Else
            txtResults.Text = "*CLS sent to device"
        End If

        ErrorChecking()
    End Sub

    Private Sub btnDevClr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDevClr.Click
        Resets()
        DevClear(0, addr)
        If (ibsta And &H8000) Then
            txtResults.Text = "Error Device clear"
        Else
            txtResults.Text = "Selected Device Clear sent to device"
        End If

        ErrorChecking()
    End Sub

    ' Do a Serial Poll on the device.  Check the Status
    ' Byte for errors.
    Private Sub btnSPoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSPoll.Click
        Resets()
        Dim stb As Short

        ' stb receives the status byte from ReadStatusByte and is shown in decimal; it is
        ' displayed only when the error bit is clear.
        ReadStatusByte(0, addr, stb)
        If (ibsta And &H8000) Then
            txtResults.Text = "Error Serial Poll"
        Else
            txtResults.Text = "Serial poll response for device = " & Str(stb)
        End If

        ErrorChecking()
    End Sub

    Private Sub btnTrigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrigger.Click
        Resets()
        Trigger(0, addr)
        If (ibsta And &H8000) Then
            txtResults.Text = "Error Device Trigger"
        Else
            txtResults.Text = "Device Trigger (GET) sent to device"
        End If
        ErrorChecking()
    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        If (txtAddr.Text = "") Then
            Exit Sub
        Else
            ' Text that is not a whole number in the Short range leaves addr unchanged, as empty
            ' text does.
            Dim address As Short
            If Short.TryParse(txtAddr.Text, address) Then addr = address
        End If
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim cmd As String
        Dim length As Short


        ' The text is sent exactly as typed, with no trimming or check for empty input.
        cmd = txtSend.Text

        txtResults.Text = ""
        length = 1
        Resets()
        Send(0, addr, cmd, length)

        If (ibsta And &H8000) Then
            txtResults.Text = "Error Sending Command"
        Else
            If (ckAuto.CheckState = CheckState.Checked) Then
                length = 1
            End If
            If (InStr(cmd, "?") <> 0) Then
                length = 2
            End If

            ' Both conditions must hold: e.g. "*IDN?" with ckAuto checked reads the reply at once,
            ' while "*IDN?" unchecked, or "*RST" either way, just echoes the sent string.
            If (ckAuto.CheckState = CheckState.Checked And Not InStr(cmd, "?") = 0) Then
                ' btnRead does its own Resets and ErrorChecking; the ErrorChecking that follows in
                ' this handler then shows the status left by the Receive, not by the Send.
                Call btnRead_Click(btnRead, New System.EventArgs())
            Else
                txtResults.Text = "Send String => " & cmd
            End If
        End If
        ErrorChecking()
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        Dim rd As String
        ' A 256-space buffer gives Receive room for the reply; a longer reply is not held beyond
        ' this length.
        rd = Space(256)
        Resets()
        Receive(0, addr, rd, 2)

        If (ibsta And &H8000) Then
            txtResults.Text = "Error Reading"
        Else
            ' RTrim drops the trailing spaces of the buffer that the reply does not overwrite.
            txtResults.Text = RTrim(rd)
        End If
        ErrorChecking()
    End Sub

    ''' <summary>
    ''' The End statement inside stops the whole program at once rather than just closing this form.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
    End Sub
End Class
