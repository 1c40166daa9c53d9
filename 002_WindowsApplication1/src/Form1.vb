Option Strict Off
Option Explicit On
Public Class Form1
	''' <summary>
	''' Holds either a plain primary address or secondary * 256 + primary. Every bus call passes it
	''' unchanged.
	''' </summary>
	Dim addr As Short
	Dim FoundFlg As Short
	''' <summary>
	''' Copied to Label3 each time Set is pressed.
	''' </summary>
	Dim Rev As String = "Revised 03-13-14"

	''' <summary>
	''' CR LF, used to break lines in the multiline results box.
	''' </summary>
	Dim NL As String = Chr(13) & Chr(10)
    Private Sub btnSendIFC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendIFC.Click

        ' Gray all lamps first, then make the call, then test ibsta before any other bus call
        ' replaces it.
        Resets()

        ' send out an IFC to make the GPIBx (by default a GPIB0) the CIC
        SendIFC(0)
        ' Show Results
        If ibsta And &H8000 Then
            txtResults.Text = "SendIFC Error"
        Else
            txtResults.Text = "Interface Clear sent"
        End If

        ' Check Status Word
        ErrorChecking()

    End Sub

    ' *******************************************************************************************************************
    ' ErrorChecking - Checks Status Word
    ' *******************************************************************************************************************
    Sub ErrorChecking()

        Dim mystatus As Integer
        Dim MyError As Integer
        Dim MyCnt As Integer
        Dim MyCntl As Long

        ' First, Read the status word, error code, and count
        ' from the library by calling ThreadIbsta(), ThreadIberr()
        ' and ThreadIbcnt().* Always call ThreadIbsta() first.
        mystatus = ThreadIbsta()
        MyError = ThreadIberr()
        MyCnt = ThreadIbcnt()
        MyCntl = ThreadIbcntl()

        txtIbsta.Text = CStr(ThreadIbsta())
        txtIberr.Text = CStr(ThreadIberr())

        ' Lamps are only ever turned black here. Resets must run before each bus call, or lamps
        ' from an earlier call stay lit. The iberr lamps are examined only when the ERR bit
        ' (&H8000) is set.
        If mystatus And &H8000 Then
            ibstaERR.ForeColor = Color.Black
            ibstaERR1.ForeColor = Color.Black
            ' Each listed iberr code lights exactly one pair. A code not listed here (8, 9, 13, 17
            ' to 19, above 20) lights none.
            If MyError = EDVR Then
                iberrEDVR.ForeColor = Color.Black
                iberrEDVR1.ForeColor = Color.Black
            End If
            If MyError = ECIC Then
                iberrECIC.ForeColor = Color.Black
                iberrECIC1.ForeColor = Color.Black
            End If
            If MyError = ENOL Then
                iberrENOL.ForeColor = Color.Black
                iberrENOL1.ForeColor = Color.Black
            End If
            If MyError = EADR Then
                iberrEADR.ForeColor = Color.Black
                iberrEADR1.ForeColor = Color.Black
            End If
            If MyError = EARG Then
                iberrEARG.ForeColor = Color.Black
                iberrEARG1.ForeColor = Color.Black
            End If
            If MyError = ESAC Then
                iberrESAC.ForeColor = Color.Black
                iberrESAC1.ForeColor = Color.Black
            End If
            If MyError = EABO Then
                iberrEABO.ForeColor = Color.Black
                iberrEABO1.ForeColor = Color.Black
            End If
            If MyError = ENEB Then
                iberrENEB.ForeColor = Color.Black
                iberrENEB1.ForeColor = Color.Black
            End If
            If MyError = EOIP Then
                iberrEOIP.ForeColor = Color.Black
                iberrEOIP1.ForeColor = Color.Black
            End If
            If MyError = ECAP Then
                iberrECAP.ForeColor = Color.Black
                iberrECAP1.ForeColor = Color.Black
            End If
            If MyError = EFSO Then
                iberrEFSO.ForeColor = Color.Black
                iberrEFSO1.ForeColor = Color.Black
            End If
            If MyError = EBUS Then
                iberrEBUS.ForeColor = Color.Black
                iberrEBUS1.ForeColor = Color.Black
            End If
            If MyError = ESTB Then
                iberrESTB.ForeColor = Color.Black
                iberrESTB1.ForeColor = Color.Black
            End If
            If MyError = ESRQ Then
                iberrESRQ.ForeColor = Color.Black
                iberrESRQ1.ForeColor = Color.Black
            End If
            If MyError = ETAB Then
                iberrETAB.ForeColor = Color.Black
                iberrETAB1.ForeColor = Color.Black
            End If
        End If
        ' Status bits are tested independently, so several lamps can light together. Bits &H400
        ' and &H200 have no lamp.
        If mystatus And &H4000 Then
            ibstaTIMO.ForeColor = Color.Black
            ibstaTIMO1.ForeColor = Color.Black
        End If
        If mystatus And &H2000 Then
            ibstaEND.ForeColor = Color.Black
            ibstaEND1.ForeColor = Color.Black
        End If
        If mystatus And &H1000 Then
            ibstaSRQI.ForeColor = Color.Black
            ibstaSRQI1.ForeColor = Color.Black
        End If
        If mystatus And &H800 Then
            ibstaRQS.ForeColor = Color.Black
            ibstaRQS1.ForeColor = Color.Black
        End If
        If mystatus And &H100 Then
            ibstaCMPL.ForeColor = Color.Black
            ibstaCMPL1.ForeColor = Color.Black
        End If
        If mystatus And &H80 Then
            ibstaLOK.ForeColor = Color.Black
            ibstaLOK1.ForeColor = Color.Black
        End If
        If mystatus And &H40 Then
            ibstaRREM.ForeColor = Color.Black
            ibstaRREM1.ForeColor = Color.Black
        End If
        If mystatus And &H20 Then
            ibstaCIC.ForeColor = Color.Black
            ibstaCIC1.ForeColor = Color.Black
        End If
        If mystatus And &H10 Then
            ibstaATN.ForeColor = Color.Black
            ibstaATN1.ForeColor = Color.Black
        End If
        If mystatus And &H8 Then
            ibstaTACS.ForeColor = Color.Black
            ibstaTACS1.ForeColor = Color.Black
        End If
        If mystatus And &H4 Then
            ibstaLACS.ForeColor = Color.Black
            ibstaLACS1.ForeColor = Color.Black
        End If
        If mystatus And &H2 Then
            ibstaDTAS.ForeColor = Color.Black
            ibstaDTAS1.ForeColor = Color.Black
        End If
        If mystatus And &H1 Then
            ibstaDCAS.ForeColor = Color.Black
            ibstaDCAS1.ForeColor = Color.Black
        End If

    End Sub

    ' *******************************************************************************************************************
    ' Resets - Resets Status Word Indicators to Gray
    ' *******************************************************************************************************************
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
        Dim PadList(32) As Short
        Dim ResultList(32) As Short
        Dim Result As String
        ' Caps how many addresses FindLstn may write into ResultList, which has room for 33
        ' entries.
        Dim MaxCount As Short = 30
        Dim Count As Integer
        Dim pad As Short
        Dim sad As Short
        Dim full As Short
        Dim num_listeners As Short
        Dim FirstAddr As Short
        Dim ShowAddr As Short

        Dim temp As Integer

        'Set search range from primary address 1 to 30. Exclude controller at address 0.
        For Count = 1 To 30
            PadList(Count) = Count
        Next Count

        ' The -1 entry ends the search list read by FindLstn.
        PadList(31) = -1 'End of list

        Resets()

        'FindLstn inputs from Test Panel or Declarations file
        'Board Index
        'Pointer to Search List
        'Pointer to Results
        'Maximum Number to Find

        FindLstn(0, PadList, ResultList, MaxCount)

        ' Report any Error
        If ibsta And &H8000 Then
            txtResults.Text = "FindListen error, ibsta = " & Str(ibsta)
            Exit Sub
        End If

        ' Number of Listeners Found is Stored in ibcnt
        ' fill ResultList with list of found listeners
        Result = ""
        ' Entries 1 to ibcnt - 1 are listed; entry 0 is neither shown nor counted. When ibcnt is 1
        ' or less the loop does not run.
        For Count = 1 To ibcnt - 1
            ' Values above 24576 (&H6000) carry a secondary address in the high byte and the
            ' primary in the low byte. For 25349 (&H6305): sad = 99, pad = 5, full = 5 * 100 + (99
            ' - 96) = 503. This is the same digit form that Set parses back.
            If ResultList(Count) > 24576 Then
                sad = Int(ResultList(Count) / 256)
                pad = ResultList(Count) - sad * 256
                full = pad * 100 + (sad - &H60)
                Result = Result + Str(full) + " "
                If Count = 1 Then
                    ShowAddr = full ' copy found listener addr to the Addr Box
                    ' FirstAddr keeps the packed value so addr can go straight to Send and
                    ' Receive. ShowAddr holds the digit form for the box.
                    FirstAddr = ResultList(Count)
                    FoundFlg = 1
                End If
            Else
                Result = Result + Str(ResultList(Count)) + " "
                If Count = 1 Then
                    ShowAddr = ResultList(Count) ' copy found listener addr to the Addr Box
                    FirstAddr = ResultList(Count)
                    FoundFlg = 1
                End If
            End If
            ' Assigned inside the loop, so it stays 0 when no entry is listed.
            num_listeners = ibcnt - 1
        Next Count

        temp = ibcnt - 1
        ' More than 63 listed entries means the list may be cut short, so the user is told to
        ' check and retry.
        If temp > 63 Then
            Beep()
            txtResults.Text = "FindLstn: Found" + Str(num_listeners) + " devices at addresses = " & Result
            txtResults.Text = txtResults.Text + NL + "CAUTION - Not all found devices listed - Check system and retry."

        ElseIf temp > 1 Then
            txtResults.Text = "FindLstn: Found" + Str(num_listeners) + " devices at addresses = " & Result
            txtResults.Text = txtResults.Text + NL + "Multiple devices found! Enter correct device address and press SET button."

        ElseIf temp = 1 Then
            txtResults.Text = "FindLstn: Found" + Str(num_listeners) + " device at address = " & Result

        ElseIf temp = 0 Then

            Beep()
            txtResults.Text = "FindLstn: No devices found"
            FoundFlg = 0
            ShowAddr = 0
        Else
            Beep()
            txtResults.Text = "FindLstn: Undetermined results - Found Number = " & Str(num_listeners)
            FoundFlg = 0
            ShowAddr = 0
        End If


        ResultList(ibcnt) = -1 ' End of list found
        ' LTrim drops the leading space that Str puts before non-negative numbers, so Set reads
        ' 503 or 1205 by its length.
        txtAddr.Text = LTrim(Str(ShowAddr))
        ' addr takes the first listed listener even when several are found; the user picks another
        ' with Set. With none found FirstAddr is still 0, so addr becomes 0.
        addr = FirstAddr
    End Sub


    Private Sub btnSendRST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendRST.Click
        Resets()

        Dim CmdStr As String = "*RST"
        Dim lenCmdStr As Short
        txtResults.Text = ""
        lenCmdStr = 1

        ' addr is 0 until Find Listen or Set has run.
        Send(0, addr, CmdStr, lenCmdStr)   ' Reset to Settings to 'power-on' state

        If ibsta And &H8000 Then txtResults.Text = "Error Sending *RST" Else txtResults.Text = "*RST sent to device"

        ErrorChecking()

    End Sub

    Private Sub btnSendCLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendCLS.Click
        Dim CmdStr As String = "*CLS"
        Dim lenCmdStr As Short
        txtResults.Text = ""
        lenCmdStr = 1

        Resets()

        Send(0, addr, CmdStr, lenCmdStr)

        If ibsta And &H8000 Then txtResults.Text = "Error Sending *CLS" Else txtResults.Text = "*CLS sent to device"

        ErrorChecking()

    End Sub

    Private Sub btnDevClr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDevClr.Click

        Resets()

        ' clear the selected device - not required for all devices but good habit to get into
        DevClear(0, addr)
        ' Show Results
        If ibsta And &H8000 Then
            txtResults.Text = "Error Device clear"
        Else
            txtResults.Text = "Selected Device Clear sent to device"
        End If

        ' Check Status Word
        ErrorChecking()

    End Sub


    Private Sub btnSPoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSPoll.Click
        Dim Result As Short
        Resets()

        ' Serial Poll the device
        ' Board Index,Primary Address,Variable to hold result

        ReadStatusByte(0, addr, Result)
        ' Report Results
        If ibsta And &H8000 Then
            txtResults.Text = "Error Serial Poll"
        Else
            txtResults.Text = "Serial poll response for device = " & Str(Result)
        End If

        ' ' Check Status Word
        ErrorChecking()

    End Sub

    Private Sub btnTrigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrigger.Click
        Resets()

        ' ' Send a GET (group execute trigger) command to the device
        ' Trigger (ByVal Board_ID%, ByVal Primary_Address As Integer)

        Trigger(0, addr)

        ' Show Results
        If ibsta And &H8000 Then
            txtResults.Text = "Error Device Trigger"
        Else
            txtResults.Text = "Device Trigger (GET) sent to device"
        End If

        ' ' Check Status Word
        ErrorChecking()

    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        Dim tempaddr As Integer
        Dim listener As Short
        Dim real_addr As Short
        Dim secondad, PriAd As Short
        Dim lenstr As Short

        ' Val reads leading digits only. Empty or non-numeric text gives 0 and ends in the
        ' controller-address message.
        tempaddr = Val(txtAddr.Text)
        If tempaddr > 0 Then 'do not set device address to be the same as controller's address

            FoundFlg = 0

            ' Secondary addresses run from 00 to 30, so 1250 is out of range.
            If tempaddr >= 100 And tempaddr <= 3030 And tempaddr Mod 100 <= 30 Then
                ' The range test uses the numeric value, but the split uses the text length. So
                ' the number of characters in the box, not the value, picks the branch.
                lenstr = Len(txtAddr.Text)
                'Parse real GPIB address string to form new integer address
                ' Grab 1st digit (most significant digit)
                If lenstr = 3 Then
                    ' Three digits are one primary digit plus two secondary digits. For "503":
                    ' PriAd = 5, secondad = 3 + &H60 = 99, and addr = 99 * 256 + 5 = 25349, the
                    ' packed form FindLstn reports.
                    PriAd = Val(Strings.Left(txtAddr.Text, 1))
                    ' Grab last two digit to calculate secondary address in decimal
                    secondad = Val(Mid$(txtAddr.Text, 2, 2)) + &H60
                    ' Calculate address to put into global 'addr' to use in Send(), Receive() subs
                    addr = secondad * 256 + PriAd
                ElseIf lenstr = 4 Then
                    ' Four digits are two primary digits plus two secondary digits. For "1205":
                    ' PriAd = 12, secondad = 5 + 96 = 101, and addr = 101 * 256 + 12 = 25868.
                    PriAd = Val(Strings.Left(txtAddr.Text, 2))
                    ' Grab last two digit to calculate secondary address in decimal
                    secondad = Val(Mid$(txtAddr.Text, 3, 2)) + &H60
                    ' Calculate address to put into global 'addr' to use in Send(), Receive() subs
                    addr = secondad * 256 + PriAd
                Else
                    txtResults.Text = "Length of address is out of range, reenter"
                    GoTo 900
                End If
            ElseIf tempaddr >= 0 And tempaddr <= 30 Then
                PriAd = Val(txtAddr.Text)
                secondad = 0
                addr = PriAd ' primary address is global address to use in Send(), Receive() subs
            Else
                Beep()
                txtResults.Text = "Device Address outside of 0 to 30 or 100 to 3030 range, please reenter"
                GoTo 900
            End If

            ' real_addr only feeds the messages; the bus calls use PriAd, secondad and addr.
            real_addr = Val(txtAddr.Text) 'For reporting error messages
            ' See if there is a listener present at the address
            ibln(0, PriAd, secondad, listener)
            If listener = 0 Then
                txtResults.Text = "Device not present at address " & Str(real_addr) & ".  Check device address and retry"
                Beep()
            Else
                txtResults.Text = "Device Address => " & Str(real_addr)
                FoundFlg = 1
            End If

        Else
            Beep()
            txtResults.Text = "New Device address same as Controller's address,  please reenter"

        End If
