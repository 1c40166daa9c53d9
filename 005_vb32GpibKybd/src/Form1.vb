''' <summary>
''' A Windows form that sends commands to an instrument on GPIB board 0 through GPIB32Funcs and
''' shows the outcome of each call. Every handler follows the same order: Resets grays all status
''' and error labels, one library call is made, the &amp;H8000 bit of ibsta picks the message for
''' txtResults, and ErrorChecking turns black the labels for the status bits and error code just
''' reported. The addr field is the device address all device handlers share; btnSet and btnFindlstn
''' change it. btnSend can chain straight into btnRead when a query should be answered at once.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Target device address for Send, Receive, DevClear, ReadStatusByte and Trigger. As a Short
    ''' field it starts at 0 until btnSet or a successful listener search stores another value.
    ''' </summary>
    Dim addr As Short

    Private Sub btnSendIFC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendIFC.Click

        Resets()

        ' Board 0 is the only board this form ever addresses, so every call passes 0 first.
        GPIB32Funcs.SendIFC(0)
        ' VB treats any nonzero result of And as True, so only the &H8000 bit decides between the
        ' two messages.
        If GPIB32Funcs.ibsta And &H8000 Then
            txtResults.Text = "SendIFC Error"
        Else
            txtResults.Text = "Interface Clear sent"
        End If

        ErrorChecking()

    End Sub

    ''' <summary>
    ''' Reads the thread's status and error values and blackens the label pair for each flag that is
    ''' set, leaving the others as Resets left them. Example: a status of &amp;H8100 turns ERR and
    ''' CMPL black and keeps every other label gray. Callers must run Resets first, because this
    ''' method only ever sets labels black and never returns them to gray.
    ''' </summary>
    Public Sub ErrorChecking()

        Dim Ibsta_Value As Integer
        Dim Iberr_Value As Integer
        Dim Ibcnt_Value As Integer
        Dim Ibcntl_Value As Long

        Ibsta_Value = GPIB32Funcs.ThreadIbsta()
        Iberr_Value = GPIB32Funcs.ThreadIberr()
        Ibcnt_Value = GPIB32Funcs.ThreadIbcnt()
        Ibcntl_Value = GPIB32Funcs.ThreadIbcntl()

        ' The raw numbers are shown in the two text boxes alongside the highlighted labels.
        txtIbsta.Text = GPIB32Funcs.ThreadIbsta()
        txtIberr.Text = GPIB32Funcs.ThreadIberr()

        ' The error-code labels are only considered when the &H8000 bit is set. Each check below
        ' is an equality test against a single code, not a bit test.
        If Ibsta_Value And &H8000 Then
            ibstaERR.ForeColor = Color.Black
            ibstaERR1.ForeColor = Color.Black

            If Iberr_Value = EDVR Then
                iberrEDVR.ForeColor = Color.Black
                iberrEDVR1.ForeColor = Color.Black
            End If
            If Iberr_Value = ECIC Then
                iberrECIC.ForeColor = Color.Black
                iberrECIC1.ForeColor = Color.Black
            End If
            If Iberr_Value = ENOL Then
                iberrENOL.ForeColor = Color.Black
                iberrENOL1.ForeColor = Color.Black
            End If
            If Iberr_Value = EADR Then
                iberrEADR.ForeColor = Color.Black
                iberrEADR1.ForeColor = Color.Black
            End If
            If Iberr_Value = EARG Then
                iberrEARG.ForeColor = Color.Black
                iberrEARG1.ForeColor = Color.Black
            End If

            If Iberr_Value = ESAC Then
                iberrESAC.ForeColor = Color.Black
                iberrESAC1.ForeColor = Color.Black
            End If
            If Iberr_Value = EABO Then
                iberrEABO.ForeColor = Color.Black
                iberrEABO1.ForeColor = Color.Black
            End If
            If Iberr_Value = ENEB Then
                iberrENEB.ForeColor = Color.Black
                iberrENEB1.ForeColor = Color.Black
            End If

            If Iberr_Value = EOIP Then
                iberrEOIP.ForeColor = Color.Black
                iberrEOIP1.ForeColor = Color.Black
            End If
            If Iberr_Value = ECAP Then
                iberrECAP.ForeColor = Color.Black
                iberrECAP1.ForeColor = Color.Black
            End If
            If Iberr_Value = EFSO Then
                iberrEFSO.ForeColor = Color.Black
                iberrEFSO1.ForeColor = Color.Black
            End If


            If Iberr_Value = EBUS Then
                iberrEBUS.ForeColor = Color.Black
                iberrEBUS1.ForeColor = Color.Black
            End If
            If Iberr_Value = ESTB Then
                iberrESTB.ForeColor = Color.Black
                iberrESTB1.ForeColor = Color.Black
            End If
            If Iberr_Value = ESRQ Then
                iberrESRQ.ForeColor = Color.Black
                iberrESRQ1.ForeColor = Color.Black
            End If

            If Iberr_Value = ETAB Then
                iberrETAB.ForeColor = Color.Black
                iberrETAB1.ForeColor = Color.Black
            End If

        End If

        ' These status checks are separate bit tests, so several label pairs can turn black
        ' together, for example CMPL with ATN or TIMO.
        If Ibsta_Value And &H4000 Then
            ibstaTIMO.ForeColor = Color.Black
            ibstaTIMO1.ForeColor = Color.Black
        End If

        If Ibsta_Value And &H2000 Then
            ibstaEND.ForeColor = Color.Black
            ibstaEND1.ForeColor = Color.Black
        End If

        If Ibsta_Value And &H1000 Then
            ibstaSRQI.ForeColor = Color.Black
            ibstaSRQI1.ForeColor = Color.Black
        End If

        If Ibsta_Value And &H800 Then
            ibstaRQS.ForeColor = Color.Black
            ibstaRQS1.ForeColor = Color.Black
        End If

        If Ibsta_Value And &H100 Then
            ibstaCMPL.ForeColor = Color.Black
            ibstaCMPL1.ForeColor = Color.Black
        End If

        If Ibsta_Value And &H80 Then
            ibstaLOK.ForeColor = Color.Black
            ibstaLOK1.ForeColor = Color.Black
        End If

        If Ibsta_Value And &H40 Then
            ibstaRREM.ForeColor = Color.Black
            ibstaRREM1.ForeColor = Color.Black
        End If

        If Ibsta_Value And &H20 Then
            ibstaCIC.ForeColor = Color.Black
            ibstaCIC1.ForeColor = Color.Black
        End If

        If Ibsta_Value And &H10 Then
            ibstaATN.ForeColor = Color.Black
            ibstaATN1.ForeColor = Color.Black
        End If

        If Ibsta_Value And &H8 Then
            ibstaTACS.ForeColor = Color.Black
            ibstaTACS1.ForeColor = Color.Black
        End If

        If Ibsta_Value And &H4 Then
            ibstaLACS.ForeColor = Color.Black
            ibstaLACS1.ForeColor = Color.Black
        End If

        If Ibsta_Value And &H2 Then
            ibstaDTAS.ForeColor = Color.Black
            ibstaDTAS1.ForeColor = Color.Black
        End If

        If Ibsta_Value And &H1 Then
            ibstaDCAS.ForeColor = Color.Black
            ibstaDCAS1.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Grays every label pair that ErrorChecking may blacken. Each handler calls this before its
    ''' GPIB call, so the highlighting always reflects only the latest call.
    ''' </summary>
    Public Sub Resets()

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

    ''' <summary>
    ''' Searches the bus for listeners, shows what was found, makes the first found address the
    ''' current target, and then updates addr from txtAddr.
    ''' </summary>
    Private Sub btnFindlstn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindlstn.Click

        Dim i As Integer
        Dim padlist(0 To 32) As Short
        Dim addrlist(0 To 32) As Short
        Dim numlist As Short = 30

        ' padlist(0) keeps its default 0, so the candidates run 0 through 30 and end at the -1
        ' placed at index 31.
        For i = 1 To 30
            padlist(i) = i
        Next i

        padlist(31) = -1

        Resets()

        ' numlist = 30 is passed as the size of the result list.
        GPIB32Funcs.FindLstn(0, padlist, addrlist, numlist)
        ' ibcnt holds the number of listeners found, the board itself at addrlist(0) included. One
        ' means no instrument answered, and txtAddr then keeps its old text.
        If GPIB32Funcs.ibcnt > 1 Then
            ' Only the first instrument found goes into txtAddr. Example: with ibcnt = 3,
            ' addrlist(1) = 5 and addrlist(2) = 9, txtAddr shows " 5" and txtResults shows
            ' "Address's found 5 9".
            txtAddr.Text = Str(addrlist(1))
            txtResults.Text = "Address's found"
            For i = 1 To GPIB32Funcs.ibcnt - 1
                txtResults.Text = txtResults.Text + Str(addrlist(i))
            Next i
        Else
            txtResults.Text = "No Address's found"
        End If
        ErrorChecking()
        ' Str adds a leading space (Str(5) gives " 5"), and TryParse still gives 5. An empty box,
        ' or text that is no address, leaves addr unchanged.
        Dim address As Short
        If Short.TryParse(txtAddr.Text, address) Then addr = address
    End Sub

    ''' <summary>
    ''' Sends the string "*RST" to the device at addr. The call, the check and the status display
    ''' follow the same pattern as the other handlers.
    ''' </summary>
    Private Sub btnSendRST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendRST.Click
        Dim Cmd As String
        Dim n As Short

        Resets()

        Cmd = "*RST"
        txtResults.Text = ""
        n = 1
        GPIB32Funcs.Send(0, addr, Cmd, n)
        If GPIB32Funcs.ibsta And &H8000 Then
            txtResults.Text = "Error Sending *RST"
        Else
            txtResults.Text = "*RST sent to device"
        End If
        ErrorChecking()

    End Sub

    ''' <summary>
    ''' Same as btnSendRST but with "*CLS". Here Resets comes after the local setup, which touches
    ''' no labels, so the label state ends up the same.
    ''' </summary>
    Private Sub btnSendCLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendCLS.Click

        Dim Cmd As String
        Dim n As Short

        Cmd = "*CLS"
        txtResults.Text = ""
        n = 1
        Resets()

        GPIB32Funcs.Send(0, addr, Cmd, n)
        If GPIB32Funcs.ibsta And &H8000 Then
            txtResults.Text = "Error Sending *CLS"
        Else
            txtResults.Text = "*CLS sent to device"
        End If
        ErrorChecking()
    End Sub

    Private Sub btnDevClr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDevClr.Click
        Resets()

        ' Uses the shared addr, so it goes to 0 if no address was set or found.
        GPIB32Funcs.DevClear(0, addr)
        If GPIB32Funcs.ibsta And &H8000 Then
            txtResults.Text = "Error Device clear"
        Else
            txtResults.Text = "Selected Device Clear sent to device"
        End If
        ErrorChecking()

    End Sub

    ''' <summary>
    ''' Serial-polls the device at addr and shows the value left in poll_byte.
    ''' </summary>
    Private Sub btnSPoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSPoll.Click
        Resets()


        Dim poll_byte As Short
        GPIB32Funcs.ReadStatusByte(0, addr, poll_byte)
        If GPIB32Funcs.ibsta And &H8000 Then
            txtResults.Text = "Error Serial Poll"
        Else
            ' Str adds a leading space, so a poll byte of 64 appears as "... device =  64".
            txtResults.Text = "Serial poll response for device = " & Str(poll_byte)
        End If
        ErrorChecking()
    End Sub

    Private Sub btnTrigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrigger.Click

        Resets()

        ' Sends a trigger to the single device at addr only, not to the whole bus.
        GPIB32Funcs.Trigger(0, addr)
        If GPIB32Funcs.ibsta And &H8000 Then
            txtResults.Text = "Error Device Trigger"
        Else
            txtResults.Text = "Device Trigger (GET) sent to device"
        End If
        ErrorChecking()

    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        ' An empty box leaves addr unchanged, as does non-numeric text or a value outside the
        ' Short range.
        If txtAddr.Text = "" Then Exit Sub
        Dim address As Short
        If Short.TryParse(txtAddr.Text, address) Then addr = address
    End Sub

    ''' <summary>
    ''' Sends the text typed in txtSend to the device at addr. With ckAuto checked, a command
    ''' containing "?" is followed at once by a read.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim Cmd As String
        Dim n As Short

        Cmd = txtSend.Text
        txtResults.Text = ""
        n = 1
        Resets()

        GPIB32Funcs.Send(0, addr, Cmd, n)
        If GPIB32Funcs.ibsta And &H8000 Then
            txtResults.Text = "Error Sending Command"
        Else
            If ckAuto.CheckState = CheckState.Checked Then
                n = 1
            End If
            ' InStr returns the 1-based position of "?" or 0 if it is absent, so any query such as
            ' "*IDN?" counts as True here.
            If InStr(Cmd, "?") Then
                n = 2
            End If
            ' Example: "*IDN?" with ckAuto checked runs btnRead_Click, which does its own Resets,
            ' Receive and ErrorChecking and puts the reply in txtResults. The ErrorChecking at the
            ' end of this handler then runs again on the status left by the read.
            If (ckAuto.CheckState = CheckState.Checked And InStr(Cmd, "?") <> 0) Then
                btnRead_Click(btnRead, New System.EventArgs())
            Else
                txtResults.Text = "Send String => " + Cmd
            End If
        End If
        ErrorChecking()
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        Dim rd_data As String

        ' The 256 spaces give Receive a buffer to fill. Any spaces it does not overwrite are
        ' removed by RTrim, so a 3-character reply is shown without the 253 padding spaces.
        rd_data = Space(256)
        Resets()
        ' Reads from the device at addr on board 0, the same address that Send uses.
        GPIB32Funcs.Receive(0, addr, rd_data, 2)
        If GPIB32Funcs.ibsta And &H8000 Then
            txtResults.Text = "Error Reading"
        Else
            txtResults.Text = RTrim(rd_data)
        End If
        ErrorChecking()
    End Sub

    ''' <summary>
    ''' End stops the program at once, without going through the form's normal closing sequence.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
    End Sub
End Class
