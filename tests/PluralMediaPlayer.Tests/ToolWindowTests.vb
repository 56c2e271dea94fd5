''' <summary>J32–J34 and the please-wait box: key configuration, options, debug window, FormMsg.</summary>
<TestFixture>
Public Class ToolWindowTests

    <SetUp>
    Public Sub OneClip()
        AppHarness.Reset()
        ' One 8 s clip goes into pane 0 for each test.
        AppHarness.OpenInto(0, AppHarness.MakeWav("keys.wav", 8))
    End Sub

    ''' <summary>Closes the program with an empty project and starts it again.</summary>
    Private Shared Sub RestartProgram()
        AppHarness.Reset()
        AppHarness.Forms.Form1.Close()
        AppHarness.Restart()
    End Sub

    <Test>
    Public Sub ConfiguredKeyPlaysAndPausesFromBothWindowsAndSurvivesARestart()
        Dim Opened As Rectangle
        AppHarness.AnswerForm(Of FormKeyConfig)(Sub(f)
                                                    ' The bounds are captured while the dialog is up and
                                                    ' checked against the primary screen afterwards.
                                                    Opened = f.Bounds
                                                    ' Clicking Label4 chooses the entry the next key is
                                                    ' assigned to. The assertion below shows it is the
                                                    ' play key, KeyStart.
                                                    AppHarness.Raise(f.Label4, "OnClick", EventArgs.Empty)
                                                    ' ProcessCmdKey is non-public, so it is called
                                                    ' through reflection with an empty Message and the P
                                                    ' key.
                                                    f.GetType().GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New Message, Keys.P})
                                                    f.Button1.PerformClick()
                                                End Sub)
        AppHarness.Forms.Form1.キーコンフィグToolStripMenuItem.PerformClick()
        Assert.That(Screen.PrimaryScreen.Bounds.Contains(Opened))
        Assert.That(KeyStart, [Is].EqualTo(CInt(Keys.P)))
        ' Pressing P on Form1 starts play. The wait also requires Button1 to be enabled again.
        AppHarness.Raise(AppHarness.Forms.Form1, "OnKeyDown", New KeyEventArgs(Keys.P))
        AppHarness.WaitFor(Function() MediaWn(0).playState = WMPLib.WMPPlayState.wmppsPlaying And AppHarness.Forms.Form1.Button1.Enabled)
        ' The same key sent to the player control on Form2 pauses it.
        AppHarness.Raise(MediaWn(0), "OnPreviewKeyDown", New PreviewKeyDownEventArgs(Keys.P))
        AppHarness.Pump(200)
        Assert.That(MediaWn(0).playState, [Is].EqualTo(WMPLib.WMPPlayState.wmppsPaused))
        RestartProgram()
        ' KeyStart still holds P after the close and the new start, so the key setting is saved
        ' and loaded again.
        Assert.That(KeyStart, [Is].EqualTo(CInt(Keys.P)))
    End Sub

    <Test>
    Public Sub ToleranceSetInTheOptionsIsKeptAfterARestart()
        AppHarness.AnswerForm(Of FormProp)(Sub(f)
                                               ' The tolerance box is set to 0.5 and confirmed with
                                               ' Button1.
                                               f.NumericUpDown1.Value = 0.5D
                                               f.Button1.PerformClick()
                                           End Sub)
        AppHarness.Forms.Form1.オプションToolStripMenuItem.PerformClick()
        Assert.That(ZR, [Is].EqualTo(0.5))
        RestartProgram()
        ' ZR keeps 0.5 after RestartProgram.
        Assert.That(ZR, [Is].EqualTo(0.5))
    End Sub

    <Test>
    Public Sub DebugWindowShowsThePlaybackAndOnlyHidesWhenClosed()
        ' DebugMode is set for this test only and put back to 0 in Finally, so other tests are not
        ' affected.
        DebugMode = 1
        Try
            AppHarness.Forms.Form1.デバッグウィンドウToolStripMenuItem.PerformClick()
            Dim F10 = AppHarness.Forms.Form10
            Assert.That(F10.Visible)
            AppHarness.Forms.Form1.Button1_Click(Nothing, EventArgs.Empty)
            AppHarness.Pump(1500)
            ' Val reads the leading number of Label61's text. After 1.5 s of play it must be above
            ' 0.
            Assert.That(Val(F10.Label61.Text), [Is].GreaterThan(0))
            ' MoniWin(0) shows pane 0's play state by its enum name.
            Assert.That(MoniWin(0).Text, [Is].EqualTo("wmppsPlaying"))
            F10.Close()
            ' Closing only hides the window: it ends neither visible nor disposed.
            Assert.That(F10.Visible Or F10.IsDisposed, [Is].False)
        Finally
            DebugMode = 0
        End Try
    End Sub

    <Test>
    Public Sub PleaseWaitBoxIsUpWhileDroppedFilesLoad()
        AppHarness.Reset()
        Dim Files = {AppHarness.MakeWav("d1.wav", 3), AppHarness.MakeWav("d2.wav", 4), AppHarness.MakeWav("d3.wav", 5)}
        Dim Message As String = Nothing
        ' The callback only reads the message. The box goes away by itself when loading ends.
        AppHarness.AnswerForm(Of FormMsg)(Sub(f) Message = f.Label1.Text)
        ' Dropping three files on pane 0 fills panes 0 to 2 in order, as the lengths 3, 4 and 5
        ' show.
        AppHarness.Drop(AppHarness.Forms.Form2, PanelPic(0), Files)
        ' Loading counts as finished once no FormMsg is open.
        AppHarness.WaitFor(Function() Application.OpenForms.OfType(Of FormMsg).Count = 0)
        Assert.That(Message, Does.EndWith("…"))
        Assert.That({PlayCtl(0, 2), PlayCtl(1, 2), PlayCtl(2, 2)}, [Is].EqualTo({3, 4, 5}))
    End Sub

