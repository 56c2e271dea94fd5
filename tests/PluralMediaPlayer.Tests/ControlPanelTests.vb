''' <summary>J12 sound, J13 selection, J14–J15 playback and seeking on Form1's controls.</summary>
<TestFixture>
Public Class ControlPanelTests

    ''' <summary>
    ''' Three clips of 10, 8 and 6 seconds go into panes 0–2. Pane 0's 10 s clip sets the timeline
    ''' that the seek test measures against.
    ''' </summary>
    <SetUp>
    Public Sub ThreeClips()
        AppHarness.Reset()
        AppHarness.OpenInto(0, AppHarness.MakeWav("c0.wav", 10))
        AppHarness.OpenInto(1, AppHarness.MakeWav("c1.wav", 8))
        AppHarness.OpenInto(2, AppHarness.MakeWav("c2.wav", 6))
    End Sub

    ''' <summary>
    ''' Button1 toggles playback. This waits until pane 0 is actually playing and ModePlay is 1,
    ''' because pausing or seeking before that would act on stopped players.
    ''' </summary>
    Private Shared Sub Play()
        AppHarness.Forms.Form1.Button1_Click(Nothing, EventArgs.Empty)
        AppHarness.WaitFor(Function() MediaWn(0).playState = WMPLib.WMPPlayState.wmppsPlaying And ModePlay = 1)
    End Sub

    <Test>
    Public Sub VolumeBalanceMuteAndSoloSound()
        Dim F1 = AppHarness.Forms.Form1
        ' Pressing pane 1 selects it, so the sound controls below act on it alone.
        AppHarness.Press(MediaWn(1))
        AppHarness.Scroll(F1.HScrollBar4, 20)
        ' The bar's scale is not the volume's: a bar value of 20 is expected to give volume 44.
        Assert.That(MediaWn(1).settings.volume, [Is].EqualTo(44))
        AppHarness.Scroll(F1.HScrollBar7, 5)
        Assert.That(MediaWn(1).settings.balance, [Is].EqualTo(50))
        ' Double-clicking Label2 resets both the balance and its bar to 0.
        AppHarness.Raise(F1.Label2, "OnDoubleClick", EventArgs.Empty)
        Assert.That({MediaWn(1).settings.balance, F1.HScrollBar7.Value}, [Is].EqualTo({0, 0}))
        ' Each mouse-down on CheckBox1 flips the selected pane's mute, and MuteSw and the player's
        ' own mute flag must agree after each press.
        AppHarness.Raise(F1.CheckBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        Assert.That(MuteSw(1) = 1 And MediaWn(1).settings.mute)
        AppHarness.Raise(F1.CheckBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        Assert.That(MuteSw(1) = 0 And Not MediaWn(1).settings.mute)
        ' CheckBox2 is solo: every pane but the selected one is muted, and unchecking it unmutes
        ' them.
        F1.CheckBox2.Checked = True
        Assert.That({MediaWn(0).settings.mute, MediaWn(1).settings.mute, MediaWn(2).settings.mute}, [Is].EqualTo({True, False, True}))
        F1.CheckBox2.Checked = False
        Assert.That(MediaWn(0).settings.mute, [Is].False)
    End Sub

    <Test>
    Public Sub PanesAreSelectedByPaneAndByBarAndMarkedWithCtrl()
        AppHarness.Press(MediaWn(2))
        Assert.That(SelWn, [Is].EqualTo(2))
        Assert.That(ProgressBar(2).BackColor, [Is].EqualTo(Color.DarkCyan))
        ' A bar selects its pane only once the press is followed by a mouse-up.
        AppHarness.Press(ProgressBar(1))
        AppHarness.Raise(ProgressBar(1), "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.That(SelWn, [Is].EqualTo(1))
        Cursor.Position = MediaWn(0).PointToScreen(New Point(10, 10))
        ' Ctrl is held at the system level through xdotool so the program sees a real modifier. It
        ' is released in Finally so that a failed step cannot leave Ctrl down for later tests.
        Process.Start("xdotool", "keydown ctrl").WaitForExit()
        Try
            AppHarness.Pump(200)
            AppHarness.Press(MediaWn(0))
        Finally
            Process.Start("xdotool", "keyup ctrl").WaitForExit()
            AppHarness.Pump(200)
        End Try
        ' The Ctrl-press marks pane 0 and also keeps the earlier selection, pane 1, marked. Pane 0
        ' becomes the selected pane (DarkCyan) and pane 1 shows the marked colour.
        Assert.That({CopyIndex(0), CopyIndex(1), CopyIndex(2)}, [Is].EqualTo({1, 1, 0}))
        Assert.That(AddCopyPic(0).Visible And AddCopyPic(1).Visible)
        Assert.That(ProgressBar(0).BackColor, [Is].EqualTo(Color.DarkCyan))
        Assert.That(ProgressBar(1).BackColor, [Is].EqualTo(Color.MediumTurquoise))
    End Sub

    <Test>
    Public Sub PlayPauseStopAndRestart()
        Dim F1 = AppHarness.Forms.Form1
        Play()
        AppHarness.Pump(1500)
        Assert.That(AllNowPoint, [Is].GreaterThan(0.5))
        ' A second Button1 press pauses, and the position must then stay frozen across 500 ms.
        F1.Button1_Click(Nothing, EventArgs.Empty)
        AppHarness.Pump(300)
        Assert.That(MediaWn(0).playState, [Is].EqualTo(WMPLib.WMPPlayState.wmppsPaused))
        Dim Paused As Single = AllNowPoint
        AppHarness.Pump(500)
        Assert.That(AllNowPoint, [Is].EqualTo(Paused))
        F1.Button1_Click(Nothing, EventArgs.Empty)
        AppHarness.WaitFor(Function() MediaWn(0).playState = WMPLib.WMPPlayState.wmppsPlaying)
        ' Button4 stops everything. AllNowPoint drops to −1 and Timer2 stops, so the test waits
        ' for both.
        F1.Button4_Click(Nothing, EventArgs.Empty)
        AppHarness.WaitFor(Function() AllNowPoint = -1 And Not F1.Timer2.Enabled)
        Assert.That(Enumerable.Range(0, 3).All(Function(i) MediaWn(i).playState <> WMPLib.WMPPlayState.wmppsPlaying))
        Play()
        AppHarness.Pump(1200)
        AppHarness.Forms.Form2.最初から再生ToolStripMenuItem.PerformClick()
        AppHarness.Pump(300)
        ' After 1.2 s of playing, restarting from the beginning must bring the position back below
        ' 0.8 s.
        Assert.That(AllNowPoint, [Is].LessThan(0.8))
    End Sub

    <Test>
    Public Sub SeekWithTheBarTheKeysAndTheChapters()
        Dim F1 = AppHarness.Forms.Form1
        Play()
        ' A scroll bar's highest reachable value is Maximum − LargeChange + 1, so half of it lands
        ' near 5 s on the 10 s timeline. The range up to 7 s allows for playback continuing.
        AppHarness.Scroll(F1.HScrollBar2, (F1.HScrollBar2.Maximum - F1.HScrollBar2.LargeChange + 1) \ 2)
        AppHarness.Pump(600)
        Assert.That(AllNowPoint, [Is].InRange(4.5, 7))
        Assert.That(MediaWn(0).Ctlcontrols.currentPosition, [Is].InRange(4.5, 7))
        ' KeyFord and PitchRoll are set directly so that one Right key press steps 2 s.
        KeyFord = Keys.Right
        PitchRoll = 2
        Dim Before As Single = AllNowPoint
        AppHarness.Raise(F1, "OnKeyDown", New KeyEventArgs(Keys.Right))
        Assert.That(AllNowPoint, [Is].EqualTo(Before + 2).Within(0.3))
        AppHarness.Pump(300)
        ' The chapters are the markers and the clips' starts: back to the Set marker in the
        ' middle, back to the start, on to the Set marker again.
        F1.Button11_Click(Nothing, EventArgs.Empty)
        Assert.That(AllNowPoint, [Is].EqualTo(5))
        AppHarness.Pump(200)
        F1.Button11_Click(Nothing, EventArgs.Empty)
        Assert.That(AllNowPoint, [Is].EqualTo(0))
        ' From 3.5 s, within the sync tolerance of the Set marker, the panes go there too.
        ZR = 3
        ' 35 % of the reachable range is 3.5 s on the 10 s timeline, within ZR of the Set marker
        ' at 5.
        AppHarness.Scroll(F1.HScrollBar2, (F1.HScrollBar2.Maximum - F1.HScrollBar2.LargeChange + 1) * 35 \ 100)
        AppHarness.Pump(300)
        F1.Button10.PerformClick()
        Assert.That(AllNowPoint, [Is].EqualTo(SetPoint).And.EqualTo(5))
        AppHarness.Pump(300)
        ' The player only catches up with the timeline after pumping, so its position is read
        ' later.
        Assert.That(MediaWn(0).Ctlcontrols.currentPosition, [Is].GreaterThanOrEqualTo(5))
    End Sub

End Class
