''' <summary>
''' The jobs every Visual Basic keyboard panel (001, 002, 003, 005) offers, clicked on its own
''' Form1 against the driver stand-in: instruments at 3, 5 and 702 on board 0, and a second card
''' with none.
''' </summary>
Partial Public Class KeyboardTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own Form1 and
    ''' a freshly cleared bus.
    ''' </summary>
    Private ReadOnly form As New Form1()

    Public Sub New()
        ' The driver reads GPIB_SIM at its first call in this process.
        Environment.SetEnvironmentVariable("GPIB_SIM", "USB2:12C345=3,5,7.02;USB2:12D999=")
        ' Empties the instruments at 3, 5 and 7 secondary 2, so replies queued by an earlier test
        ' cannot leak into this one.
        ClearInstruments()
        ' The form is shown because PerformClick does nothing on a button that cannot be selected,
        ' and a hidden button cannot be selected.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Sub SetAddress(ByVal address As String)
        ' The address goes in as typed text and Set is clicked, so the form itself decides whether
        ' the text is a usable address.
        form.txtAddr.Text = address
        form.btnSet.PerformClick()
    End Sub

    Private Sub SendCommand(ByVal command As String, ByVal autoQuery As Boolean)
        ' The check box is set before Send is clicked, because it decides whether Send also reads
        ' the reply.
        form.ckAuto.Checked = autoQuery
        form.txtSend.Text = command
        form.btnSend.PerformClick()
    End Sub

    <Fact>
    Public Sub SendIfcLightsCicAndCmpl()
        form.btnSendIFC.PerformClick()

        Assert.Equal("Interface Clear sent", form.txtResults.Text)
        ' &H120 is CIC (&H20) plus CMPL (&H100), which the form shows as 288.
        Assert.Equal(CStr(&H120), form.txtIbsta.Text)
        Assert.True(Lit(form.ibstaCIC) And Lit(form.ibstaCMPL))
        Assert.False(Lit(form.ibstaERR))
    End Sub

    <Fact>
    Public Sub FindListenMakesTheFirstListenerTheAddress()
        form.btnFindlstn.PerformClick()

        Assert.Contains(" 3", form.txtResults.Text)
        Assert.Contains(" 5", form.txtResults.Text)
        ' An unused slot in the result list reads 0, so a trailing " 0" would mean the form listed
        ' more entries than listeners.
        Assert.False(form.txtResults.Text.TrimEnd().EndsWith(" 0"), "an entry past the listeners found")
        Assert.Equal("3", form.txtAddr.Text.Trim())
        SendCommand("HELLO?", False)
        Dim stb As Short
        ' Without an auto query, the reply to HELLO? stays queued at 3. The status byte then has
        ' the message-available bit &H10 set.
        ReadStatusByte(0, 3, stb)
        Assert.Equal(&H10S, stb)

        ' On an empty bus only the board itself answers; the address box is empty as at a fresh
        ' start. GPIB.INI makes board 0 the empty card at the driver's next ibfind.
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "GPIB.INI"), "[Board0]" & vbLf & "Serial=12D999" & vbLf)
        Environment.SetEnvironmentVariable("GPIBDIR", folder)
        Dim ud As Integer
        Try
            ' Setting GPIBDIR and calling ibfind here makes the driver re-read GPIB.INI, so board
            ' 0 becomes the empty card.
            ibfind("GPIB0", ud)
            form.txtAddr.Text = ""
            form.btnFindlstn.PerformClick()
        Finally
            Environment.SetEnvironmentVariable("GPIBDIR", Nothing)
            ' ibfind runs again after GPIBDIR is cleared, so board 0 returns to the card with
            ' instruments for later tests.
            ibfind("GPIB0", ud)
            Directory.Delete(folder, True)
        End Try
        Assert.Matches("^(FindLstn: )?No (Address's|devices) found$", form.txtResults.Text)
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

        ' Read returns the reply that Send left queued, ending in a line feed.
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
        ' The reply echoes the last command, which shows that *CLS reached address 5.
        Assert.Equal("*CLS" & vbLf, form.txtResults.Text)
    End Sub

    <Fact>
    Public Sub SerialPollAfterTriggerShowsAndClearsTheServiceRequest()
        SetAddress("5")
        form.btnTrigger.PerformClick()
        Assert.Equal("Device Trigger (GET) sent to device", form.txtResults.Text)
        Assert.True(Lit(form.ibstaSRQI))

        form.btnSPoll.PerformClick()
        ' Trigger raised a service request, so the first poll returns 64, the request bit &H40.
        ' That poll clears it, and the second poll reads 0.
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

        ' Device clear dropped the queued reply, so the read times out with TIMO and EABO set and
        ' no END.
        form.btnRead.PerformClick()
        Assert.Equal("Error Reading", form.txtResults.Text)
        Assert.True(Lit(form.ibstaERR) And Lit(form.ibstaTIMO) And Lit(form.iberrEABO))
        Assert.False(Lit(form.ibstaEND))
    End Sub

    <Fact>
    Public Sub SetKeepsTheAddressForTextThatIsNoAddress()
        SetAddress("5")
        SetAddress("abc")
        SetAddress("99999")
        ' Neither "abc" nor "99999" is taken, so the reply still comes from 5.
        SendCommand("HELLO?", True)

        Assert.Equal("HELLO?" & vbLf, form.txtResults.Text)
    End Sub

    <Fact>
    Public Sub SendWithNoListenerShowsEnol()
        SetAddress("9")
        SendCommand("HELLO?", True)

        Assert.Equal("Error Sending Command", form.txtResults.Text)
        Assert.True(Lit(form.ibstaERR) And Lit(form.iberrENOL))
        Assert.False(Lit(form.iberrEABO))
        ' Nothing listens at 9, so Send fails with ENOL and its number, 2, appears in txtIberr.
        Assert.Equal(CStr(ENOL), form.txtIberr.Text)
    End Sub
End Class

Public Class KeyboardExitTests
    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim program = Start(GetType(Form1).Assembly.Location)

        Dim clicked = ClickWhenShown("Exit")
        ' Ended is evaluated first, so the program and its display are closed even when the click
        ' failed.
        Assert.True(Ended(program) And clicked)
    End Sub
End Class
