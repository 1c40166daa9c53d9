''' <summary>
''' The explorer started through its own forms, in a GPIBDIR of the test's own, with two simulated
''' boards: USB2 12C345 (instruments 3, 5 and 702) and LPCI 10A222 (instrument 9).
''' </summary>
Public MustInherit Class ExplorerRun
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own random folder under the temp path, so one test's GPIB.INI
    ''' never reaches another; Dispose deletes it.
    ''' </summary>
    Protected ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        ' The driver reads GPIB_SIM at its first call in this process.
        Environment.SetEnvironmentVariable("GPIB_SIM", "USB2:12C345=3,5,7.02;LPCI:10A222=9")
        Environment.SetEnvironmentVariable("GPIBDIR", folder)
        Directory.CreateDirectory(folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clearing the default instances makes the next test's access to My.Forms build new forms,
        ' so no form state is carried over.
        ExploreGPIB32.My.MyProject.Forms.frm3GPIBkybd = Nothing
        ExploreGPIB32.My.MyProject.Forms.frm1Explore = Nothing
        ' The folder is deleted with its contents, GPIB.INI included.
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' Starts the explorer as the program does, on the default instance of frm1Explore.
    ''' </summary>
    Friend Function Started() As frm1Explore
        ' Setting the default instance to Nothing makes the next access build a new form, so its
        ' load runs as at a fresh program start.
        ExploreGPIB32.My.MyProject.Forms.frm1Explore = Nothing
        Dim main = ExploreGPIB32.My.MyProject.Forms.frm1Explore
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Stored reads GPIB.INI on disk, not the module's store, so the tests check what was actually
    ''' saved.
    ''' </summary>
    Protected Function Stored(ByVal board As Integer, ByVal key As String) As String
        Dim section = ""
        For Each line In File.ReadAllLines(Path.Combine(folder, "GPIB.INI"))
            If line.StartsWith("[") Then section = line
            ' The key is matched with its "=", so key "1" does not match a line "1000=1"; for
            ' "768=258" in [Board0], Stored(0, "768") returns "258".
            If section = "[Board" & board & "]" And line.StartsWith(key & "=") Then Return line.Substring(key.Length + 1)
        Next
        ' Nothing means the key is absent from that board's section or the section is missing.
        Return Nothing
    End Function

    Protected Shared Function Children(ByVal node As TreeNode) As String()
        ' Only the direct children's texts are returned, in tree order.
        Return node.Nodes.Cast(Of TreeNode).Select(Function(child) child.Text).ToArray()
    End Function

End Class

''' <summary>
''' The explorer's jobs.
''' </summary>
Public Class ExplorerTests
    Inherits ExplorerRun

    <Fact>
    Public Sub FirstStartWritesGpibIniAndDrawsTheTree()
        Dim main = Started()

        ' The first start finds no GPIB.INI and writes one: GPIB0 holds the USB2 serial, option
        ' 768 (API_MODEL) 258, option 3 (TIMEOUT) 13 and option 1000 (Active_Ctlr) 1.
        Assert.Equal({"GPIB0", "12C345", "258", "13", "1"}, {Stored(0, "Name"), Stored(0, "Serial"), Stored(0, "768"), Stored(0, "3"), Stored(0, "1000")})
        Assert.Equal({"GPIB1", "10A222", "259"}, {Stored(1, "Name"), Stored(1, "Serial"), Stored(1, "768")})
        Assert.Equal("My Computer", main.treeGPIB.Nodes(0).Text)
        Assert.Equal({"GPIB0", "GPIB1"}, Children(main.treeGPIB.Nodes(0)))
        ' Instrument nodes are named in the order found, with two spaces before each address.
        Assert.Equal({"INST0, Addr  3", "INST1, Addr  5", "INST2, Addr  702"}, Children(main.treeGPIB.Nodes(0).Nodes(0)))
        Assert.Equal({"INST0, Addr  9"}, Children(main.treeGPIB.Nodes(0).Nodes(1)))
    End Sub

    <Fact>
    Public Sub SecondStartMatchesBySerialAndOffersANewBoard()
        Started()
        Dim ini = Path.Combine(folder, "GPIB.INI")
        Dim text = File.ReadAllText(ini)
        ' The file is cut before [Board1], so the next start finds the LPCI board missing from the
        ' configuration.
        File.WriteAllText(ini, text.Substring(0, text.IndexOf("[Board1]")))

        Using dialogs = New Dialogs().Answer(DialogResult.Yes)
            Dim main = Started()
            ' Answering Yes to the one new-board box adds the LPCI board as GPIB1.
            Assert.Equal({"Found New LPCI GPIB Ctlr not in the Configuration File"}, dialogs.Captions)
            Assert.Equal({"GPIB0", "GPIB1"}, Children(main.treeGPIB.Nodes(0)))
        End Using
        Assert.Equal({"12C345", "1"}, {Stored(0, "Serial"), Stored(0, "1000")})
        Assert.Equal({"GPIB1", "10A222", "1"}, {Stored(1, "Name"), Stored(1, "Serial"), Stored(1, "1000")})

        ' Declining a new board still matches the boards found after it.
        text = File.ReadAllText(ini)
        ' Now only [Board1] onward is kept, so the USB2 board, which was GPIB0, is the new one.
        File.WriteAllText(ini, text.Substring(text.IndexOf("[Board1]")))
        Using dialogs = New Dialogs().Answer(DialogResult.No).Answer(DialogResult.OK)
            Dim main = Started()
            ' Declining the USB2 board leads to a "GPIB0 missing" box; the LPCI board still
            ' matches its serial in GPIB1.
            Assert.Equal({"Found New USB2 GPIB Ctlr not in the Configuration File", "GPIB0 missing"}, dialogs.Captions)
            Assert.Equal({"GPIB1"}, Children(main.treeGPIB.Nodes(0)))
        End Using
        ' GPIB1 stays active even though the earlier board was declined.
        Assert.Equal("1", Stored(1, "1000"))
    End Sub

    <Fact>
    Public Sub SelectingANodeShowsItsProperties()
        Dim main = Started()
        Dim computer = main.treeGPIB.Nodes(0)

        main.treeGPIB.SelectedNode = computer.Nodes(0)
        ' Selecting a board lists its name, model and serial and enables Configure.
        Assert.Equal("Device Name = GPIB0" & vbCrLf & "Model = 488-USB2" & vbCrLf & "S/N = 1203345", main.txtProperties.Text)
        Assert.True(main.cmdConfig.Enabled)
        main.treeGPIB.SelectedNode = computer
        ' Selecting the computer lists every controller at the end of the text; only that end is
        ' checked.
        Assert.EndsWith(vbCrLf & "Ctlr = GPIB0, Model 488-USB2, S/N 12C345, Active" &
                        vbCrLf & "Ctlr = GPIB1, Model 488-LPCI,   S/N 10A222, Active" & vbCrLf, main.txtProperties.Text)
        main.treeGPIB.SelectedNode = computer.Nodes(0).Nodes(2)
        Assert.Equal("Device Name = INST2" & vbCrLf & "GPIB Address =  702" & vbCrLf & "IDN Msg = *IDN?", main.txtProperties.Text)
    End Sub

    <Fact>
    Public Sub ScanSavesAndRedraws()
        Dim main = Started()
        main.treeGPIB.Nodes(0).Nodes(1).Remove()
        ' Board 1 is marked inactive in GPIB.INI and its node removed, so only Scan can bring it
        ' back.
        AccessFuncs.Ibconfig(1, 1, 1000, 0)
        AccessFuncs.Ibsave()

        main.cmdScan.PerformClick()
        ' Scan finds the board again, marks it active, saves, and draws both boards.
        Assert.Equal("1", Stored(1, "1000"))
        Assert.Equal({"GPIB0", "GPIB1"}, Children(main.treeGPIB.Nodes(0)))
    End Sub

    <Fact>
    Public Sub ConfigureSavesTheSettingsAndShowsThemAgain()
        Dim main = Started()
        main.treeGPIB.SelectedNode = main.treeGPIB.Nodes(0).Nodes(0)
        Dim applied = False, shown = ""

        Using dialogs = New Dialogs().Upon("frm2Ctlr", Sub(form)
                                                         Dim dialog = DirectCast(form, frm2Ctlr)
                                                         dialog.comboxPri.SelectedIndex = 4
                                                         dialog.cmdApply.PerformClick()
                                                         ' Apply saves the primary address, here index 4 as
                                                         ' 4, while the dialog stays open.
                                                         applied = dialog.Visible And Stored(0, "1") = "4"
                                                         dialog.comboxTMO.SelectedIndex = 6
                                                         dialog.cmdOK.PerformClick()
                                                     End Sub)
            main.cmdConfig.PerformClick()
        End Using
        Assert.True(applied)
        ' OK saves the timeout choice at index 6 as code 12, together with the primary address
        ' applied before.
        Assert.Equal({"4", "12"}, {Stored(0, "1"), Stored(0, "3")})

        Using dialogs = New Dialogs().Upon("frm2Ctlr", Sub(form)
                                                         Dim dialog = DirectCast(form, frm2Ctlr)
                                                         shown = dialog.comboxPri.Text & " " & dialog.comboxTMO.Text
                                                         dialog.cmdCancel.PerformClick()
                                                     End Sub)
            main.cmdConfig.PerformClick()
        End Using
        ' Reopening Configure shows the saved values again, primary 4 and timeout 3sec.
        Assert.Equal("4 3sec", shown)
    End Sub

    <Fact>
    Public Sub CancelAfterAChangeAsks()
        Dim main = Started()
        main.treeGPIB.SelectedNode = main.treeGPIB.Nodes(0).Nodes(0)
        Dim stayed = False

        Using dialogs = New Dialogs().Upon("frm2Ctlr", Sub(form)
                                                         Dim dialog = DirectCast(form, frm2Ctlr)
                                                         dialog.comboxPri.SelectedIndex = 7
                                                         dialog.cmdCancel.PerformClick()
                                                         ' The first Cancel after a change asks "File
                                                         ' changed"; answering No leaves the dialog open.
                                                         stayed = dialog.Visible
                                                         dialog.cmdCancel.PerformClick()
                                                     End Sub).Answer(DialogResult.No).Answer(DialogResult.Yes)
            main.cmdConfig.PerformClick()
            Assert.Equal({"Controller Properties", "File changed", "File changed"}, dialogs.Captions)
        End Using
        Assert.True(stayed)
        ' The second Cancel is answered Yes and the dialog closes, but the primary address changed
        ' to index 7 is never saved.
        Assert.Equal("0", Stored(0, "1"))
    End Sub

    ''' <summary>
    ''' Opens Configure on GPIB0, chooses the name GPIBn, presses OK and answers the message box
    ''' that follows; returns the captions met.
    ''' </summary>
    Private Function Rename(ByVal main As frm1Explore, ByVal n As Integer, ByVal answer As DialogResult) As List(Of String)
        main.treeGPIB.SelectedNode = main.treeGPIB.Nodes(0).Nodes(0)
        Using dialogs = New Dialogs().Upon("frm2Ctlr", Sub(form)
                                                         DirectCast(form, frm2Ctlr).comboxIntfcName.SelectedIndex = n
                                                         DirectCast(form, frm2Ctlr).cmdOK.PerformClick()
                                                     End Sub).Answer(answer)
            main.cmdConfig.PerformClick()
            ' The captions are read before the Using block ends; Dispose then asserts that every
            ' queued step ran.
            Return dialogs.Captions
        End Using
    End Function

    <Fact>
    Public Sub ANewNameCopiesTheBoardThere()
        Dim main = Started()

        Assert.Equal({"Controller Properties", "GPIB0 missing"}, Rename(main, 2, DialogResult.OK))
        ' Choosing GPIB2 copies board 0's name, serial and model into section 2.
        Assert.Equal({"GPIB2", "12C345", "258"}, {Stored(2, "Name"), Stored(2, "Serial"), Stored(2, "768")})
        ' The serial of section 0 is cleared and may be left as blanks, so it is trimmed before
        ' the comparison.
        Assert.Equal("", Stored(0, "Serial").Trim())
        Assert.Equal({"GPIB1", "GPIB2"}, Children(main.treeGPIB.Nodes(0)))
        ' The USB2 board, now GPIB2, keeps its three instruments.
        Assert.Equal(3, main.treeGPIB.Nodes(0).Nodes(1).Nodes.Count)
    End Sub

    <Fact>
    Public Sub ANameInUseSwapsTheBoards()
        Dim main = Started()

        Assert.Equal({"Controller Properties", "Selected Interface Name is in use"}, Rename(main, 1, DialogResult.Yes))
        ' Answering Yes swaps the two sections, so GPIB0 now holds the LPCI board and GPIB1 the
        ' USB2 board.
        Assert.Equal({"10A222", "259", "12C345", "258"}, {Stored(0, "Serial"), Stored(0, "768"), Stored(1, "Serial"), Stored(1, "768")})
        ' GPIB0 now shows the LPCI board's one instrument, 9.
        Assert.Equal({"INST0, Addr  9"}, Children(main.treeGPIB.Nodes(0).Nodes(0)))
    End Sub

    <Fact>
    Public Sub VerifyReportsTheInstallation()
        Started().cmdVerify.PerformClick()
        ' cmdVerify opens the default frm4Verify, which ExplorerRun.Dispose does not clear, so
        ' this test sets it back to Nothing itself.
        Dim verify = ExploreGPIB32.My.MyProject.Forms.frm4Verify

        verify.cmdTest.PerformClick()
        Dim lines = Split(verify.txtResults.Text, vbCrLf)
        Assert.Equal({"GPIBDIR found", "GPIB.INI file found in GPIBDIR folder"}, lines.Take(2))
        Assert.StartsWith("GPIB-32 DLL found in ", lines(2))
        File.Delete(Path.Combine(folder, "GPIB.INI"))
        verify.cmdTest.PerformClick()
        ' With GPIB.INI deleted, the second line of the report changes while GPIBDIR is still
        ' found.
        Assert.Equal({"GPIBDIR found", "GPIB.INI file not in GPIBDIR folder"}, Split(verify.txtResults.Text, vbCrLf).Take(2))
        ExploreGPIB32.My.MyProject.Forms.frm4Verify = Nothing
    End Sub

    <Fact>
    Public Sub TheStoreSaysWhyItCannotLoadOrSave()
        AccessFuncs.Ibload()
        ' No start has run yet, so the folder has no GPIB.INI and Ibload sets Iberr 1001.
        Assert.Equal({32768, 1001}, {AccessFuncs.Ibsta, AccessFuncs.Iberr})
        Environment.SetEnvironmentVariable("GPIBDIR", Path.Combine(folder, "missing"))
        AccessFuncs.Ibsave()
        ' GPIBDIR names a folder that does not exist, so WriteAllText throws an IOException and
        ' Ibsave sets Iberr 1002.
        Assert.Equal({32768, 1002}, {AccessFuncs.Ibsta, AccessFuncs.Iberr})
        Environment.SetEnvironmentVariable("GPIBDIR", Nothing)
        AccessFuncs.Ibload()
        ' Setting the variable to Nothing removes it, so Ibload stops at the first check and sets
        ' Iberr 1000.
        Assert.Equal({32768, 1000}, {AccessFuncs.Ibsta, AccessFuncs.Iberr})
    End Sub

    <Fact>
    Public Sub WithoutGpibdirTheProgramSaysSoAndEnds()
        ' The program runs as a separate process, so its end can be checked with Ended.
        Dim program = Start(GetType(frm1Explore).Assembly.Location, "GPIBDIR", Nothing)

        Dim shown = IsShown("GPIBDIR variable missing")
        Dim clicked = ClickWhenShown("OK")
        Assert.True(Ended(program) And shown And clicked)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim program = Start(GetType(frm1Explore).Assembly.Location)

        Dim clicked = ClickWhenShown("Exit")
        ' The program counts as ended only after its Exit button was clicked.
        Assert.True(Ended(program) And clicked)
    End Sub
End Class
