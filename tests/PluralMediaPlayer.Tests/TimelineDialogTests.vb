''' <summary>J22, J18, J19: the window count, start positions, continuous-play sort and play ranges.</summary>
<TestFixture>
Public Class TimelineDialogTests

    <SetUp>
    Public Sub ThreeClips()
        AppHarness.Reset()
        ' Three clips of 8, 5 and 3 seconds go into panes 0 to 2. The sort test depends on these
        ' lengths.
        AppHarness.OpenInto(0, AppHarness.MakeWav("len8.wav", 8))
        AppHarness.OpenInto(1, AppHarness.MakeWav("len5.wav", 5))
        AppHarness.OpenInto(2, AppHarness.MakeWav("len3.wav", 3))
    End Sub

    <Test>
    Public Sub WindowCountLaysThePanesOutAgainAndRefusesMoreThan18()
        ' A 2×2 grid stores 1 and 1, with a last index of 3, so pane 4 is hidden.
        AppHarness.SetGrid(2, 2)
        Assert.That({WnCountX, WnCountY, WnCount}, [Is].EqualTo({1, 1, 3}))
        Assert.That(PanelPic(3).Visible And Not PanelPic(4).Visible)
        ' The answer is queued before the 5×4 request. Its 20 panes exceed 18, so it is refused
        ' and WnCount stays at 3.
        AppHarness.AnswerMessage()
        AppHarness.SetGrid(5, 4)
        Assert.That(WnCount, [Is].EqualTo(3))
        AppHarness.SetGrid(3, 2)
        ' A 3×2 grid is accepted: six panes, last index 5.
        Assert.That(WnCount, [Is].EqualTo(5))
    End Sub

    <Test>
    Public Sub StartPositionsTypedInMoveTheClips()
        Dim Opened As Rectangle
        AppHarness.AnswerForm(Of Form12)(Sub(f)
                                             Opened = f.Bounds
                                             f.NumericUpDown1.Value = 0
                                             f.NumericUpDown2.Value = 5
                                             f.NumericUpDown3.Value = 12
                                             f.Button1.PerformClick()
                                         End Sub)
        AppHarness.Forms.Form1.シフト位置を数値で指定ToolStripMenuItem.PerformClick()
        ' The dialog's bounds, captured while it was up, must lie on the primary screen.
        Assert.That(Screen.PrimaryScreen.Bounds.Contains(Opened))
        Assert.That({ShiftPoint(0), ShiftPoint(1), ShiftPoint(2)}, [Is].EqualTo({0, 5, 12}))
        ' The timeline ends at the latest clip end. The 3 s clip starting at 12 ends at 15, past
        ' 5+5=10 and 0+8=8.
        Assert.That(AllEn, [Is].EqualTo(15))
        Assert.That(ProgressBar(2).Left, [Is].GreaterThan(ProgressBar(1).Left))
    End Sub

    <Test>
    Public Sub SortByLengthPlaysTheClipsOneAfterAnother()
        AppHarness.AnswerForm(Of Form5)(Sub(f)
                                            f.RadioButton3.Checked = True
                                            ' RadioButton3 picks sorting by length, and the box
                                            ' sets a 2 s gap between clips.
                                            f.NumericUpDown1.Value = 2
                                            f.Button1.PerformClick()
                                        End Sub)
        AppHarness.Forms.Form1.連続再生ソートToolStripMenuItem.PerformClick()
        ' Shortest first with 2 s gaps: the 3 s clip at 0, the 5 s clip at 3+2=5, and the 8 s clip
        ' at 5+5+2=12.
        Assert.That({ShiftPoint(2), ShiftPoint(1), ShiftPoint(0)}, [Is].EqualTo({0, 5, 12}))
        ' The chosen sort and the gap are kept in SortMenu and SortNum.
        Assert.That({SortMenu, SortNum}, [Is].EqualTo({2, 2}))
    End Sub

    <Test>
    Public Sub TwoPlayRangesShortenTheWindowOnTheTimeline()
        SelWn = 0
        Dim Width As Integer = ProgressBar(0).Width
        AppHarness.AnswerForm(Of Form7)(Sub(f)
                                            ' The range boxes are found by name in Panel1 rather
                                            ' than as fields of the form.
                                            CType(f.Panel1.Controls("NumericUpDown2"), NumericUpDown).Value = 3
                                            CType(f.Panel1.Controls("NumericUpDown3"), NumericUpDown).Value = 5
                                            CType(f.Panel1.Controls("NumericUpDown4"), NumericUpDown).Value = 6
                                            f.Button1.PerformClick()
                                        End Sub)
        AppHarness.Forms.Form1.再生範囲調整ウィンドウを開くToolStripMenuItem.PerformClick()
        ' The typed values make the first range 0 to 3 and the second 5 to 6.
        Assert.That({PlayE(0, 0, 0), PlayE(0, 0, 1), PlayE(0, 1, 0), PlayE(0, 1, 1)}, [Is].EqualTo({0, 3, 5, 6}))
        ' The pane's length is the sum of its ranges: 3 + 1 = 4 seconds of the 8 s clip.
        Assert.That(PlayCtl(0, 2), [Is].EqualTo(4))
        Assert.That(ProgressBar(0).Width, [Is].LessThan(Width))
    End Sub

    <Test>
    Public Sub PlayRangeEndingBeforeItsStartIsRefused()
        SelWn = 0
        AppHarness.AnswerForm(Of Form7)(Sub(f)
                                            ' A start of 6 with an end of 2 is invalid. The
                                            ' message answer is queued before OK, and Button2 is
                                            ' clicked afterwards to leave the dialog.
                                            CType(f.Panel1.Controls("NumericUpDown1"), NumericUpDown).Value = 6
                                            CType(f.Panel1.Controls("NumericUpDown2"), NumericUpDown).Value = 2
                                            AppHarness.AnswerMessage()
                                            f.Button1.PerformClick()
                                            f.Button2.PerformClick()
                                        End Sub)
        AppHarness.Forms.Form1.再生範囲調整ウィンドウを開くToolStripMenuItem.PerformClick()
        ' The single range stays 0 to 8, and the length stays 8.
        Assert.That({PlayE(0, 0, 0), PlayE(0, 0, 1), PlayCtl(0, 2)}, [Is].EqualTo({0, 8, 8}))
    End Sub

End Class
