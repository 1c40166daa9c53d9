/*
 * Extends the KeyboardTests fixture, so each test gets its own shown Form1 with the instruments
 * cleared.
 */
using System.Windows.Forms;
using Xunit;
using static Gui;

/// <summary>Part 006's own jobs: the IFC message and the Command Terminators boxes.</summary>
public partial class KeyboardTests
{
    [Fact]
    public void SendIfcNamesTheBoard()
    {
        Click(form, "btnSendIFC");

        Assert.Equal("IFC sent to GPIB0", Results);
    }

    [Fact]
    public void SendAppendsTheCheckedTerminators()
    {
        // Address 5 sends back what it receives, so with auto query the reply shows exactly the
        // bytes sent.
        SetAddress("5");
        SendCommand("HELLO?", true);
        Assert.Equal("HELLO?", Results);

        Get<CheckBox>(form, "ckLF").Checked = true;
        SendCommand("HELLO?", true);
        Assert.Equal("HELLO?\n", Results);

        // The boxes add up: with LF still checked, CR goes before LF.
        Get<CheckBox>(form, "ckCR").Checked = true;
        SendCommand("HELLO?", true);
        Assert.Equal("HELLO?\r\n", Results);
    }
}
