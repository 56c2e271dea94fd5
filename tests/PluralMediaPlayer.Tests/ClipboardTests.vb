''' <summary>J28: copying window setups to the clipboard and pasting them.</summary>
<TestFixture>
Public Class ClipboardTests

    ''' <summary>
    ''' Pane 1 gets a volume of 35 and range entries 1 and 3. After PlayESumSet, the paste test
    ''' expects PlayCtl column 2 to read 2, which is the span 3 − 1.
    ''' </summary>
    <SetUp>
    Public Sub TwoLoadedPanes()
        AppHarness.Reset()
        AppHarness.OpenInto(0, AppHarness.MakeWav("copy0.wav", 8))
        AppHarness.OpenInto(1, AppHarness.MakeWav("copy1.wav", 5))
        MediaWn(1).settings.volume = 35
        PlayE(1, 0, 0) = 1
        PlayE(1, 0, 1) = 3
        PlayESumSet(1)
    End Sub

    <Test>
    Public Sub CopiedWindowPastesIntoAnEmptyPane()
        SelWn = 1
        AppHarness.Forms.Form2.ToolStripMenuItem5.PerformClick()
        SelWn = 3
        AppHarness.Forms.Form2.ToolStripMenuItem6.PerformClick()
        ' The paste finishes later on the UI loop, so the test waits for DontClick to fall back to
        ' 0 and Timer1 to stop before it reads pane 3.
        AppHarness.WaitFor(Function() DontClick = 0 And Not AppHarness.Forms.Form1.Timer1.Enabled)
        Assert.That(MediaWn(3).URL, [Is].EqualTo(MediaWn(1).URL))
        Assert.That(MediaWn(3).settings.volume, [Is].EqualTo(35))
        Assert.That({PlayE(3, 0, 0), PlayE(3, 0, 1), PlayCtl(3, 2)}, [Is].EqualTo({1, 3, 2}))
        ' The pasted pane's shift is expected to be StPoint, while its CstWnLoc column 3 is taken
        ' from pane 1.
        Assert.That(ShiftPoint(3), [Is].EqualTo(StPoint))
        Assert.That(CstWnLoc(3, 3), [Is].EqualTo(CstWnLoc(1, 3)))
    End Sub

    <Test>
    Public Sub MarkedWindowsAreCopiedWithF5AndAllComeBack()
        Dim Urls = {MediaWn(0).URL, MediaWn(1).URL}
        AppHarness.Forms.Form2.全て選択ToolStripMenuItem.PerformClick()
        AppHarness.Raise(AppHarness.Forms.Form1, "OnKeyDown", New KeyEventArgs(Keys.F5))
        Assert.That(CopyCountAdd, [Is].EqualTo(0))
        ' Reset empties the panes but leaves the clipboard alone. The paste that follows therefore
        ' restores both marked panes into their own slots.
        AppHarness.Reset()
        AppHarness.Forms.Form2.ToolStripMenuItem6.PerformClick()
        AppHarness.WaitFor(Function() DontClick = 0 And Not AppHarness.Forms.Form1.Timer1.Enabled)
        Assert.That({MediaWn(0).URL, MediaWn(1).URL}, [Is].EqualTo(Urls))
        Assert.That(MediaWn(1).settings.volume, [Is].EqualTo(35))
    End Sub

    <Test>
    Public Sub EmptyPaneCopiesNothingAndAnEmptyClipboardPastesNothing()
        SelWn = 1
        AppHarness.Forms.Form2.ToolStripMenuItem5.PerformClick()
        SelWn = 4
        ' Copying the empty pane 4 must leave pane 1's text on the clipboard.
        AppHarness.Forms.Form2.ToolStripMenuItem5.PerformClick()
        Assert.That(Clipboard.GetText(), Does.Contain(MediaWn(1).URL))
        AppHarness.Forms.Form2.ToolStripMenuItem16.PerformClick()
        SelWn = 3
        ' The item's mouse-enter handler is raised before the click, in the order a real pointer
        ' produces them.
        AppHarness.Raise(AppHarness.Forms.Form2.ToolStripMenuItem6, "OnMouseEnter", EventArgs.Empty)
        AppHarness.Forms.Form2.ToolStripMenuItem6.PerformClick()
        ' When no paste happens there is nothing to wait for, so a fixed 200 ms pump gives any
        ' paste time to land before pane 3 is checked.
        AppHarness.Pump(200)
        Assert.That(MediaWn(3).URL, [Is].Empty)
    End Sub

End Class
