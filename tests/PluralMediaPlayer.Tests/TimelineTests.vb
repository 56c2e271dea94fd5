''' <summary>J16 markers, J17 shifting a pane, J18 align and fit, J19 ranges and repeats, J20 and J21 shown panes.</summary>
<TestFixture>
Public Class TimelineTests

    ''' <summary>
    ''' Form1 of the current run, set in each SetUp after Reset.
    ''' </summary>
    Private F1 As Form1

    ''' <summary>Two clips: 10 s from 0, and 6 s shifted to 3 with the selected pane's shift box.</summary>
    <SetUp>
    Public Sub TwoClips()
        AppHarness.Reset()
        F1 = AppHarness.Forms.Form1
        AppHarness.OpenInto(0, AppHarness.MakeWav("t0.wav", 10))
        AppHarness.OpenInto(1, AppHarness.MakeWav("t1.wav", 6))
        ' Pressing pane 1 selects it, so the shift box below moves t1. Its span becomes 3 to 9,
        ' while t0 spans 0 to 10.
        AppHarness.Press(MediaWn(1))
        F1.NumericUpDown1.Value = 3
    End Sub

    <Test>
    Public Sub ShiftBoxMovesTheSelectedPane()
        ' AllEn is the latest clip end, max(0+10, 3+6) = 10.
        Assert.That({ShiftPoint(0), ShiftPoint(1), AllEn}, [Is].EqualTo({0, 3, 10}))
        Assert.That(ProgressBar(1).Left, [Is].GreaterThan(ProgressBar(0).Left))
    End Sub

    <Test>
    Public Sub MarkersAreTypedJumpedToMovedToThePlayheadAndSnapped()
        F1.NumericUpDown2.Value = 2
        F1.NumericUpDown4.Value = 8
        ' Set comes out at 5, midway between Start 2 and End 8.
        Assert.That({StPoint, EnPoint, SetPoint}, [Is].EqualTo({2, 8, 5}))
        ' Button8 moves the playhead to Start (2) and Button7 moves it to End (8). Button9 then
        ' moves it to Set (5), and Button5 moves Start to the playhead.
        F1.Button8_Click_1(Nothing, EventArgs.Empty)
        Assert.That(AllNowPoint, [Is].EqualTo(2))
        F1.Button7_Click(Nothing, EventArgs.Empty)
        Assert.That(AllNowPoint, [Is].EqualTo(8))
        F1.Button9_Click(Nothing, EventArgs.Empty)
        F1.Button5_Click(Nothing, EventArgs.Empty)
        Assert.That(StPoint, [Is].EqualTo(5))
        ' 広げる on the end marker snaps it to the next clip end (t1 ends at 9); on the start
        ' marker, back to the latest clip start (t1 starts at 3).
        F1.右にシークToolStripMenuItem.PerformClick()
        Assert.That(EnPoint, [Is].EqualTo(9))
        F1.右へ移動ToolStripMenuItem.PerformClick()
        Assert.That(StPoint, [Is].EqualTo(3))
        F1.左に移動ToolStripMenuItem.PerformClick()
        ' Moving the end marker left from 9 lands on 3, where t1 starts and where Start now is.
        Assert.That(EnPoint, [Is].EqualTo(3))
        ' Maximum - LargeChange + 1 is the highest value a user can scroll to. A tenth of it maps
        ' to a tenth of the 10 s timeline, so Start should be near 1 s, with 0.05 allowed for
        ' integer rounding.
        AppHarness.Scroll(F1.HScrollBar3, (F1.HScrollBar3.Maximum - F1.HScrollBar3.LargeChange + 1) \ 10)
        Assert.That(StPoint, [Is].EqualTo(1).Within(0.05))
    End Sub

    <Test>
    Public Sub MarkerPressedTwiceInPlaceSnapsToAClipEdge()
        F1.NumericUpDown2.Value = 2
        F1.NumericUpDown4.Value = 8
        ' Each marker is pressed twice without moving. The doubled presses snap Start from 2 to 3
        ' (t1's start) and End from 8 to 9 (t1's end).
        For Each Marker As PictureBox In {F1.PictureBox4, F1.PictureBox4, F1.PictureBox2, F1.PictureBox2}
            AppHarness.Raise(Marker, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 3, 5, 0))
            AppHarness.Raise(Marker, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 3, 5, 0))
        Next
        Assert.That({StPoint, EnPoint}, [Is].EqualTo({3, 9}))
    End Sub

    <Test>
    Public Sub SetMarkerDraggedWithTheMouseStaysWhereItIsDropped()
        ' The markers are shown again once the timeline has played; a pause keeps them.
        F1.Button1_Click(Nothing, EventArgs.Empty)
        ' Waiting for ModePlay 1 before the second click makes that click a pause of a running
        ' play.
        AppHarness.WaitFor(Function() ModePlay = 1)
        F1.Button1_Click(Nothing, EventArgs.Empty)
        AppHarness.Pump(200)
        Dim Marker As PictureBox = F1.PictureBox3
        Dim Before As Single = SetPoint
        ' The grab point is the marker's horizontal centre and upper quarter.
        Dim Start As Point = Marker.PointToScreen(New Point(Marker.Width \ 2, Marker.Height \ 4))
        AppHarness.MouseDrag(Start, Start + New Size(60, 0))
        Assert.That(Marker.Visible)
        ' The expected move converts 60 px into seconds, using the timeline span over the client
        ' width minus 69. A 10 s timeline on a 1069 px client gives 60*10/1000 = 0.6 s, checked
        ' within 0.3.
        Assert.That(SetPoint, [Is].EqualTo(Before + 60 * (AllEn - AllSt) / (F1.ClientSize.Width - 69)).Within(0.3))
        ' The Set box shows the marker rounded to one decimal.
        Assert.That(F1.NumericUpDown3.Value, [Is].EqualTo(Math.Round(CDec(SetPoint), 1)))
    End Sub

    <Test>
    Public Sub MarkerBoxesShowTheirValues()
        F1.プロフェッショナルToolStripMenuItem.PerformClick()
        Try
            F1.NumericUpDown3.Value = 8
            ' The pump gives the box time to repaint before its pixels are read from the screen.
            AppHarness.Pump(300)
            Dim Box As NumericUpDown = F1.NumericUpDown3
            ' The area skips a 2 px border and about 20 px of spin buttons, leaving only the text
            ' region.
            Dim Area As Rectangle = Box.RectangleToScreen(New Rectangle(2, 2, Box.Width - 22, Box.Height - 4))
            Using Shot As New Bitmap(Area.Width, Area.Height), g As Graphics = Graphics.FromImage(Shot)
                g.CopyFromScreen(Area.Location, Point.Empty, Area.Size)
                ' A darkest pixel with brightness under 0.5 means dark text was drawn in the box.
                Dim Darkest As Single = Enumerable.Range(0, Area.Width * Area.Height).Min(Function(i) Shot.GetPixel(i Mod Area.Width, i \ Area.Width).GetBrightness())
                Assert.That(Darkest, [Is].LessThan(0.5F))
            End Using
        Finally
            F1.シンプルToolStripMenuItem.PerformClick()
        End Try
    End Sub

    <Test>
    Public Sub FirstTickAfterTheTimerRestedAddsOneTick()
        ' The timer rests while nothing plays: the first tick of a play comes long after the last.
        AppHarness.WaitFor(Function()
                               ' The rest is the time since the last tick stored in TimerFit(0).
                               Dim Rest As Double = (Date.Now - TimerFit(0)).TotalMilliseconds
                               ' The wait ends when the timer has rested over 1.3 s and the rest
                               ' is 300 to 600 ms past a whole second. The rest is then well over
                               ' one second and not near a whole number of seconds.
                               Return Rest > 1300 And Rest Mod 1000 > 300 And Rest Mod 1000 < 600
                           End Function)
        Dim LastTick As Date = TimerFit(0)
        F1.Button1_Click(Nothing, EventArgs.Empty)
        ' The first tick after Play is detected by TimerFit(0) changing.
        AppHarness.WaitFor(Function() TimerFit(0) <> LastTick)
        Dim Advanced As Single = AllNowPoint - StPoint
        F1.Button4_Click(Nothing, EventArgs.Empty)
        ' An advance under 0.2 s shows that the tick moved the playhead by about one tick, not by
        ' the whole rest.
        Assert.That(Advanced, [Is].LessThan(0.2))
    End Sub

    <Test>
    Public Sub RepeatKeepsThePlayheadBetweenStartAndRepeat()
        F1.NumericUpDown2.Value = 1
        F1.NumericUpDown4.Value = 2.5D
        ' CheckBox3 turns on repeat, so play should loop between Start at 1 and the marker at 2.5.
        F1.CheckBox3.Checked = True
        F1.Button1_Click(Nothing, EventArgs.Empty)
        Dim Seen As New List(Of Single)
        For i = 1 To 30
            AppHarness.Pump(100)
            Seen.Add(AllNowPoint)
        Next
        F1.Button4_Click(Nothing, EventArgs.Empty)
        F1.CheckBox3.Checked = False
        ' The first five samples (0.5 s) are skipped as start-up. The rest must stay between 1 and
        ' 2.5, with a 0.1 s margin on each side.
        Assert.That(Seen.Skip(5), [Is].All.InRange(0.9, 2.9))
        ' A minimum below 1.6 shows the playhead came back near Start during the 3 s of sampling.
        Assert.That(Seen.Skip(5).Min(), [Is].LessThan(1.6))
    End Sub

    <Test>
    Public Sub PaneIsShiftedByDraggingAndDoubleClickingItsBar()
        ' Bars move while the timeline plays or is paused.
        F1.Button1_Click(Nothing, EventArgs.Empty)
        AppHarness.WaitFor(Function() ModePlay = 1)
        F1.Button1_Click(Nothing, EventArgs.Empty)
        AppHarness.Pump(200)
        Dim Bar As PictureBox = ProgressBar(1)
        ' This is pixels per second across the client width minus 68. For example, 1068 px over
        ' the 10 s timeline gives 100 px/s.
        Dim PixelsPerSecond As Single = (F1.ClientSize.Width - 68) / (AllEn - AllSt)
        AppHarness.Raise(Bar, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
        ' Releasing 2 s worth of pixels to the left of the press moves t1 from 3 to about 1.
        AppHarness.Raise(Bar, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 10 - CInt(2 * PixelsPerSecond), 5, 0))
        Assert.That(ShiftPoint(1), [Is].EqualTo(1).Within(0.2))
        ' A double-click on the bar's left third puts the pane's start on the Start marker.
        F1.NumericUpDown2.Value = 2
        ' The move to x=2 puts the pointer in the bar's left third before the double-click.
        AppHarness.Raise(Bar, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 2, 5, 0))
        AppHarness.Raise(Bar, "OnDoubleClick", EventArgs.Empty)
        Assert.That(ShiftPoint(1), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub PaneIsShiftedOntoAMarkerAndAllStartsAreAligned()
        F1.Button9_Click(Nothing, EventArgs.Empty)
        ' The playhead at the Set marker (5) is 2 s into t1; shifting it onto the Start marker
        ' (0) starts t1 2 s before the timeline, so the timeline is rebased.
        F1.Button12_Click(Nothing, EventArgs.Empty)
        Assert.That({ShiftPoint(0), ShiftPoint(1)}, [Is].EqualTo({2, 0}))
        F1.全動画のシフトをクリアToolStripMenuItem.PerformClick()
        ' Clearing all shifts puts both clips back at 0 and the markers back over the whole 10 s.
        Assert.That({ShiftPoint(0), ShiftPoint(1), StPoint, EnPoint}, [Is].EqualTo({0, 0, 0, 10}))
    End Sub

    <Test>
    Public Sub RangeFitsThePartAllPanesPlay()
        F1.再生範囲をフィットToolStripMenuItem.PerformClick()
        ' t0 plays from 0 to 10 and t1 from 3 to 9, so the span both play is 3 to 9.
        Assert.That({StPoint, EnPoint}, [Is].EqualTo({3, 9}))
    End Sub

    <Test>
    Public Sub RepeatCountAndClearedRangesSetThePaneLength()
        SelWn = 1
        F1.NumericUpDown5.Value = 3
        ' Three repeats of the 6 s clip give a length of 18.
        F1.Button16_Click(Nothing, EventArgs.Empty)
        Assert.That(PlayCtl(1, 2), [Is].EqualTo(18))
        PlayE(1, 0, 0) = 1
        PlayE(1, 0, 1) = 2
        ' A 1 to 2 range is set directly, and PlayESumSet recomputes the pane from it before the
        ' clear.
        PlayESumSet(1)
        F1.クリアToolStripMenuItem.PerformClick()
        ' Clearing restores the whole clip, 0 to 6, and the repeats keep the length at 3*6 = 18.
        Assert.That({PlayE(1, 0, 0), PlayE(1, 0, 1), PlayCtl(1, 2)}, [Is].EqualTo({0, 6, 18}))
    End Sub

    <Test>
    Public Sub OnlyPlayingPanesAreShownWhileAsked()
        F1.CheckBox4.Checked = True
        Try
            F1.Button1_Click(Nothing, EventArgs.Empty)
            ' At the start only t0 plays; t1 starts at 3 s.
            AppHarness.WaitFor(Function() PanelPic(0).Visible And Not PanelPic(1).Visible, 2500)
            F1.Button4_Click(Nothing, EventArgs.Empty)
        Finally
            F1.CheckBox4.Checked = False
        End Try
        AppHarness.Pump(300)
        ' Once the option is off, both panes are shown again.
        Assert.That(PanelPic(0).Visible And PanelPic(1).Visible)
    End Sub

    <Test>
    Public Sub PanesAreHiddenAndShownAgain()
        ' Pane 2 has no media; pressing it makes it the selected pane.
        AppHarness.Press(MediaWn(2))
        F1.選択ウィンドウを表示非表示ToolStripMenuItem.PerformClick()
        Assert.That(HideWin(2) = 0 And Not PanelPic(2).Visible)
        F1.全ウィンドウを表示ToolStripMenuItem.PerformClick()
        Assert.That(Enumerable.Range(0, WnCount + 1).All(Function(i) PanelPic(i).Visible))
        F1.未登録ウィンドウを非表示ToolStripMenuItem.PerformClick()
        ' Only panes 0 and 1 hold clips, so the expected visibility is true for i < 2 and false
        ' after that.
        Assert.That(Enumerable.Range(0, WnCount + 1).Select(Function(i) PanelPic(i).Visible), [Is].EqualTo(Enumerable.Range(0, WnCount + 1).Select(Function(i) i < 2)))
    End Sub

End Class
