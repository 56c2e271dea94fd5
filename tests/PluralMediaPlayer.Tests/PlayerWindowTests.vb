''' <summary>Form2's own jobs: its pane menu, its bar, its background menu, drops and closing.</summary>
<TestFixture>
Public Class PlayerWindowTests

    <SetUp>
    Public Sub EmptyProject()
        AppHarness.Reset()
    End Sub

    <Test>
    Public Sub PaneMenuOpensMediaIntoThePressedPane()
        Dim Wav As String = AppHarness.MakeWav("menu.wav", 5)
        ' A right press selects pane 3, so the menu item that follows loads into it. AnswerFile
        ' answers the open dialog that the item shows.
        AppHarness.Press(MediaWn(3), MouseButtons.Right)
        Assert.That(SelWn, [Is].EqualTo(3))
        AppHarness.AnswerFile(Wav)
        AppHarness.Forms.Form2.動画を登録ToolStripMenuItem.PerformClick()
        ' Loading is done when DontClick is back to 0 and the 5 s length is known.
        AppHarness.WaitFor(Function() DontClick = 0 And PlayCtl(3, 2) = 5)
        Assert.That(MediaWn(3).URL, [Is].EqualTo(Wav))
    End Sub

    <Test>
    Public Sub BarButtonsPlayAndStop()
        AppHarness.OpenInto(0, AppHarness.MakeWav("bar.wav", 8))
        Dim F2 = AppHarness.Forms.Form2
        ' The bar shows when the mouse reaches the window's bottom edge.
        AppHarness.Raise(F2.PictureBox5, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 0, 0))
        ' The bar panel appears in response to that move.
        Assert.That(F2.Panel1.Visible)
        F2.Button1.PerformClick()
        ' Button2 becomes enabled only once playback runs, and stopping disables it again.
        AppHarness.WaitFor(Function() MediaWn(0).playState = WMPLib.WMPPlayState.wmppsPlaying And F2.Button2.Enabled)
        F2.Button2.PerformClick()
        AppHarness.Pump(200)
        Assert.That(MediaWn(0).playState, [Is].Not.EqualTo(WMPLib.WMPPlayState.wmppsPlaying))
        Assert.That(F2.Button2.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub BackgroundMenuSwitchesToFullScreen()
        Dim F2 = AppHarness.Forms.Form2
        ' Full screen from Form2's own menu shows the same border and symbol as from Form1, with
        ' Timer2 running.
        F2.全画面モード切換えToolStripMenuItem.PerformClick()
        Try
            Assert.That(F2.FormBorderStyle, [Is].EqualTo(FormBorderStyle.None))
            Assert.That(F2.Button3.Text, [Is].EqualTo("◇"))
            Assert.That(F2.Timer2.Enabled)
        Finally
            ' Full screen is left even if an assert fails.
            AppHarness.LeaveFullScreen()
        End Try
    End Sub

    <Test>
    Public Sub FileDroppedOnAPaneLoadsIntoThatPane()
        Dim Wav As String = AppHarness.MakeWav("drop.wav", 4)
        ' The drop is aimed at pane 2's panel, and the file must load into that pane, not into the
        ' selected one.
        AppHarness.Drop(AppHarness.Forms.Form2, PanelPic(2), {Wav})
        AppHarness.WaitFor(Function() DontClick = 0 And PlayCtl(2, 2) = 4)
        Assert.That(MediaWn(2).URL, [Is].EqualTo(Wav))
    End Sub

    <Test>
    Public Sub ClosingThePlayerWindowEndsTheProgramAndWritesItsState()
        ' The state file is deleted first so that its presence proves it was written on close.
        Dim StateFile As String = Path.Combine(AppFolder, "State.ini")
        File.Delete(StateFile)
        Dim F1 = AppHarness.Forms.Form1
        AppHarness.Forms.Form2.Close()
        AppHarness.Pump(100)
        ' Closing Form2 disposes Form1 as well. Restart brings the program back for later tests.
        Assert.That(F1.IsDisposed)
        Assert.That(File.Exists(StateFile))
        AppHarness.Restart()
    End Sub

End Class
