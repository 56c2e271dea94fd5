''' <summary>J2–J7: saving and opening projects, by menu, drop, command line and list-up.</summary>
<TestFixture>
Public Class ProjectFileTests

    ''' <summary>
    ''' Makes a 2×1 project (the free edition saves no other) with two clips whose shift, volume
    ''' and ranges differ, and saves it with 名前を付けて保存.
    ''' </summary>
    Private Function SaveTwoClipProject(ByVal name As String) As String
        ' SetGrid(2, 1) is complete when WnCount is 1, the last of two pane indexes.
        AppHarness.Reset()
        AppHarness.SetGrid(2, 1)
        AppHarness.WaitFor(Function() WnCount = 1)
        AppHarness.OpenInto(0, AppHarness.MakeWav("p0.wav", 10))
        ' The second clip's non-ASCII name must survive saving and loading.
        AppHarness.OpenInto(1, AppHarness.MakeWav("音声1.wav", 6))
        ShiftPoint(1) = 3
        MediaWn(1).settings.volume = 30
        ' Range entries 1 and 4 come back as PlayCtl column 2 = 3, the span between them.
        PlayE(1, 0, 0) = 1
        PlayE(1, 0, 1) = 4
        PlayESumSet(1)
        LinePaint()
        Dim Pmp As String = Path.Combine(AppHarness.Folder, name)
        ' Any old file is removed so that File.Exists proves the save wrote it. AnswerFile answers
        ' the save dialog.
        File.Delete(Pmp)
        AppHarness.AnswerFile(Pmp)
        AppHarness.Forms.Form1.保存ToolStripMenuItem.PerformClick()
        Assert.That(File.Exists(Pmp))
        Return Pmp
    End Function

    Private Shared Sub AssertTwoClipProjectIsBack(ByVal pmp As String)
        ' Loading runs in the background, so the checks wait until ArrowLoad is 0 and Timer11 has
        ' stopped.
        AppHarness.WaitFor(Function() ArrowLoad = 0 And AppHarness.Forms.Form1.Timer11.Enabled = False)
        Assert.That(WnCount, [Is].EqualTo(1))
        Assert.That(Path.GetFileName(MediaWn(0).URL), [Is].EqualTo("p0.wav"))
        Assert.That(Path.GetFileName(MediaWn(1).URL), [Is].EqualTo("音声1.wav"))
        Assert.That(ShiftPoint(1), [Is].EqualTo(3))
        Assert.That(MediaWn(1).settings.volume, [Is].EqualTo(30))
        Assert.That({PlayE(1, 0, 0), PlayE(1, 0, 1), PlayCtl(1, 2)}, [Is].EqualTo({1, 4, 3}))
        Assert.That(NowFileRoot, [Is].EqualTo(pmp))
    End Sub

    <Test>
    Public Sub SavedProjectOpensAgainAndOverwriteSavesToIt()
        Dim Pmp As String = SaveTwoClipProject("round.pmp")
        AppHarness.Reset()
        Assert.That(MediaWn(0).URL, [Is].Empty)
        AppHarness.AnswerFile(Pmp)
        AppHarness.Forms.Form2.PMPファイルを開くToolStripMenuItem.PerformClick()
        AssertTwoClipProjectIsBack(Pmp)
        ' Opening a project enables overwrite. The saved text is then searched for the new
        ' volume's key.
        Assert.That(AppHarness.Forms.Form1.上書き保存ToolStripMenuItem.Enabled)
        MediaWn(0).settings.volume = 70
        AppHarness.Forms.Form1.上書き保存ToolStripMenuItem.PerformClick()
        Assert.That(File.ReadAllText(Pmp), Does.Contain("Vol=70"))
    End Sub

    <Test>
    Public Sub DamagedProjectIsRefusedAndTheCurrentOneStays()
        Dim Pmp As String = SaveTwoClipProject("damaged.pmp")
        Dim Lines As String() = File.ReadAllLines(Pmp)
        Dim PathLine As Integer = Array.FindIndex(Lines, Function(l) l.StartsWith("Path="))
        ' "1" is inserted after the first "Path=" key so that the stored path no longer matches.
        Lines(PathLine) = "Path=1" & Lines(PathLine).Substring(5)
        File.WriteAllLines(Pmp, Lines)
        AppHarness.AnswerMessage()
        LoadPMP(Pmp)
        Assert.That(AppHarness.Shown.Last(), Does.Contain("破損"))
        Assert.That(Path.GetFileName(MediaWn(1).URL), [Is].EqualTo("音声1.wav"))
        ' The refused load must not start Timer11, and the project that was open keeps its clip.
        Assert.That(AppHarness.Forms.Form1.Timer11.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub ProjectDroppedOnEitherWindowOpens()
        Dim Pmp As String = SaveTwoClipProject("dropped.pmp")
        AppHarness.Reset()
        ' The same project is dropped once onto Form1 itself and once onto Form2's pane 0, with a
        ' Reset in between.
        AppHarness.Drop(AppHarness.Forms.Form1, AppHarness.Forms.Form1, {Pmp})
        AssertTwoClipProjectIsBack(Pmp)
        AppHarness.Reset()
        AppHarness.Drop(AppHarness.Forms.Form2, PanelPic(0), {Pmp})
        AssertTwoClipProjectIsBack(Pmp)
    End Sub

    ''' <summary>Starts the program as a user does, with the given command line.</summary>
    Private Shared Function StartProgram(ByVal pmp As String) As Process
        ' UseShellExecute must be False for EnvironmentVariables to apply. The separate
        ' XDG_CONFIG_HOME gives the child its own configuration folder.
        Dim Start As New ProcessStartInfo("mono", """" & GetType(Form1).Assembly.Location & """ """ & pmp & """") With {.UseShellExecute = False}
        Start.EnvironmentVariables("XDG_CONFIG_HOME") = Path.Combine(AppHarness.Folder, "child")
        Return Process.Start(Start)
    End Function

    <Test>
    Public Sub ProjectOnTheCommandLineOpensAtTheStartAndInASecondInstance()
        Dim First As String = SaveTwoClipProject("cmdline.pmp")
        ' A second project file with a different name makes the second start visible in the window
        ' title.
        File.Copy(First, Path.Combine(AppHarness.Folder, "second.pmp"), True)
        Using Program As Process = StartProgram(First)
            Try
                ' Form2's title names the opened project.
                AppHarness.WaitFor(Function() AppHarness.XdoTool("search --name ""\[cmdline.pmp\]""") <> "", 30000)
                ' A second start hands its command line to the running program and ends.
                Using Second As Process = StartProgram(Path.Combine(AppHarness.Folder, "second.pmp"))
                    ' The second instance has to end by itself within 30 s, while the first takes
                    ' over its project.
                    Assert.That(Second.WaitForExit(30000))
                End Using
                AppHarness.WaitFor(Function() AppHarness.XdoTool("search --name ""\[second.pmp\]""") <> "", 30000)
                Assert.That(Program.HasExited, [Is].False)
            Finally
                ' The first program is killed whatever happens so that no child process outlives
                ' the test.
                Program.Kill()
            End Try
        End Using
    End Sub

    <Test>
    Public Sub ProjectDroppedWithTheRightButtonIsListedUp()
        Dim Pmp As String = SaveTwoClipProject("listed.pmp")
        AppHarness.Reset()
        ' Key state 2 is the right mouse button, which makes the drop offer a list-up instead of
        ' an open.
        AppHarness.Drop(AppHarness.Forms.Form2, PanelPic(0), {Pmp}, keyState:=2)
        Dim Listed As String() = Nothing
        AppHarness.AnswerForm(Of Form11)(Sub(f)
                                             Listed = {f.Label1.Text, f.Label2.Text, f.Label3.Text}
                                             f.Button1.PerformClick()
                                         End Sub)
        AppHarness.Forms.Form2.リストアップToolStripMenuItem.PerformClick()
        ' Two clips fill the first two labels and leave the third empty. Pane 0 stays empty
        ' because listing loads nothing.
        Assert.That(Listed, [Is].EqualTo({"p0.wav", "音声1.wav", ""}))
        Assert.That(MediaWn(0).URL, [Is].Empty)
        ' The listed project is not left open.
        File.Open(Pmp, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
    End Sub

    <Test>
    Public Sub SecondStartWithoutAProjectLeavesThePanesShown()
        AppHarness.Reset()
        ' The path names no existing project, and no cover may stay over the panes afterwards.
        AppHarness.NextInstance(Path.Combine(AppHarness.Folder, "none.pmp"))
        Assert.That(AppHarness.Forms.Form2.Panel21.Visible, [Is].False)
        Assert.That(Enumerable.Range(0, WnCount + 1).All(Function(i) PanelPic(i).Visible) And AppHarness.Forms.Form2.PictureBox1.Visible)
    End Sub

    <Test>
    Public Sub SecondStartOpensItsProjectWhateverFollowsIt()
        Dim Pmp As String = SaveTwoClipProject("handed.pmp")
        AppHarness.Reset()
        ' Whatever follows the project on the second start's command line is ignored.
        AppHarness.NextInstance(Pmp, Path.Combine(AppHarness.Folder, "notes.txt"))
        AssertTwoClipProjectIsBack(Pmp)
    End Sub

    <Test>
    Public Sub SecondStartDuringALoadLeavesTheWindowUncovered()
        Dim Pmp As String = SaveTwoClipProject("loading.pmp")
        AppHarness.Reset()
        ' The second start comes while the loader's message is up.
        Dim Covered As Boolean = True
        ' The second start is run from inside the FormMsg handler, so it arrives while the
        ' loader's message is up. Covered is read right after it.
        AppHarness.AnswerForm(Of FormMsg)(Sub(f)
                                              AppHarness.NextInstance(Pmp)
                                              Covered = AppHarness.Forms.Form2.Panel21.Visible
                                          End Sub)
        AppHarness.AnswerFile(Pmp)
        AppHarness.Forms.Form2.PMPファイルを開くToolStripMenuItem.PerformClick()
        AssertTwoClipProjectIsBack(Pmp)
        Assert.That(Covered, [Is].False)
        Assert.That(Enumerable.Range(0, WnCount + 1).All(Function(i) PanelPic(i).Visible))
    End Sub

    <Test>
    Public Sub SecondStartKeepsTheChangedProjectWhenItsSaveIsCancelled()
        Dim Pmp As String = SaveTwoClipProject("other.pmp")
        AppHarness.Reset()
        Dim Changed As String = AppHarness.MakeWav("changed.wav", 4)
        AppHarness.OpenInto(0, Changed)
        ' ChangeFrag marks the project as changed. Yes answers the save question, and the save
        ' dialog is then cancelled with Nothing.
        ChangeFrag = 1
        AppHarness.AnswerMessage(DialogResult.Yes)
        AppHarness.AnswerFile(Nothing)
        AppHarness.NextInstance(Pmp)
        AppHarness.Pump(300)
        Assert.That(MediaWn(0).URL, [Is].EqualTo(Changed))
        Assert.That(AppHarness.Forms.Form1.Timer11.Enabled Or AppHarness.Forms.Form2.Panel21.Visible, [Is].False)
        Assert.That(PanelPic(0).Visible)
    End Sub

End Class
