''' <summary>
''' Drives a GPIB bus from a window of buttons. Each bus handler grays every status label with
''' Resets, makes one library call on board 0 (device commands also pass the primary address kept in
''' addr), and writes a success or error message to txtResults depending on bit &amp;H8000 of ibsta.
''' It then calls ErrorChecking, which reads the thread's status and error values from gpib-32.dll,
''' shows them as numbers, and turns black the labels for each set status bit and, when the error
''' bit is set, the labels for the matching error code. The address comes from btnSet, or from
''' btnFindlstn, which searches addresses 1 to 30 and puts the first listener found into txtAddr.
''' btnSend can chain into btnRead, so a query is sent and answered in one click.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Each of these four takes no arguments and returns the value the library keeps for the
    ''' calling thread; ErrorChecking uses them for its snapshot of the last call.
    ''' </summary>
    Public Declare Function ThreadIbsta Lib "gpib-32.dll" Alias "ThreadIbsta" () As Integer
    Public Declare Function ThreadIberr Lib "gpib-32.dll" Alias "ThreadIberr" () As Integer
    Public Declare Function ThreadIbcnt Lib "gpib-32.dll" Alias "ThreadIbcnt" () As Integer
    Public Declare Function ThreadIbcntl Lib "gpib-32.dll" Alias "ThreadIbcntl" () As Long

    ''' <summary>
    ''' Primary address of the selected device, passed to every single-device call below. It is 0
    ''' until btnSet or btnFindlstn parses a value into it, and no range is applied here, so any
    ''' Short typed in is passed on.
    ''' </summary>
    Dim addr As Short

    ''' <summary>
    ''' Interface clear goes to board 0 alone, so addr is not used; the message depends on the same
    ''' &amp;H8000 bit that ErrorChecking uses to light ibstaERR.
    ''' </summary>
    Private Sub btnSendIFC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendIFC.Click
        Resets()
        SendIFC(0)
        If ibsta And &H8000 Then
            txtResults.Text = "SendIFC Error"
        Else
            txtResults.Text = "Interface Clear sent"
        End If
        ErrorChecking()
    End Sub
    ''' <summary>
    ''' Only ever turns labels black, never gray, so Resets must run before the library call or
    ''' labels lit by an earlier call stay lit. Every label has a twin with suffix 1 that is set in
    ''' step. Error-code labels are examined only when the error bit is set, and since lBerr is
    ''' compared with each code for equality, at most one pair lights.
    ''' </summary>
    Sub ErrorChecking()
        'GpibSubs uses these functions to store it's own 
        'copy of ibsta, iberr, ibcnt, and ibcntl.  This allows
        'accessing of these variables with a simple function
        'call.
        Dim lbstatus As Integer
        Dim lBerr As Integer
        Dim lBcnt As Integer
        Dim lBcntl As Long

        ' Read once into locals so that every bit test below works on one status value.
        lbstatus = ThreadIbsta()
        lBerr = ThreadIberr()
        lBcnt = ThreadIbcnt()
        lBcntl = ThreadIbcntl()
        txtIbsta.Text = CStr(ThreadIbsta())
        txtIberr.Text = CStr(ThreadIberr)
        ' Example: a status of &H8130 lights ERR (&H8000), CMPL (&H100), CIC (&H20) and ATN
        ' (&H10); every other test fails and those labels stay gray. Bits &H400 and &H200 have no
        ' labels and are ignored.
        If (lbstatus And &H8000) Then
            ibstaERR.ForeColor = System.Drawing.Color.Black
            ibstaERR1.ForeColor = System.Drawing.Color.Black
            If (lBerr = EDVR) Then
                iberrEDVR.ForeColor = System.Drawing.Color.Black
                iberrEDVR1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = ECIC) Then
                iberrECIC.ForeColor = System.Drawing.Color.Black
                iberrECIC1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = ENOL) Then
                iberrENOL.ForeColor = System.Drawing.Color.Black
                iberrENOL1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = EADR) Then
                iberrEADR.ForeColor = System.Drawing.Color.Black
                iberrEADR1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = EARG) Then
                iberrEARG.ForeColor = System.Drawing.Color.Black
                iberrEARG1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = ESAC) Then
                iberrESAC.ForeColor = System.Drawing.Color.Black
                iberrESAC1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = EABO) Then
                iberrEABO.ForeColor = System.Drawing.Color.Black
                iberrEABO1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = ENEB) Then
                iberrENEB.ForeColor = System.Drawing.Color.Black
                iberrENEB1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = EOIP) Then
                iberrEOIP.ForeColor = System.Drawing.Color.Black
                iberrEOIP1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = ECAP) Then
                iberrECAP.ForeColor = System.Drawing.Color.Black
                iberrECAP1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = EFSO) Then
                iberrEFSO.ForeColor = System.Drawing.Color.Black
                iberrEFSO1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = EBUS) Then
                iberrEBUS.ForeColor = System.Drawing.Color.Black
                iberrEBUS1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = ESTB) Then
                iberrESTB.ForeColor = System.Drawing.Color.Black
                iberrESTB1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = ESRQ) Then
                iberrESRQ.ForeColor = System.Drawing.Color.Black
                iberrESRQ1.ForeColor = System.Drawing.Color.Black
            End If
            If (lBerr = ETAB) Then
                iberrETAB.ForeColor = System.Drawing.Color.Black
                iberrETAB1.ForeColor = System.Drawing.Color.Black
            End If
        End If
        ' These status bits are tested independently of the error bit and of each other, so
        ' several pairs can light at once.
        If (lbstatus And &H4000) Then
            ibstaTIMO.ForeColor = System.Drawing.Color.Black
            ibstaTIMO1.ForeColor = System.Drawing.Color.Black
        End If
        If (lbstatus And &H2000) Then
            ibstaEND.ForeColor = System.Drawing.Color.Black
            ibstaEND1.ForeColor = System.Drawing.Color.Black
        End If
        If (lbstatus And &H1000) Then
            ibstaSRQI.ForeColor = System.Drawing.Color.Black
            ibstaSRQI1.ForeColor = System.Drawing.Color.Black
        End If
        If (lbstatus And &H800) Then
            ibstaRQS.ForeColor = System.Drawing.Color.Black
            ibstaRQS1.ForeColor = System.Drawing.Color.Black
        End If
        If (lbstatus And &H100) Then
            ibstaCMPL.ForeColor = System.Drawing.Color.Black
            ibstaCMPL1.ForeColor = System.Drawing.Color.Black
        End If
        If (lbstatus And &H80) Then
            ibstaLOK.ForeColor = System.Drawing.Color.Black
            ibstaLOK1.ForeColor = System.Drawing.Color.Black
        End If
        If (lbstatus And &H40) Then
            ibstaRREM.ForeColor = System.Drawing.Color.Black
            ibstaRREM1.ForeColor = System.Drawing.Color.Black
        End If
        If (lbstatus And &H20) Then
            ibstaCIC.ForeColor = System.Drawing.Color.Black
            ibstaCIC1.ForeColor = System.Drawing.Color.Black
        End If
        If (lbstatus And &H10) Then
            ibstaATN.ForeColor = System.Drawing.Color.Black
            ibstaATN1.ForeColor = System.Drawing.Color.Black
        End If
        If (lbstatus And &H8) Then
            ibstaTACS.ForeColor = System.Drawing.Color.Black
            ibstaTACS1.ForeColor = System.Drawing.Color.Black
        End If
        If (lbstatus And &H4) Then
            ibstaLACS.ForeColor = System.Drawing.Color.Black
            ibstaLACS1.ForeColor = System.Drawing.Color.Black
        End If
        If (lbstatus And &H2) Then
            ibstaDTAS.ForeColor = System.Drawing.Color.Black
            ibstaDTAS1.ForeColor = System.Drawing.Color.Black
        End If
        If (lbstatus And &H1) Then
            ibstaDCAS.ForeColor = System.Drawing.Color.Black
            ibstaDCAS1.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Counterpart of ErrorChecking: sets both labels of every status bit and error code back to
    ''' gray. The bus handlers call it before their library call, so the labels shown afterwards
    ''' belong to that call alone.
    ''' </summary>
    Sub Resets()
        ibstaERR.ForeColor = System.Drawing.Color.Gray
        ibstaERR1.ForeColor = System.Drawing.Color.Gray
        iberrEDVR.ForeColor = System.Drawing.Color.Gray
        iberrEDVR1.ForeColor = System.Drawing.Color.Gray
        iberrECIC.ForeColor = System.Drawing.Color.Gray
        iberrECIC1.ForeColor = System.Drawing.Color.Gray
        iberrENOL.ForeColor = System.Drawing.Color.Gray
        iberrENOL1.ForeColor = System.Drawing.Color.Gray
        iberrEADR.ForeColor = System.Drawing.Color.Gray
        iberrEADR1.ForeColor = System.Drawing.Color.Gray
        iberrEARG.ForeColor = System.Drawing.Color.Gray
        iberrEARG.ForeColor = System.Drawing.Color.Gray
        iberrEARG1.ForeColor = System.Drawing.Color.Gray
        iberrESAC.ForeColor = System.Drawing.Color.Gray
        iberrESAC1.ForeColor = System.Drawing.Color.Gray
        iberrEABO.ForeColor = System.Drawing.Color.Gray
        iberrEABO1.ForeColor = System.Drawing.Color.Gray
        iberrENEB.ForeColor = System.Drawing.Color.Gray
        iberrENEB1.ForeColor = System.Drawing.Color.Gray
        iberrEOIP.ForeColor = System.Drawing.Color.Gray
        iberrEOIP1.ForeColor = System.Drawing.Color.Gray
        iberrECAP.ForeColor = System.Drawing.Color.Gray
        iberrECAP1.ForeColor = System.Drawing.Color.Gray
        iberrEFSO.ForeColor = System.Drawing.Color.Gray
        iberrEFSO1.ForeColor = System.Drawing.Color.Gray
        iberrEBUS.ForeColor = System.Drawing.Color.Gray
        iberrEBUS1.ForeColor = System.Drawing.Color.Gray
        iberrESTB.ForeColor = System.Drawing.Color.Gray
        iberrESTB1.ForeColor = System.Drawing.Color.Gray
        iberrESRQ.ForeColor = System.Drawing.Color.Gray
        iberrESRQ1.ForeColor = System.Drawing.Color.Gray
        iberrETAB.ForeColor = System.Drawing.Color.Gray
        iberrETAB1.ForeColor = System.Drawing.Color.Gray
        ibstaTIMO.ForeColor = System.Drawing.Color.Gray
        ibstaTIMO1.ForeColor = System.Drawing.Color.Gray
        ibstaEND.ForeColor = System.Drawing.Color.Gray
        ibstaEND1.ForeColor = System.Drawing.Color.Gray
        ibstaSRQI.ForeColor = System.Drawing.Color.Gray
        ibstaSRQI1.ForeColor = System.Drawing.Color.Gray
        ibstaRQS.ForeColor = System.Drawing.Color.Gray
        ibstaRQS1.ForeColor = System.Drawing.Color.Gray
        ibstaCMPL.ForeColor = System.Drawing.Color.Gray
        ibstaCMPL1.ForeColor = System.Drawing.Color.Gray
        ibstaLOK.ForeColor = System.Drawing.Color.Gray
        ibstaLOK1.ForeColor = System.Drawing.Color.Gray
        ibstaRREM.ForeColor = System.Drawing.Color.Gray
        ibstaRREM1.ForeColor = System.Drawing.Color.Gray
        ibstaCIC.ForeColor = System.Drawing.Color.Gray
        ibstaCIC1.ForeColor = System.Drawing.Color.Gray
        ibstaATN.ForeColor = System.Drawing.Color.Gray
        ibstaATN1.ForeColor = System.Drawing.Color.Gray
        ibstaTACS.ForeColor = System.Drawing.Color.Gray
        ibstaTACS1.ForeColor = System.Drawing.Color.Gray
        ibstaLACS.ForeColor = System.Drawing.Color.Gray
        ibstaLACS1.ForeColor = System.Drawing.Color.Gray
        ibstaDTAS.ForeColor = System.Drawing.Color.Gray
        ibstaDTAS1.ForeColor = System.Drawing.Color.Gray
        ibstaDCAS.ForeColor = System.Drawing.Color.Gray
        ibstaDCAS1.ForeColor = System.Drawing.Color.Gray
    End Sub


    Private Sub btnFindlstn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindlstn.Click
        ' Index 0 and index 32 are never assigned and stay 0, so the list passed is 0, then 1 to
        ' 30, then the &HFFFF marker in slot 31.
        Dim addrlist(32) As Short   'list of devices to search for
        Dim foundlist(32) As Short  'list of devices found
        ' Passed to FindLstn along with the lists; 30 fits inside foundlist's 33 slots (indexes 0
        ' to 32).
        Dim maxd As Short   'Maximum number of devices to look for
        Dim i As Integer    'loop counter
        'places each primary address into it's respective array
        'position.  Location 31 is set to &HFFFF, which marks
        'the end of the list for the FindLstn function.
        maxd = 30
        For i = 1 To 30
            addrlist(i) = CShort(i)
        Next i
        ' &HFFFFS is the Short literal whose bits are all ones, which is -1 as a signed value.
        addrlist(31) = &HFFFFS
        Resets()
        FindLstn(0, addrlist, foundlist, maxd)
        ' ibcnt holds how many listeners FindLstn stored in foundlist, the board itself included.
        If ibcnt > 1 Then
            'Size of foundlist is always = maxd 
            'but valid addresses are only in
            'the first ibcnt locations in array,
            'the board itself at location 0.
            txtAddr.Text = Str(foundlist(1))
            ' Str puts a leading space before a nonnegative number, so with ibcnt = 3 and found
            ' addresses 5 and 12 the text becomes "Address's found 5 12". Index 0 is skipped
            ' because it holds the board.
            txtResults.Text = "Address's found"
            For i = 1 To ibcnt - 1
                txtResults.Text = txtResults.Text & Str(foundlist(i))
            Next i
        Else
            txtResults.Text = "No Address's found"
        End If
        ErrorChecking()
        ' Runs whether or not a listener was found. When none is, whatever address is in txtAddr
        ' becomes the address; an empty box or text that is no address leaves addr unchanged.
        Dim address As Short
        ' Short.TryParse accepts the leading space that Str added, so " 5" parses to 5.
        If Short.TryParse(txtAddr.Text, address) Then addr = address
    End Sub

    ''' <summary>
    ''' Sends the fixed string *RST to the device at addr. Resets runs first, so the labels set by
    ''' ErrorChecking afterwards describe only this Send.
    ''' </summary>
    Private Sub btnSendRST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendRST.Click
        Resets()
        Dim datcmd As String    'Data to send
        Dim cmdlen As Short
        datcmd = "*RST"
        txtResults.Text = ""
        cmdlen = 1
        Send(0, addr, datcmd, cmdlen)
        If ibsta And &H8000 Then
            txtResults.Text = "Error Sending *RST"
        Else
            txtResults.Text = "*RST sent to device"
        End If
        ErrorChecking()

    End Sub

    ''' <summary>
    ''' Same sequence as btnSendRST_Click but with *CLS. Here Resets runs after the text is cleared,
    ''' which changes nothing, since neither step touches what the other sets.
    ''' </summary>
    Private Sub btnSendCLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendCLS.Click
        Dim datcmd As String
        Dim cmdlen As Short
        datcmd = "*CLS"
        txtResults.Text = ""
        cmdlen = 1
        Resets()
        Send(0, addr, datcmd, cmdlen)
        If ibsta And &H8000 Then
            txtResults.Text = "Error Sending *CLS"
        Else
            txtResults.Text = "*CLS sent to device"
        End If
        ErrorChecking()
    End Sub

    ''' <summary>
    ''' Clears only the device at addr, not every device on the bus; the result is judged by the
    ''' &amp;H8000 bit as in the other handlers.
    ''' </summary>
    Private Sub btnDevClr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDevClr.Click
        Resets()
        DevClear(0, addr)
        If ibsta And &H8000 Then
            txtResults.Text = "Error Device clear"
        Else
            txtResults.Text = "Selected Device Clear sent to device"
        End If
        ErrorChecking()
    End Sub

    ''' <summary>
    ''' Spr is passed to ReadStatusByte and shown only when the error bit is clear; for example, a
    ''' response of 64 appears as "Serial poll response for device =  64" because Str adds a leading
    ''' space.
    ''' </summary>
    Private Sub btnSPoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSPoll.Click
        Resets()
        Dim Spr As Short
        ReadStatusByte(0, addr, Spr)
        If ibsta And &H8000 Then
            txtResults.Text = "Error Serial Poll"
        Else
            txtResults.Text = "Serial poll response for device = " & Str(Spr)
        End If
        ErrorChecking()
    End Sub

    ''' <summary>
    ''' Sends a trigger to the single device at addr and reports by the same &amp;H8000 test.
    ''' </summary>
    Private Sub btnTrigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrigger.Click
        Resets()
        Trigger(0, addr)
        If ibsta And &H8000 Then
            txtResults.Text = "Error Device Trigger"
        Else
            txtResults.Text = "Device Trigger (GET) sent to device"
        End If
        ErrorChecking()
    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        ' An empty box, or text that is not a whole number in the Short range, leaves the current
        ' address unchanged.
        If txtAddr.Text = "" Then Exit Sub
        Dim address As Short
        If Short.TryParse(txtAddr.Text, address) Then addr = address
    End Sub

    ''' <summary>
    ''' Sends the text exactly as typed. On error it reports, shows the status and returns before
    ''' any read. With ckAuto checked and a "?" anywhere in the text, the reply is read at once
    ''' through btnRead_Click. Otherwise only the sent text is echoed.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim datalen As Short
        Dim datcmd As String
        datcmd = txtSend.Text
        txtResults.Text = ""
        datalen = 1
        Resets()
        Send(0, addr, datcmd, datalen)
        If ibsta And &H8000 Then
            txtResults.Text = "Error Sending Command"
            ErrorChecking()
            Exit Sub
        End If
        If ckAuto.CheckState = CheckState.Checked Then datalen = 1
        If InStr(datcmd, "?") Then datalen = 2
        ' InStr returns the 1-based position of "?" or 0 when absent; for "MEAS:VOLT?" it returns
        ' 10, so the read runs only when the box is checked as well.
        If ckAuto.CheckState = CheckState.Checked And Not (InStr(datcmd, "?") = 0) Then
            ' btnRead_Click does its own Resets and ErrorChecking, so the labels end up showing
            ' the read's status, not the send's.
            btnRead_Click(btnRead, New System.EventArgs)
        Else
            txtResults.Text = "Send String => " & datcmd
        End If
        ' After a chained read this runs a second time; it reads the thread values left by the
        ' last library call, which is then the Receive.
        ErrorChecking()
    End Sub

    ''' <summary>
    ''' Reads from the device at addr into a buffer preset to 256 spaces. RTrim drops trailing
    ''' spaces, so padding left after the reply does not appear, nor do any trailing spaces the
    ''' reply itself ends with.
    ''' </summary>
    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        Dim datarcv As String
        datarcv = Space(256)
        Resets()
        Receive(0, addr, datarcv, 2)
        If ibsta And &H8000 Then
            txtResults.Text = "Error Reading"
        Else
            txtResults.Text = RTrim(datarcv)
        End If
        ErrorChecking()
    End Sub

    ''' <summary>
    ''' End stops the whole program at once, without the form's closing events running.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
    End Sub
End Class
