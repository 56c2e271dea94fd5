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
    End Sub

End Class
