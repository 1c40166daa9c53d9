/*
 * Drives each Form1 in the test process: controls are found by field name, buttons are pressed
 * with PerformClick, and results are read from txtResults and the status lamps. xUnit makes a new
 * instance for each test, so each test starts with cleared instruments and a freshly shown form
 * that Dispose removes. KeyboardExitTests instead runs the built program as its own process on a
 * virtual display.
 */
using System;
using System.Windows.Forms;
using Xunit;
using static Gui;

/// <summary>
/// The jobs both C# keyboard panels (006, 007) offer, clicked on their own Form1 against the
/// driver stand-in with the default GPIB_SIM: instruments at 3, 5 and 702.
/// </summary>
public partial class KeyboardTests : IDisposable
{
    readonly Form1 form = new Form1();

    public KeyboardTests()
    {
        // Clearing first empties any reply an earlier test left queued, which a later read would
        // otherwise return.
        ClearInstruments();
        form.Show();
    }

    public void Dispose()
    {
        form.Dispose();
    }

    string Results
    {
        get { return Get<TextBox>(form, "txtResults").Text; }
    }

    /// <summary>
    /// Goes through btnSet because the form stores the device address only when Set is pressed.
    /// </summary>
    void SetAddress(string address)
    {
        Get<TextBox>(form, "txtAddr").Text = address;
        Click(form, "btnSet");
    }

    void SendCommand(string command, bool autoQuery)
    {
        Get<CheckBox>(form, "ckAuto").Checked = autoQuery;
        Get<TextBox>(form, "txtSend").Text = command;
        Click(form, "btnSend");
    }

    [Fact]
    public void SendIfcLightsCicAndCmpl()
    {
        Click(form, "btnSendIFC");

        Assert.Equal("288", Get<TextBox>(form, "txtIbsta").Text);
        Assert.True(Lit(form, "ibstaCIC") && Lit(form, "ibstaCMPL"));
        Assert.False(Lit(form, "ibstaERR"));
    }

    [Fact]
    public void FindLstnMakesTheFirstListenerTheAddress()
    {
        Click(form, "btnFindLstn");

        // 25095 is the secondary-addressed instrument, 7 + 0x62 * 256 as listed in
        // ClearInstruments.
        Assert.Equal("Address's found 3 5 25095", Results);
        Assert.Equal("3", Get<TextBox>(form, "txtAddr").Text);
        // With the reply left unread at address 3, that device must report status byte 0x10, which
        // shows the send went to the found address.
        SendCommand("HELLO?", false);
        short stb;
        Module1.ReadStatusByte(0, 3, out stb);
        Assert.Equal(0x10, stb);
    }

    [Fact]
    public void AutoQueryShowsTheReply()
    {
        SetAddress("5");
        SendCommand("HELLO?", true);

        // TrimEnd drops a trailing line feed from the reply, and the END lamp shows that the read
        // stopped at EOI.
        Assert.Equal("HELLO?", Results.TrimEnd('\n'));
        Assert.True(Lit(form, "ibstaEND"));
    }

    [Fact]
    public void ReadDeviceResponseShowsWhatWasSent()
    {
        SetAddress("5");
        SendCommand("HELLO?", false);
        Assert.StartsWith("Send String => HELLO?", Results);

        Click(form, "btnRead");
        Assert.Equal("HELLO?", Results.TrimEnd('\n'));
    }

    [Fact]
    public void SendRstAndClsReachTheDevice()
    {
        SetAddress("5");
        Click(form, "btnSendRST");
        Assert.Equal("*RST sent to device", Results);
        Click(form, "btnSendCLS");
        Assert.Equal("*CLS sent to device", Results);

        Click(form, "btnRead");
        Assert.Equal("*CLS", Results.TrimEnd('\n'));
    }

    [Fact]
    public void SerialPollAfterTriggerShowsAndClearsTheServiceRequest()
    {
        SetAddress("5");
        Click(form, "btnTrigger");
        Assert.Equal("Trigger sent to device", Results);
        Assert.True(Lit(form, "ibstaSRQI"));

        Click(form, "btnSPoll");
        Assert.Equal("Serial poll response for device = 64", Results);
        Click(form, "btnSPoll");
        Assert.Equal("Serial poll response for device = 0", Results);
    }

    [Fact]
    public void ReadAfterDevClearTimesOut()
    {
        SetAddress("5");
        SendCommand("HELLO?", false);
        // The clear discards the queued HELLO? reply, so the next read finds nothing and times
        // out.
        Click(form, "btnDevClr");
        Assert.Equal("Device Clear sent to device", Results);

        Click(form, "btnRead");
        Assert.Equal("Error Reading", Results);
        Assert.True(Lit(form, "ibstaERR") && Lit(form, "ibstaTIMO") && Lit(form, "iberrEABO"));
    }

    [Fact]
    public void SetKeepsTheAddressForTextThatIsNoAddress()
    {
        SetAddress("5");
        // Neither text with no digits nor 99999999999, which is too large for an int, may replace
        // address 5.
        SetAddress("abc");
        SetAddress("99999999999");
        SendCommand("HELLO?", true);

        Assert.Equal("HELLO?", Results.TrimEnd('\n'));
    }

    [Fact]
    public void SendWithNoListenerShowsEnol()
    {
        // No instrument sits at address 9, so the send fails for lack of a listener and not by an
        // abort.
        SetAddress("9");
        SendCommand("HELLO?", true);

        Assert.Equal("Error Sending Command", Results);
        Assert.True(Lit(form, "ibstaERR") && Lit(form, "iberrENOL"));
        Assert.False(Lit(form, "iberrEABO"));
    }
}

public class KeyboardExitTests
{
    [Fact]
    public void ExitEndsTheProgram()
    {
        // Runs the assembly that holds Form1 under mono on its own display, outside the test
        // process.
        var program = Start(typeof(Form1).Assembly.Location);

        // Exit must be clicked and then disappear, and the process must end within the 10 seconds
        // that Ended waits.
        bool clicked = ClickWhenShown("Exit");
        Assert.True(Ended(program) && clicked);
    }
}
