''' <summary>
''' Part 002's own jobs: secondary addresses in Find Listen and Set, Set's checks, and Enter in
''' the command box.
''' </summary>
Partial Public Class KeyboardTests
    <Fact>
    Public Sub FindListenListsTheSecondaryInstrument()
        form.btnFindlstn.PerformClick()

        ' The expected listing shows 702 beside the plain addresses 3 and 5, so Find Listen
        ' reports an instrument with a secondary address in the same list. Because more than one
        ' listener answered, a second line asks for an address and Set.
        Assert.Equal("FindLstn: Found 3 devices at addresses =  3  5  702 " & vbCrLf &
                     "Multiple devices found! Enter correct device address and press SET button.", form.txtResults.Text)
    End Sub

    <Fact>
    Public Sub SetFindsTheSecondaryInstrument()
        SetAddress("702")
        ' Set reports the address it accepted with a leading space, the way numbers are written in
        ' these messages.
        Assert.Equal("Device Address =>  702", form.txtResults.Text)

        SendCommand("HELLO?", True)
        ' The reply is the query with its line-feed terminator, which shows the command reached
        ' the instrument at 702 and was read back.
        Assert.Equal("HELLO?" & vbLf, form.txtResults.Text)
    End Sub

    <Fact>
    Public Sub SetRejectsAbsentControllerAndOutOfRangeAddresses()
        SetAddress("12")
        ' Address 12 is inside the allowed range but nothing answers there, so Set rejects it as
        ' absent rather than out of range.
        Assert.Equal("Device not present at address  12.  Check device address and retry", form.txtResults.Text)
        SetAddress("0")
        ' Address 0 is taken by the controller, so Set refuses it before it looks for a device.
        Assert.Equal("New Device address same as Controller's address,  please reenter", form.txtResults.Text)
        SetAddress("3500")
        Assert.Equal("Device Address outside of 0 to 30 or 100 to 3030 range, please reenter", form.txtResults.Text)
        SetAddress("1250")
        ' 1250 lies between 100 and 3030 and is still rejected, so the check is stricter than the
        ' bounds the message names.
        Assert.Equal("Device Address outside of 0 to 30 or 100 to 3030 range, please reenter", form.txtResults.Text)
    End Sub

    <Fact>
    Public Sub EnterInTheCommandBoxSends()
        SetAddress("5")
        ' Auto is checked first, so the reply is read back after the send.
        form.ckAuto.Checked = True
        form.txtSend.Text = "HELLO?"
        ' The key handler is private, so reflection calls it directly with a carriage return, the
        ' Enter key, as if the user had typed it.
        form.GetType().GetMethod("txtSend_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(form, {form.txtSend, New KeyPressEventArgs(ChrW(13))})

        Assert.Equal("HELLO?" & vbLf, form.txtResults.Text)
    End Sub
End Class
