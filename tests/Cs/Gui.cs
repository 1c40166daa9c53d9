using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;

/// <summary>
/// Test helpers: a form's controls, lamps, the simulated bus between tests, and a program run as
/// the README runs it, on an X display of its own and clicked through xdotool.
/// </summary>
static class Gui
{
    static Process display;
    static string displayName;

    public static T Get<T>(Form form, string name)
    {
        return (T)form.GetType().GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
    }

    public static void Click(Form form, string button)
    {
        Get<Button>(form, button).PerformClick();
    }

    public static bool Lit(Form form, string lamp)
    {
        return Get<Label>(form, lamp).ForeColor == Color.Black;
    }

    /// <summary>Empties every instrument of the default GPIB_SIM (3, 5 and 7 secondary 2).</summary>
    public static void ClearInstruments()
    {
        foreach (short address in new short[] { 3, 5, 7 + 0x62 * 256 })
            Module1.DevClear(0, address);
    }

    /// <summary>Starts the program with mono in its own folder on a new Xvfb display.</summary>
    public static Process Start(string exe)
    {
        display = Process.Start(new ProcessStartInfo("Xvfb", "-displayfd 1 -noreset -screen 0 1280x1024x24")
            { UseShellExecute = false, RedirectStandardOutput = true });
        displayName = ":" + display.StandardOutput.ReadLine();
        var info = new ProcessStartInfo("mono", "\"" + exe + "\"")
            { UseShellExecute = false, WorkingDirectory = Path.GetDirectoryName(exe) };
        info.EnvironmentVariables["MONO_IOMAP"] = "all";
        info.EnvironmentVariables["DISPLAY"] = displayName;
        return Process.Start(info);
    }

    /// <summary>
    /// Clicks the window whose text is name once it is shown, and again until it goes away; false
    /// when none shows within 20 seconds.
    /// </summary>
    public static bool ClickWhenShown(string name)
    {
        bool shown = false;
        for (int i = 0; i < 100; i++)
        {
            string windows = Xdotool("search --onlyvisible --name \"^" + name + "$\"");
            if (windows == "" && shown)
                return true;
            if (windows != "")
                Xdotool("mousemove --window " + windows.Split('\n')[0] + " 5 5 click 1");
            shown = windows != "";
            Thread.Sleep(200);
        }
        return shown;
    }

    /// <summary>Waits up to 10 seconds for the program to end, then closes it and its display.</summary>
    public static bool Ended(Process program)
    {
        bool done = program.WaitForExit(10000);
        if (!done)
            program.Kill();
        display.Kill();
        return done;
    }

    static string Xdotool(string args)
    {
        var info = new ProcessStartInfo("xdotool", args) { UseShellExecute = false, RedirectStandardOutput = true };
        info.EnvironmentVariables["DISPLAY"] = displayName;
        using (var tool = Process.Start(info))
        {
            string output = tool.StandardOutput.ReadToEnd().Trim();
            tool.WaitForExit();
            return output;
        }
    }
}
