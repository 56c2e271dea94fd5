''' <summary>J1 the start and J8 opening media into a pane.</summary>
<TestFixture>
Public Class StartTests

    <SetUp>
    Public Sub EmptyProject()
        ' Reset runs before every test in this fixture, so each one starts from the same harness
        ' state.
        AppHarness.Reset()
    End Sub

    <Test>
    Public Sub StartShowsBothWindowsWithTheirPanes()
        Dim F1 = AppHarness.Forms.Form1
        Dim F2 = AppHarness.Forms.Form2
        Assert.That(F1.Visible And F2.Visible)
        ' WnCountX and WnCountY hold one less than the columns and rows, and WnCount is the last
        ' pane index. For a 2×2 grid this gives (1+1)*(1+1)-1 = 3.
        Assert.That(WnCount, [Is].EqualTo((WnCountX + 1) * (WnCountY + 1) - 1))
        ' Pane indexes run one below the designer numbers of the player controls, so index 17 is
        ' AxWindowsMediaPlayer18 on Form2.
        Assert.That(MediaWn(17), [Is].SameAs(F2.AxWindowsMediaPlayer18))
        ' The range runs from 0 to WnCount inclusive, hence WnCount + 1 items. Every pane must be
        ' visible and hosted on Form2.
        Assert.That(Enumerable.Range(0, WnCount + 1).All(Function(i) PanelPic(i).Visible And PanelPic(i).Parent Is F2))
        Assert.That(StartFrag, [Is].EqualTo(1))
        ' The program idles with its timers running and nothing throws.
        AppHarness.Pump(500)
    End Sub

    <Test>
    Public Sub MarkerBarsScrollWithoutMediaAfterTheStart()
        ' Closing Form1 and restarting first means the bars' state comes from a fresh start, not
        ' from the reset.
        AppHarness.Forms.Form1.Close()
        AppHarness.Pump(100)
        AppHarness.Restart()
        Dim F1 = AppHarness.Forms.Form1
        F1.プロフェッショナルToolStripMenuItem.PerformClick()
        Try
            For Each Bar As HScrollBar In {F1.HScrollBar3, F1.HScrollBar5}
                Assert.That(Bar.Visible And Bar.Enabled)
                AppHarness.Scroll(Bar, 1)
            Next
            ' With no media, scrolling must leave the Start and Set markers at 0 and the playhead
            ' at -1.
            Assert.That({StPoint, SetPoint, AllNowPoint}, [Is].EqualTo({0, 0, -1}))
        Finally
            ' Put back in Finally, so a failed assertion does not leave later tests in the
            ' professional layout.
            F1.シンプルToolStripMenuItem.PerformClick()
        End Try
    End Sub

    <Test>
    Public Sub OpenedWaveLoadsAndPlaysOnPlay()
        AppHarness.OpenInto(1, AppHarness.MakeWav("one.wav", 6))
        ' PlayCtl(pane, 2) holds the clip length, here the 6 seconds the wave was made with.
        Assert.That(PlayCtl(1, 2), [Is].EqualTo(6))
        Assert.That(ProgressBar(1).Visible)
        AppHarness.Forms.Form1.Button1_Click(Nothing, EventArgs.Empty)
        AppHarness.WaitFor(Function() MediaWn(1).playState = WMPLib.WMPPlayState.wmppsPlaying)
        ' Pumping for 600 ms against a 0.2 s threshold leaves room for any delay in starting
        ' playback.
        AppHarness.Pump(600)
        Assert.That(MediaWn(1).Ctlcontrols.currentPosition, [Is].GreaterThan(0.2))
        AppHarness.Forms.Form1.Button4_Click(Nothing, EventArgs.Empty)
        AppHarness.Pump(200)
        Assert.That(MediaWn(1).playState, [Is].Not.EqualTo(WMPLib.WMPPlayState.wmppsPlaying))
    End Sub

End Class

''' <summary>J1: State.ini is written when the program ends and read at its next start.</summary>
<TestFixture>
Public Class StateTests

    <Test>
    Public Sub StateWrittenAtCloseIsReadAtTheNextStart()
        AppHarness.Reset()
        Dim F2 = AppHarness.Forms.Form2
        F2.Left = 345
        Dim MediaFolder As String = Path.Combine(AppHarness.Folder, "音声") & Path.DirectorySeparatorChar
        PathMov = MediaFolder
        AppHarness.Forms.Form1.Close()
        AppHarness.Pump(100)
        ' The file must already hold the new left edge right after the close.
        Assert.That(File.ReadAllText(Path.Combine(AppFolder, "State.ini")), Does.Contain("LocationX=345"))
        ' Both values are overwritten in memory, so the assertions below pass only if Restart
        ' reads them back from State.ini. The folder must come back exactly, trailing separator
        ' included.
        F2.Left = 10
        PathMov = ""
        AppHarness.Restart()
        Assert.That(F2.Left, [Is].EqualTo(345))
        Assert.That(PathMov, [Is].EqualTo(MediaFolder))
    End Sub

End Class