End Class

''' <summary>J35, J36: the free edition's registration and the software information.</summary>
<TestFixture>
Public Class HelpTests

    <Test>
    Public Sub RegistrationIsRefusedAndTheFreeEditionStillSavesOnly2x1()
        AppHarness.Reset()
        ' These key parts are made up. The refusal message is answered before OK is clicked.
        AppHarness.AnswerForm(Of LicenseForm)(Sub(f)
                                                  f.TextBox1.Text = "AAAA"
                                                  f.TextBox2.Text = "BBBB"
                                                  f.TextBox3.Text = "CCCC"
                                                  AppHarness.AnswerMessage()
                                                  f.Button1.PerformClick()
                                              End Sub)
        AppHarness.Forms.Form1.製品版の登録ToolStripMenuItem.PerformClick()
        Assert.That(AppHarness.Shown.Last(), Does.Contain("確認できませんでした"))
        ' KeyLock stays 1, and the typed first and third parts are kept in KeyCodeA and KeyCodeC.
        Assert.That({KeyLock, KeyCodeA, KeyCodeC}, [Is].EqualTo({1, "AAAA", "CCCC"}))
        ' A 3×2 grid is forced directly (counts minus one, last index 5), and SetSize lays it out.
        ' Saving therefore meets a grid other than 2×1.
        WnCountX = 2
        WnCountY = 1
        WnCount = 5
        SetSize()
        AppHarness.OpenInto(0, AppHarness.MakeWav("free.wav", 3))
        AppHarness.AnswerMessage()
        AppHarness.Forms.Form1.保存ToolStripMenuItem.PerformClick()
        Assert.That(AppHarness.Shown.Last(), Does.Contain("無償版では画面数２×１以外"))
    End Sub

    <Test>
    Public Sub HelpItemsThatCannotOpenSaySoAndTheProgramGoesOn()
        ' Each help item is expected to show only a message and let the loop go on. A fresh answer
        ' is queued before each click.
        For Each Item In {AppHarness.Forms.Form1.ReadMeファイルを開くToolStripMenuItem, AppHarness.Forms.Form1.JaldaToホームページを開くToolStripMenuItem, AppHarness.Forms.Form1.使い方ToolStripMenuItem}
            AppHarness.AnswerMessage()
            Item.PerformClick()
            Assert.That(AppHarness.Shown.Last(), Does.Contain("開く事ができませんでした"))
        Next
    End Sub

    <Test>
    Public Sub SoftwareInformationNamesTheProgramEditionAndVersion()
        AppHarness.AnswerMessage()
        AppHarness.Forms.Form1.ソフトウェア情報ToolStripMenuItem.PerformClick()
        ' The information message must name the program, its free edition and version 1.0.0.
        Assert.That(AppHarness.Shown.Last(), Does.Contain("PluralMediaPlayer 無償版").And.Contain("バージョン 1.0.0"))
    End Sub

End Class
