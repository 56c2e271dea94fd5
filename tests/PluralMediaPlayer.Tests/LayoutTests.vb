''' <summary>J23 layout modes, J24 the window position editor, J25 full screen, J26 modes, J27 undo.</summary>
<TestFixture>
Public Class LayoutTests

    ''' <summary>
    ''' F1 is set in SetUp after Reset and is shared by the tests and TearDown.
    ''' </summary>
    Private F1 As Form1

    ''' <summary>
    ''' Pro mode is switched on before the clips load, so the pro-only controls checked below are
    ''' present.
    ''' </summary>
    <SetUp>
    Public Sub TwoClipsInProMode()
        AppHarness.Reset()
        F1 = AppHarness.Forms.Form1
        F1.プロフェッショナルToolStripMenuItem.PerformClick()
        AppHarness.OpenInto(0, AppHarness.MakeWav("l0.wav", 10))
        AppHarness.OpenInto(1, AppHarness.MakeWav("l1.wav", 6))
    End Sub

    ''' <summary>
    ''' Rows layout and simple mode are restored however a test ended, so the next test starts from
    ''' them.
    ''' </summary>
    <TearDown>
    Public Sub BackToRows()
        F1.RadioButton1.Checked = True
        F1.シンプルToolStripMenuItem.PerformClick()
    End Sub

    <Test>
    Public Sub SimpleModeHidesTheProControlsAndLaysPanesInRows()
        ' Pro mode shows GroupBox6 and NumericUpDown2. Switching to simple mode sets ModeCtl to 0
        ' and must hide both.
        Assert.That(F1.GroupBox6.Visible And F1.NumericUpDown2.Visible)
        F1.RadioButton2.Checked = True
        Assert.That(SetSizeMode, [Is].EqualTo(0))
        F1.シンプルToolStripMenuItem.PerformClick()
        Assert.That(ModeCtl, [Is].EqualTo(0))
        Assert.That(F1.GroupBox6.Visible Or F1.NumericUpDown2.Visible, [Is].False)
    End Sub

    <Test>
    Public Sub LayoutModesPlaceThePanes()
        F1.RadioButton1.Checked = True
        ' Pane 1's bounds in rows mode are kept so that returning to rows can be checked pixel for
        ' pixel.
        Dim Rows As Rectangle = PanelPic(1).Bounds
        F1.RadioButton2.Checked = True
        Assert.That(SetSizeMode, [Is].EqualTo(0))
        F1.RadioButton3.Checked = True
        Assert.That(SetSizeMode, [Is].EqualTo(2))
        ' Only custom layout, SetSizeMode 2, shows PictureBox3 and enables the position editor's
        ' item.
        Assert.That(AppHarness.Forms.Form2.PictureBox3.Visible And AppHarness.Forms.Form2.ToolStripMenuItem8.Enabled)
        F1.RadioButton1.Checked = True
        Assert.That(PanelPic(1).Bounds, [Is].EqualTo(Rows))
        Assert.That(AppHarness.Forms.Form2.ToolStripMenuItem8.Enabled, [Is].False)
    End Sub

    ''' <summary>Drags a box of the editor's canvas by (dx, dy) pixels with the real mouse.</summary>
    Private Shared Sub Drag(ByVal box As Control, ByVal dx As Integer, ByVal dy As Integer)
        ' The drag starts at the box's centre in screen coordinates. MouseDrag moves the real
        ' pointer, so the box must be on screen.
        Dim Start As Point = box.PointToScreen(New Point(box.Width \ 2, box.Height \ 2))
        AppHarness.MouseDrag(Start, Start + New Size(dx, dy))
    End Sub

    <Test>
    Public Sub PositionEditorMovesAPaneOnOkAndPutsItBackOnCancel()
        ' Both values are filled inside the Form9 handler. Until then they hold 0, since Nothing
        ' is 0 for a Single.
        Dim Before As Single = Nothing
        Dim WidthBefore As Single = Nothing
        ' The handler must be registered before the menu click below opens Form9, because it runs
        ' while the form is up.
        AppHarness.AnswerForm(Of Form9)(Sub(f)
                                            Before = CstWnLoc(0, 0)
                                            WidthBefore = CstWnLoc(0, 2)
                                            Drag(CamPanel(0), 40, 20)
                                            ' A click shows the box's handles; the right edge's handle widens it.
                                            Drag(CamPanel(0), 0, 0)
                                            Drag(DrPic(1), 30, 0)
                                            ' Button1 accepts the edit, and the asserts read the
                                            ' new left edge and width from CstWnLoc columns 0 and
                                            ' 2.
                                            f.Button1.PerformClick()
                                        End Sub)
        AppHarness.Forms.Form2.ToolStripMenuItem8.PerformClick()
        Assert.That(SetSizeMode, [Is].EqualTo(2))
        Assert.That(CstWnLoc(0, 0), [Is].GreaterThan(Before))
        Assert.That(CstWnLoc(0, 2), [Is].GreaterThan(WidthBefore))
        ' The accepted values are kept. Cancelling the next edit with Button2 must leave both the
        ' stored location and the real panel where they were.
        Dim Moved As Single = CstWnLoc(0, 0)
        Dim MovedLeft As Integer = PanelPic(0).Left
        AppHarness.AnswerForm(Of Form9)(Sub(f)
                                            Drag(CamPanel(0), 30, 0)
                                            f.Button2.PerformClick()
                                        End Sub)
        AppHarness.Forms.Form2.ToolStripMenuItem8.PerformClick()
        Assert.That({CstWnLoc(0, 0), PanelPic(0).Left}, [Is].EqualTo({Moved, MovedLeft}))
        ' Neither window may stay disabled once the editor has closed.
        Assert.That(F1.Enabled And AppHarness.Forms.Form2.Enabled)
    End Sub

    <Test>
    Public Sub FitSizeScalesTheLongerSideOfTheShownPanes()
        ' Canvas and Panel are captured inside the handler because Button2 then cancels and
        ' discards the fitted layout.
        Dim Canvas, Panel As Size
        AppHarness.AnswerForm(Of Form9)(Sub(f)
                                            ' The panes make a tall band far to the right: 4000 wide, 30000 high.
                                            For i = 0 To WnCount
                                                CstWnLoc(i, 0) = 50000 + 2000 * (i Mod 2)
                                                CstWnLoc(i, 1) = 0
                                                CstWnLoc(i, 2) = 2000
                                                CstWnLoc(i, 3) = 30000
                                            Next
                                            f.ピッタリサイズToolStripMenuItem.PerformClick()
                                            Canvas = New Size(MainCamX, MainCamY)
                                            Panel = f.Panel19.Size
                                            f.Button2.PerformClick()
                                        End Sub)
        AppHarness.Forms.Form2.ToolStripMenuItem8.PerformClick()
        ' The longer side, 30000 high, is scaled to 65535. The width follows as 4000 × 65535 /
        ' 30000 = 8738.
        Assert.That(Canvas, [Is].EqualTo(New Size(8738, 65535)))
        ' The editor's panel keeps the canvas's aspect ratio to within one pixel.
        Assert.That(Panel.Width, [Is].EqualTo(Panel.Height * 8738 / 65535).Within(1))
    End Sub

    <Test>
    Public Sub MarkedPaneGoesToTheFrontAndToTheBack()
        ' Front and back ordering is checked in custom layout. Pressing pane 1 makes it the pane
        ' the menu items act on.
        F1.RadioButton3.Checked = True
        AppHarness.Press(MediaWn(1))
        AppHarness.Forms.Form2.ToolStripMenuItem10.PerformClick()
        Assert.That(CstWnTopMost(1), [Is].EqualTo(0))
        AppHarness.Forms.Form2.ToolStripMenuItem11.PerformClick()
        ' Sending the pane to the front gives it CstWnTopMost 0, and sending it to the back gives
        ' it WindowCount.
        Assert.That(CstWnTopMost(1), [Is].EqualTo(WindowCount))
    End Sub

    <Test>
    Public Sub F8AndTheMenuSwitchToFullScreenAndEscAndTheMenuBack()
        Dim F2 = AppHarness.Forms.Form2
        Try
            AppHarness.Raise(F1, "OnKeyDown", New KeyEventArgs(Keys.F8))
            ' Full screen is seen in Form2's border and Button3's symbol. F8 and Esc go through
            ' Form1's key handler.
            Assert.That(F2.FormBorderStyle, [Is].EqualTo(FormBorderStyle.None))
            Assert.That(F2.Button3.Text, [Is].EqualTo("◇"))
            AppHarness.Raise(F1, "OnKeyDown", New KeyEventArgs(Keys.Escape))
            Assert.That({F2.FormBorderStyle, F2.Button3.Text}, [Is].EqualTo({FormBorderStyle.Sizable, "□"}))
            F1.全画面モード切替えToolStripMenuItem.PerformClick()
            Assert.That(F2.FormBorderStyle, [Is].EqualTo(FormBorderStyle.None))
            F1.全画面モード切替えToolStripMenuItem.PerformClick()
            Assert.That({F2.FormBorderStyle, F2.Button3.Text}, [Is].EqualTo({FormBorderStyle.Sizable, "□"}))
        Finally
            ' A failed assert must not leave Form2 in full screen for later tests.
            AppHarness.LeaveFullScreen()
        End Try
    End Sub

    ''' <summary>Waits until the undo history has taken the last change.</summary>
    Private Sub Settled()
        ' While Timer13 runs, the last change is not yet in the history. Waiting here keeps each
        ' change a separate undo step.
        AppHarness.WaitFor(Function() Not F1.Timer13.Enabled)
    End Sub

    <Test>
    Public Sub UndoAndRedoAShiftAVolumeAndALayout()
        ' Three changes are made in order (shift, volume, layout) so that each undo can be checked
        ' against the most recent one.
        F1.RadioButton1.Checked = True
        Settled()
        AppHarness.AnswerForm(Of Form12)(Sub(f)
                                             ' Form12 is answered with 4, and the asserts read it
                                             ' back as pane 1's shift.
                                             f.NumericUpDown2.Value = 4
                                             f.Button1.PerformClick()
                                         End Sub)
        F1.シフト位置を数値で指定ToolStripMenuItem.PerformClick()
        Settled()
        AppHarness.Press(MediaWn(1))
        Dim VolumeBefore As Integer = MediaWn(1).settings.volume
        ' Bar 20 gives volume 44, so bar 10 gives 22. If the volume is already 22, bar 20 is used
        ' instead so that the change is real.
        Dim Bar As Integer = If(VolumeBefore = 22, 20, 10)
        F1.HScrollBar4.Value = Bar
        ' Setting Value raises no Scroll event, so OnScroll is raised with the same value to run
        ' the handler.
        AppHarness.Raise(F1.HScrollBar4, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, Bar))
        Settled()
        F1.RadioButton3.Checked = True
        Settled()
        Assert.That({ShiftPoint(1), SetSizeMode}, [Is].EqualTo({4, 2}))
        Assert.That(MediaWn(1).settings.volume, [Is].Not.EqualTo(VolumeBefore))
        ' Undo reverses the changes newest first: layout back to SetSizeMode 1, then the volume,
        ' then the shift. Redo then brings the shift back to 4.
        F1.戻すToolStripMenuItem.PerformClick()
        Assert.That(SetSizeMode, [Is].EqualTo(1))
        F1.戻すToolStripMenuItem.PerformClick()
        Assert.That(MediaWn(1).settings.volume, [Is].EqualTo(VolumeBefore))
        F1.戻すToolStripMenuItem.PerformClick()
        Assert.That(ShiftPoint(1), [Is].EqualTo(0))
        F1.進めるToolStripMenuItem.PerformClick()
        Assert.That(ShiftPoint(1), [Is].EqualTo(4))
    End Sub

    <Test>
    Public Sub UndoOfAWindowCountChangeRestoresTheGrid()
        ' Only pane 0 is muted: the history keeps each pane's own mute and still settles.
        AppHarness.Press(MediaWn(0))
        ' Only pane 0 is muted before the grid change is recorded.
        AppHarness.Raise(F1.CheckBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        Settled()
        AppHarness.SetGrid(2, 2)
        Settled()
        ' A 2×2 grid has panes 0–3, so the last index WnCount is 3.
        Assert.That(WnCount, [Is].EqualTo(3))
        F1.戻すToolStripMenuItem.PerformClick()
        Assert.That({WnCountX, WnCountY, WnCount}, [Is].EqualTo({2, 1, 5}))
        Assert.That(PanelPic(5).Visible)
        ' The panes outside the restored grid keep their sizes, so a larger grid lays them out.
        AppHarness.SetGrid(4, 3)
        Assert.That(WnCount, [Is].EqualTo(11))
        Assert.That(PanelPic(11).Visible And PanelPic(11).Width > 0)
    End Sub

End Class
