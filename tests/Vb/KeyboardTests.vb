''' <summary>
''' The jobs every Visual Basic keyboard panel (001, 002, 003, 005) offers, clicked on its own
''' Form1 against the driver stand-in with the default GPIB_SIM: instruments at 3, 5 and 702.
''' </summary>
Partial Public Class KeyboardTests
    Implements IDisposable

    Private ReadOnly form As New Form1()

    Public Sub New()
        ClearInstruments()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Sub SetAddress(ByVal address As String)
        form.txtAddr.Text = address
        form.btnSet.PerformClick()
    End Sub

    Private Sub SendCommand(ByVal command As String, ByVal autoQuery As Boolean)
        form.ckAuto.Checked = autoQuery
        form.txtSend.Text = command
        form.btnSend.PerformClick()
    End Sub

    <Fact>
    Public Sub SendIfcLightsCicAndCmpl()
        form.btnSendIFC.PerformClick()

        Assert.Equal("Interface Clear sent", form.txtResults.Text)
        Assert.Equal(CStr(&H120), form.txtIbsta.Text)
        Assert.True(Lit(form.ibstaCIC) And Lit(form.ibstaCMPL))
        Assert.False(Lit(form.ibstaERR))
    End Sub

    <Fact>
    Public Sub FindListenMakesTheFirstListenerTheAddress()
        form.btnFindlstn.PerformClick()

        Assert.Contains(" 3", form.txtResults.Text)
        Assert.Contains(" 5", form.txtResults.Text)
        Assert.False(form.txtResults.Text.TrimEnd().EndsWith(" 0"), "an entry past the listeners found")
        Assert.Equal("3", form.txtAddr.Text.Trim())
        SendCommand("HELLO?", False)
        Dim stb As Short
        ReadStatusByte(0, 3, stb)
        Assert.Equal(&H10S, stb)
    End Sub

    <Fact>
    Public Sub AutoQueryShowsTheReply()
        SetAddress("5")
        SendCommand("HELLO?", True)

        Assert.Equal("HELLO?" & vbLf, form.txtResults.Text)
        Assert.True(Lit(form.ibstaEND))
    End Sub

    <Fact>
    Public Sub ReadDeviceResponseShowsWhatWasSent()
        SetAddress("5")
        SendCommand("HELLO?", False)
        Assert.Equal("Send String => HELLO?", form.txtResults.Text)

        form.btnRead.PerformClick()
        Assert.Equal("HELLO?" & vbLf, form.txtResults.Text)
    End Sub

    <Fact>
    Public Sub SendRstAndClsReachTheDevice()
        SetAddress("5")
        form.btnSendRST.PerformClick()
        Assert.Equal("*RST sent to device", form.txtResults.Text)
        form.btnSendCLS.PerformClick()
        Assert.Equal("*CLS sent to device", form.txtResults.Text)

        form.btnRead.PerformClick()
        Assert.Equal("*CLS" & vbLf, form.txtResults.Text)
    End Sub

    <Fact>
    Public Sub SerialPollAfterTriggerShowsAndClearsTheServiceRequest()
        SetAddress("5")
        form.btnTrigger.PerformClick()
        Assert.Equal("Device Trigger (GET) sent to device", form.txtResults.Text)
        Assert.True(Lit(form.ibstaSRQI))

        form.btnSPoll.PerformClick()
        Assert.Equal("Serial poll response for device =  64", form.txtResults.Text)
        form.btnSPoll.PerformClick()
        Assert.Equal("Serial poll response for device =  0", form.txtResults.Text)
    End Sub

    <Fact>
    Public Sub ReadAfterDevClearTimesOut()
        SetAddress("5")
        SendCommand("HELLO?", False)
        form.btnDevClr.PerformClick()
        Assert.Equal("Selected Device Clear sent to device", form.txtResults.Text)

        form.btnRead.PerformClick()
        Assert.Equal("Error Reading", form.txtResults.Text)
        Assert.True(Lit(form.ibstaERR) And Lit(form.ibstaTIMO) And Lit(form.iberrEABO))
        Assert.False(Lit(form.ibstaEND))
    End Sub

    <Fact>
    Public Sub SendWithNoListenerShowsEnol()
        SetAddress("9")
        SendCommand("HELLO?", True)

        Assert.Equal("Error Sending Command", form.txtResults.Text)
        Assert.True(Lit(form.ibstaERR) And Lit(form.iberrENOL))
        Assert.False(Lit(form.iberrEABO))
        Assert.Equal(CStr(ENOL), form.txtIberr.Text)
    End Sub
End Class

Public Class KeyboardExitTests
    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim program = Start(GetType(Form1).Assembly.Location)

        Dim clicked = ClickWhenShown("Exit")
        Assert.True(Ended(program) And clicked)
    End Sub
End Class