900:    txtSend.Text = ""
        Label3.Text = Rev
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim CmdStr As String
        Dim lenCmdStr As Short
        CmdStr = txtSend.Text
        txtResults.Text = ""
        lenCmdStr = 1

        Resets()
        'Send program outputs programming (command) strings to the device
        'Send inputs from the Test Panel or Declarations file are:
        'Board Index
        'Primary Address
        'Command String
        'Length of String

        Send(0, addr, CmdStr, lenCmdStr)

        If ibsta And &H8000 Then
            txtResults.Text = "Error Sending Command"
        Else
            If ckAuto.CheckState = CheckState.Checked Then lenCmdStr = 1 ' Initialize for Auto Query

            If InStr(CmdStr, "?") <> 0 Then lenCmdStr = 2 ' Expect Device String is Query

            ' With Auto Query checked, a command containing "?" is read at once. btnRead_Click
            ' runs its own Resets and ErrorChecking, so the ErrorChecking below shows the status
            ' after the read, not after the send.
            If ckAuto.CheckState = CheckState.Checked And InStr(CmdStr, "?") <> 0 Then ' Auto Query and "?" Found
                btnRead_Click(btnRead, New System.EventArgs())
            Else
                txtResults.Text = "Send String => " & CmdStr
            End If
        End If

        ' ' Check Status Word
        ErrorChecking()

    End Sub
    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        Dim CmdStr As String
        Dim lenCmdStr As Short

        ' The 256 spaces are the receive buffer. RTrim drops the padding the response did not
        ' overwrite, along with any trailing spaces the device sent.
        CmdStr = Space(256)
        lenCmdStr = 2
        Resets()
        'Receive inputs from the Test Panel or Declarations file
        'Receive inputs program request an Input (asking device for data)
        'User Enters the Following
        'Board Index    (Enter 0)
        'Primary Address (User Directed)
        'Response String Variable (User Directed)
        'Length of String

        Receive(0, addr, CmdStr, lenCmdStr)
        ' Display the Response Message

        ' Report any Error
        If ibsta And &H8000 Then
            txtResults.Text = "Error Reading"
        Else
            txtResults.Text = RTrim(CmdStr)
        End If
        ErrorChecking()
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
    End Sub

    Private Sub txtSend_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSend.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter sends the box contents; the key itself is passed on unchanged.
        If KeyAscii = System.Windows.Forms.Keys.Return Then btnSend_Click(btnSend, New System.EventArgs())
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

End Class
