''' <summary>
''' The explorer's keyboard, frm3GPIBkybd, opened with Communicate and clicked through its own
''' handlers against the instruments of GPIB0: 3, 5 and 702.
''' </summary>
Public Class CommunicateTests
    Inherits ExplorerRun

    ''' <summary>
    ''' Opens the keyboard on GPIB0, or on one of its instruments.
    ''' </summary>
    Private Function Opened(Optional ByVal instrument As Integer = -1) As frm3GPIBkybd
        ' Started drops any earlier explorer and shows a new one, so the tree is built again from
        ' the simulated boards.
        Dim main = Started()
        ' Nodes(0) is the computer node and its first child is GPIB0, the board with instruments
        ' 3, 5 and 702.
        Dim board = main.treeGPIB.Nodes(0).Nodes(0)
        ' The default of -1 selects the board itself; 0, 1 and 2 select INST0 to INST2, so
        ' Opened(2) selects the instrument at 702.
        main.treeGPIB.SelectedNode = If(instrument < 0, board, board.Nodes(instrument))
        ClearInstruments()
        main.cmdComm.PerformClick()
        ' The keyboard opened by cmdComm is the default instance, so the test holds the same form
        ' the program shows; ExplorerRun.Dispose sets it back to Nothing.
        Return ExploreGPIB32.My.MyProject.Forms.frm3GPIBkybd
    End Function

    Private Shared Sub SetDevice(ByVal keyboard As frm3GPIBkybd, ByVal address As String)
        keyboard.txtAddr.Text = address
        keyboard.cmdSet.PerformClick()
    End Sub

    Private Shared Sub Tick(ByVal keyboard As frm3GPIBkybd)
        ' Timer1_Tick is private, so reflection runs one tick at once, with no wait for the
        ' timer's interval.
        GetType(frm3GPIBkybd).GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(keyboard, {keyboard.Timer1, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub LoadReadiesTheBoardAndTakesTheFirstListener()
        Dim keyboard = Opened()

        Assert.Equal(" 0", keyboard.txtCtlrAddr.Text)
        Assert.True(keyboard.ckRen.Checked And keyboard.RadioButton4.Checked And keyboard.cmdSend.Enabled And keyboard.cmdAllPoll.Enabled)
        Assert.Equal("FindLstn: Found 3 devices at addresses =  3  5  702 " & vbCrLf &
                     "Multiple devices found! Enter correct device address and press SET button.", keyboard.txtResults.Text)
        ' The first listener found, 3, is put in the address box, so Send goes there without Set.
        Assert.Equal("3", keyboard.txtAddr.Text)
        keyboard.ckAutoQuery.Checked = False
        keyboard.combCmd.Text = "HELLO?"
        keyboard.cmdSend.PerformClick()
        Dim stb As Short
        ReadStatusByte(0, 3, stb)
        ' With auto query off the reply stays unread, and the status byte at 3 is &H10 (16, bit
        ' 4), the IEEE 488.2 Message Available bit.
        Assert.Equal(&H10S, stb)
    End Sub

    <Fact>
    Public Sub OpenedOnAnInstrumentTalksToIt()
        Dim keyboard = Opened(2)

        Assert.Equal("702", keyboard.txtAddr.Text)
        keyboard.combCmd.Text = "HELLO?"
        keyboard.cmdSend.PerformClick()
        ' Only the reply is shown, with no "Send String" prefix, because auto query is on by
        ' default.
        Assert.Equal("HELLO?", keyboard.txtResults.Text)
    End Sub

    <Fact>
    Public Sub IfcAndRenFollowTheButtonsAndTheLamps()
        Dim keyboard = Opened()

        keyboard.cmdIFC.PerformClick()
        Assert.Equal("Interface Clear sent", keyboard.txtResults.Text)
        ' Changing CheckState runs the REN handler with no click, and the handler sets both the
        ' message and the lamp colour.
        keyboard.ckRen.CheckState = CheckState.Unchecked
        Assert.Equal("REN deasserted", keyboard.txtResults.Text)
        Assert.Equal(Color.Gray, keyboard.lblREN.ForeColor)
        keyboard.ckRen.CheckState = CheckState.Checked
        Assert.Equal("REN Asserted", keyboard.txtResults.Text)
        Assert.Equal(Color.DarkRed, keyboard.lblREN.ForeColor)
    End Sub

    <Fact>
    Public Sub TheControllerAddressIsSetAndSkipped()
        Dim keyboard = Opened()

        keyboard.txtCtlrAddr.Text = "2"
        keyboard.cmdSetCtlr.PerformClick()
        Assert.Equal("Controller Address => 2", keyboard.txtResults.Text)
        ' With the controller at 2, Find Listen still finds 3, 5 and 702, because none of them
        ' uses that address.
        keyboard.cmdFindLstn.PerformClick()
        Assert.StartsWith("FindLstn: Found 3 devices at addresses =  3  5  702 ", keyboard.txtResults.Text)
        keyboard.txtCtlrAddr.Text = "40"
        keyboard.cmdSetCtlr.PerformClick()
        ' 40 is above the largest primary address, so the controller keeps its old address.
        Assert.Equal("Improper value for the Controller Address, please reenter", keyboard.txtResults.Text)
        keyboard.txtCtlrAddr.Text = "0"
        ' Putting the controller back at 0 leaves the board as the other tests expect it.
        keyboard.cmdSetCtlr.PerformClick()
    End Sub

    <Fact>
    Public Sub SetChecksTheDeviceAddress()
        Dim keyboard = Opened()

        SetDevice(keyboard, "5")
        Assert.Equal("Device Address => 5", keyboard.txtResults.Text)
        SetDevice(keyboard, "702")
        Assert.Equal("Device Address => 702", keyboard.txtResults.Text)
        SetDevice(keyboard, "12")
        Assert.Equal("Device not present at address  12.  Check device address and retry", keyboard.txtResults.Text)
        SetDevice(keyboard, "3500")
        Assert.Equal("Device Address outside of 0 to 30 or 100 to 3030 range, please reenter", keyboard.txtResults.Text)
        SetDevice(keyboard, "1250")
        Assert.Equal("Device Address outside of 0 to 30 or 100 to 3030 range, please reenter", keyboard.txtResults.Text)
        SetDevice(keyboard, "99999")
        ' 99999 gets the same range message as 3500, so a large entry is rejected as out of range.
        Assert.Equal("Device Address outside of 0 to 30 or 100 to 3030 range, please reenter", keyboard.txtResults.Text)
    End Sub

    <Fact>
    Public Sub SendAndReadFollowTheTerminatorAndDisplayBoxes()
        Dim keyboard = Opened()
        SetDevice(keyboard, "5")
        keyboard.combCmd.Text = "HELLO?"

        keyboard.cmdSend.PerformClick()
        Assert.Equal("HELLO?", keyboard.txtResults.Text)
        keyboard.ckAutoQuery.Checked = False
        keyboard.cmdSend.PerformClick()
        ' With auto query off, Send only reports what it wrote, with the line-feed terminator
        ' shown as a real character.
        Assert.Equal("Send String => HELLO?" & vbLf, keyboard.txtResults.Text)
        keyboard.ckDispAll.Checked = True
        keyboard.ckByteCnt.Checked = True
        keyboard.cmdRead.PerformClick()
        ' Display All writes the terminator as <lf>, and Byte Count counts it: 6 characters of
        ' HELLO? plus 1 terminator make 7.
        Assert.Equal("HELLO?<lf>" & vbCrLf & "Byte count=  7", keyboard.txtResults.Text)
        keyboard.ckCR.Checked = True
        keyboard.ckAutoQuery.Checked = True
        keyboard.cmdSend.PerformClick()
        ' Checking CR changes the terminator to a carriage return, so the echo ends in <cr> and
        ' still counts 7 bytes.
        Assert.Equal("HELLO?<cr>" & vbCrLf & "Byte count=  7", keyboard.txtResults.Text)
    End Sub

    <Fact>
    Public Sub DeviceCommandsReachTheDevice()
        Dim keyboard = Opened()
        SetDevice(keyboard, "5")

        keyboard.cmdRST.PerformClick()
        Assert.Equal("*RST sent to device 5", keyboard.txtResults.Text)
        keyboard.cmdCLS.PerformClick()
        Assert.Equal("*CLS sent to device 5", keyboard.txtResults.Text)
        keyboard.cmdDevClr.PerformClick()
        Assert.Equal("Selected Device Clear sent to device 5", keyboard.txtResults.Text)
        keyboard.cmdTrig.PerformClick()
        Assert.Equal("GET sent to device 5", keyboard.txtResults.Text)
        keyboard.cmdSPoll.PerformClick()
        ' After GET the first serial poll returns 64 (bit 6, the request-service bit).
        Assert.Equal("Serial poll response for device 5 =  64", keyboard.txtResults.Text)
        keyboard.cmdSPoll.PerformClick()
        ' The first poll cleared that bit, so the second poll returns 0.
        Assert.Equal("Serial poll response for device 5 =  0", keyboard.txtResults.Text)
        keyboard.cmdGTL.PerformClick()
        Assert.Equal("GTL sent to device 5", keyboard.txtResults.Text)
    End Sub

    <Fact>
    Public Sub FindRqsAndAllPollFindTheServiceRequest()
        Dim keyboard = Opened()
        SetDevice(keyboard, "5")

        keyboard.cmdFindRQS.PerformClick()
        ' While SRQ is not asserted, FindRQS polls no device.
        Assert.Equal("FindRQS: SRQ not asserted - no devices polled", keyboard.txtResults.Text)
        keyboard.cmdTrig.PerformClick()
        Assert.Equal(Color.DarkRed, keyboard.lblSRQ.ForeColor)
        keyboard.cmdFindRQS.PerformClick()
        Assert.Equal("FindRQS: Device found at address  5 with SPoll response =  64", keyboard.txtResults.Text)
        ' Polling device 5 clears its request, so the SRQ lamp goes back to gray.
        Assert.Equal(Color.Gray, keyboard.lblSRQ.ForeColor)
        keyboard.cmdTrig.PerformClick()
        keyboard.cmdAllPoll.PerformClick()
        ' All Serial Poll answers for each of the three instruments, and only device 5, triggered
        ' again, reports 64.
        Assert.Equal("All Serial Poll: Responses = Inst 3, 0; Inst 5, 64; Inst 25095, 0", keyboard.txtResults.Text)
    End Sub

    <Fact>
    Public Sub TheSrqLampFollowsTheBusWithNoClick()
        Dim keyboard = Opened()
        Dim stb As Short

        ' Trigger and ReadStatusByte are called outside the form, so only the form's own watching
        ' of the bus can change the lamp.
        Trigger(0, 5)
        Assert.True(TurnsWithinASecond(keyboard.lblSRQ, Color.DarkRed))
        ReadStatusByte(0, 5, stb)
        Assert.True(TurnsWithinASecond(keyboard.lblSRQ, Color.Gray))
    End Sub

    Private Shared Function TurnsWithinASecond(ByVal lamp As Label, ByVal color As Color) As Boolean
        ' 20 tries 50 ms apart give about one second; DoEvents lets the form's timer and handlers
        ' run on this thread between checks.
        For i = 1 To 20
            Application.DoEvents()
            If lamp.ForeColor = color Then Return True
            Threading.Thread.Sleep(50)
        Next
        Return False
    End Function

    <Fact>
    Public Sub TimeoutButtonsSetTheCode()
        Dim keyboard = Opened()
        Dim code As Integer

        ' Each pair is a timeout button and the code it should set; ibask reads option 3, TIMEOUT,
        ' of handle 0 after each check.
        For Each choice In {(keyboard.RadioButton1, 9), (keyboard.RadioButton3, 11), (keyboard.RadioButton5, 13), (keyboard.RadioButton6, 0)}
            choice.Item1.Checked = True
            GPIB32Funcs.ibask(0, 3, code)
            Assert.Equal(choice.Item2, code)
        Next
    End Sub

    <Fact>
    Public Sub LoopsSendEveryTickUntilStopped()
        Dim keyboard = Opened()

        keyboard.cmdIDNtst.PerformClick()
        Tick(keyboard)
        Tick(keyboard)
        ' Two ticks after the *IDN? loop starts give a count of 2, one send per tick.
        Assert.Equal("2", keyboard.txtCount.Text)
        Assert.Equal("*IDN?", keyboard.txtResults.Text)
        keyboard.cmdIDNtstoff.PerformClick()
        ' Stopping the loop hides the counter.
        Assert.False(keyboard.txtCount.Visible)
        keyboard.combCmd.Text = "HELLO?"
        keyboard.cmdCmdtst.PerformClick()
        Tick(keyboard)
        ' A new loop with the command box starts its count again at 1.
        Assert.Equal("1", keyboard.txtCount.Text)
        Assert.Equal("HELLO?", keyboard.txtResults.Text)
        keyboard.cmdCmdtstoff.PerformClick()
        Tick(keyboard)
        ' After the stop, a tick leaves the counter hidden, so the loop does not start again.
        Assert.False(keyboard.txtCount.Visible)
    End Sub

    <Fact>
    Public Sub ASendErrorHaltsTheLoop()
        Dim keyboard = Opened()
        ' No device answers at 12, so every send fails.
        SetDevice(keyboard, "12")

        keyboard.cmdIDNtst.PerformClick()
        Tick(keyboard)
        Assert.StartsWith("Send error", keyboard.txtError.Text)
        Tick(keyboard)
        ' The count stays at 1 after a second tick, so the first send error stopped the loop.
        Assert.Equal("1", keyboard.txtCount.Text)
    End Sub

    <Fact>
    Public Sub HelpOpensTheHelpPage()
        Dim keyboard = Opened()
        Dim screen = Environment.GetEnvironmentVariable("DISPLAY")
        ' The click runs with the working folder set to the folder of the keyboard's assembly.
        ChDir(Path.GetDirectoryName(GetType(frm3GPIBkybd).Assembly.Location))
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "xdg-open")
        Environment.SetEnvironmentVariable("DISPLAY", NewDisplay())

        keyboard.cmdHelp.PerformClick()
        ' DISPLAY is restored right after the click, so only the help viewer opens on the new
        ' display.
        Environment.SetEnvironmentVariable("DISPLAY", screen)
        Dim shown = IsShown("xCHM.*: GPIB Keyboard")
        CloseDisplay()
        Assert.True(shown)
    End Sub

    <Fact>
    Public Sub CloseClosesTheKeyboard()
        Dim keyboard = Opened()

        keyboard.cmdExit.PerformClick()
        ' Exit disposes the keyboard, not just hides it.
        Assert.True(keyboard.IsDisposed)
    End Sub
End Class
