''' <summary>J4 reset, J9 change and close a pane's media, J10 rename its file.</summary>
<TestFixture>
Public Class PaneMediaTests

    <SetUp>
    Public Sub TwoClips()
        AppHarness.Reset()
        AppHarness.OpenInto(0, AppHarness.MakeWav("pane0.wav", 6))
        AppHarness.OpenInto(1, AppHarness.MakeWav("pane1.wav", 4))
    End Sub

    <Test>
    Public Sub ResetEmptiesEveryPane()
        AppHarness.Reset()
        Assert.That(Enumerable.Range(0, 18).All(Function(i) MediaWn(i).URL = "" And HideWin(i) = 1))
        Assert.That(NowFileName, [Is].Empty)
        Assert.That(ProgressBar(0).Visible, [Is].False)
    End Sub

    <Test>
    Public Sub ChangeReplacesAndCloseEmptiesTheSelectedPane()
        Dim Other As String = AppHarness.MakeWav("other.wav", 9)
        SelWn = 0
        AppHarness.AnswerFile(Other)
        AppHarness.Forms.Form1.動画を変更ToolStripMenuItem.PerformClick()
        AppHarness.WaitFor(Function() DontClick = 0 And PlayCtl(0, 2) = 9)
        Assert.That(MediaWn(0).URL, [Is].EqualTo(Other))
        SelWn = 1
        AppHarness.Forms.Form1.動画を削除ToolStripMenuItem.PerformClick()
        Assert.That(MediaWn(1).URL, [Is].Empty)
        Assert.That(ProgressBar(1).Visible, [Is].False)
        ' Changed while it is the only one, the pane and the markers stay on the timeline.
        SelWn = 0
        AppHarness.AnswerFile(AppHarness.MakeWav("only.wav", 4))
        AppHarness.Forms.Form1.動画を変更ToolStripMenuItem.PerformClick()
        AppHarness.WaitFor(Function() DontClick = 0 And PlayCtl(0, 2) = 4)
        Assert.That({ShiftPoint(0), StPoint, EnPoint, SetPoint}, [Is].All.GreaterThanOrEqualTo(0))
    End Sub

    <Test>
    Public Sub RenameMovesTheFileAndThePaneFollows()
        Dim Renamed As String = Path.Combine(AppHarness.Folder, "renamed.wav")
        File.Delete(Renamed)
        Dim Before As String = MediaWn(1).URL
        SelWn = 1
        AppHarness.AnswerFile(Renamed)
        AppHarness.Forms.Form2.ToolStripMenuItem3.PerformClick()
        Assert.That(File.Exists(Renamed) And Not File.Exists(Before))
        Assert.That(MediaWn(1).URL, [Is].EqualTo(Renamed))
        Assert.That(AppHarness.Forms.Form1.TextBox1.Text, [Is].EqualTo("renamed.wav"))
        ' A name that is taken is overwritten once the dialog has asked.
        Dim Taken As String = AppHarness.MakeWav("taken.wav", 1)
        Dim Moved As Long = New FileInfo(MediaWn(0).URL).Length
        SelWn = 0
        AppHarness.AnswerFile(Taken)
        AppHarness.AnswerMessage(DialogResult.Yes)
        AppHarness.Forms.Form2.ToolStripMenuItem3.PerformClick()
        Assert.That(MediaWn(0).URL, [Is].EqualTo(Taken))
        Assert.That(New FileInfo(Taken).Length, [Is].EqualTo(Moved))
    End Sub

End Class

''' <summary>J31 moving the loaded files to another folder; J37 ending the program from the menu.</summary>
<TestFixture>
Public Class MoveAndExitTests

    <Test>
    Public Sub LoadedFilesMoveToAnotherFolderAndThePanesFollow()
        AppHarness.Reset()
        AppHarness.OpenInto(0, AppHarness.MakeWav("move0.wav", 5))
        AppHarness.OpenInto(1, AppHarness.MakeWav("move1.wav", 4))
        Dim Target As String = Directory.CreateDirectory(Path.Combine(AppHarness.Folder, "moved")).FullName
        PathMovSend = Target
        AppHarness.Answer(Function(f)
                              Dim Ok = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "OK")
                              If Ok Is Nothing Then Return False
                              Ok.PerformClick()
                              Return True
                          End Function)
        AppHarness.Forms.Form1.動画の一括移動ToolStripMenuItem.PerformClick()
        AppHarness.WaitFor(Function() Not AppHarness.Forms.Form1.Timer14.Enabled And Not AppHarness.Forms.Form1.Timer11.Enabled And MediaWn(1).URL <> "", 20000)
        Assert.That(File.Exists(Path.Combine(Target, "move0.wav")) And Not File.Exists(Path.Combine(AppHarness.Folder, "move0.wav")))
        Assert.That({MediaWn(0).URL, MediaWn(1).URL}, [Is].EqualTo({Path.Combine(Target, "move0.wav"), Path.Combine(Target, "move1.wav")}))
    End Sub

    <Test>
    Public Sub ExitFromTheMenuAsksAboutChangesAndEnds()
        AppHarness.Reset()
        AppHarness.OpenInto(0, AppHarness.MakeWav("exit.wav", 3))
        ChangeFrag = 1
        Dim F1 = AppHarness.Forms.Form1
        AppHarness.AnswerMessage(DialogResult.Cancel)
        F1.終了ToolStripMenuItem.PerformClick()
        Assert.That(F1.IsDisposed, [Is].False)
        AppHarness.AnswerMessage(DialogResult.No)
        F1.終了ToolStripMenuItem.PerformClick()
        Assert.That(F1.IsDisposed)
        AppHarness.Restart()
    End Sub

End Class

''' <summary>J11: a pane's media handed to the system's handler for it.</summary>
<TestFixture>
Public Class OtherApplicationTests

    ''' <summary>
    ''' Mono's shell start runs no handler for a data file (it answers "access denied"), so here
    ''' the program tells the user the file could not be opened; on Windows the player opens it.
    ''' </summary>
    <Test>
    Public Sub MediaIsHandedToTheSystemFromBothWindows()
        AppHarness.Reset()
        AppHarness.OpenInto(0, AppHarness.MakeWav("other.wav", 3))
        For Each Item In {AppHarness.Forms.Form1.この動画をメディアプレーヤーで開くToolStripMenuItem, AppHarness.Forms.Form2.この動画を他のアプリケーションで再生ToolStripMenuItem}
            Dim Count As Integer = AppHarness.Shown.Count
            AppHarness.AnswerMessage()
            Item.PerformClick()
            Assert.That(AppHarness.Shown.Count, [Is].EqualTo(Count + 1))
            Assert.That(AppHarness.Shown.Last(), Does.Contain("開く事ができませんでした"))
        Next
    End Sub

End Class
