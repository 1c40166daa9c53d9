''' <summary>
''' Test helpers: the simulated bus between tests, lamps, and a program run as the README runs it,
''' on an X display of its own and clicked through xdotool.
''' </summary>
Public Module Gui
    Private display As Process
    Private displayName As String

    ''' <summary>
    ''' Empties every instrument of the default GPIB_SIM (3, 5 and 7 secondary 2) on board 0.
    ''' </summary>
    Public Sub ClearInstruments()
        For Each address As Short In {3, 5, 7 + &H62 * 256}
            DevClear(0, address)
        Next
    End Sub

    Public Function Lit(ByVal lamp As Control) As Boolean
        Return lamp.ForeColor = Color.Black
    End Function

    ''' <summary>
    ''' Starts the program with mono in its own folder on a new Xvfb display, with the given
    ''' environment changes as name, value pairs (a value of Nothing removes the variable).
    ''' </summary>
    Public Function Start(ByVal exe As String, ByVal ParamArray env() As String) As Process
        NewDisplay()
        Dim info As New ProcessStartInfo("mono", """" & exe & """") With {
            .UseShellExecute = False, .WorkingDirectory = Path.GetDirectoryName(exe)}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("DISPLAY") = displayName
        For i = 0 To env.Length - 2 Step 2
            info.EnvironmentVariables.Remove(env(i))
            If env(i + 1) IsNot Nothing Then info.EnvironmentVariables(env(i)) = env(i + 1)
        Next
        Return Process.Start(info)
    End Function

    ''' <summary>
    ''' Starts an Xvfb display of its own, where the helpers below look, and returns its name.
    ''' </summary>
    Public Function NewDisplay() As String
        display = Process.Start(New ProcessStartInfo("Xvfb", "-displayfd 1 -noreset -screen 0 1280x1024x24") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        displayName = ":" & display.StandardOutput.ReadLine()
        Return displayName
    End Function

    Public Sub CloseDisplay()
        display.Kill()
    End Sub

    ''' <summary>
    ''' Whether a window (a form, control or message box) whose text is name shows within 20
    ''' seconds.
    ''' </summary>
    Public Function IsShown(ByVal name As String) As Boolean
        For i = 1 To 100
            If Xdotool("search --onlyvisible --name ""^" & name & "$""") <> "" Then Return True
            Threading.Thread.Sleep(200)
        Next
        Return False
    End Function

    ''' <summary>
    ''' Clicks the window (a control or a message box button) whose text is name once it is shown,
    ''' and again until it goes away; False when none shows within 20 seconds.
    ''' </summary>
    Public Function ClickWhenShown(ByVal name As String) As Boolean
        Dim shown = False
        For i = 1 To 100
            Dim windows = Xdotool("search --onlyvisible --name ""^" & name & "$""")
            If windows = "" And shown Then Return True
            If windows <> "" Then Xdotool("mousemove --window " & windows.Split(vbLf)(0) & " 5 5 click 1")
            shown = windows <> ""
            Threading.Thread.Sleep(200)
        Next
        Return shown
    End Function

    ''' <summary>
    ''' Waits up to 10 seconds for the program to end, then closes it and its display.
    ''' </summary>
    Public Function Ended(ByVal program As Process) As Boolean
        Dim done = program.WaitForExit(10000)
        If Not done Then program.Kill()
        CloseDisplay()
        Return done
    End Function

    Private Function Xdotool(ByVal args As String) As String
        Dim info As New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        info.EnvironmentVariables("DISPLAY") = displayName
        Using tool = Process.Start(info)
            Dim output = tool.StandardOutput.ReadToEnd().Trim()
            tool.WaitForExit()
            Return output
        End Using
    End Function
End Module
