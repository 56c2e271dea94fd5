' Handles the playback-position buttons, Label3 help text and the timers that load media into up
' to 18 panes and start them. Timer7 polls every pane that still has a pending DragMov path until
' it is loaded, fails or is treated as a still image. Once no pane is pending, it reports failures
' and hands off to Timer8. Timer8 briefly plays and pauses each loaded pane in turn, then restores
' mute settings and re-enables the forms. The position buttons and Timer9 share AllNowPoint,
' StPoint, EnPoint, SetPoint, ShiftPoint and PlayCtl.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Each MouseEnter handler here writes a one-line explanation of the hovered control into
    ''' Label3. This one says the text entered filters the files listed when opening media to those
    ''' whose names contain it.
    ''' </summary>
    Private Sub Label13_MouseEnter(sender As Object, e As EventArgs) Handles Label13.MouseEnter
        Label3.Text = "メディアを開く際の絞り込みワードを入力できます。ここに入力された文字列を含むファイルのみ表示されます。"
    End Sub

    Private Sub Label12_MouseEnter(sender As Object, e As EventArgs) Handles Label12.MouseEnter
        Label3.Text = "選択中の動画の音量を変更します"
    End Sub

    Public Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        ' An AllNowPoint of -1 leaves StPoint unchanged, but ScrollbarView and ChangeFR(0) still
        ' run in either case.
        If AllNowPoint <> -1 Then
                StPoint = AllNowPoint
            End If
            Call ScrollbarView()
            Call ChangeFR(0)

    End Sub

    Public Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Same rule as Button5, but for EnPoint, which the help text calls the repeat position.
        If AllNowPoint <> -1 Then
                EnPoint = AllNowPoint
            End If
            Call ScrollbarView()
            Call ChangeFR(0)

    End Sub

    Public Sub Button5_MouseEnter(sender As Object, e As EventArgs) Handles Button5.MouseEnter
        Label3.Text = "現在の再生位置にスタート位置をシフトします。"
    End Sub

    Public Sub Button6_MouseEnter(sender As Object, e As EventArgs) Handles Button6.MouseEnter
        Label3.Text = "現在の再生位置にリピート位置をシフトします。"
    End Sub

    Private Sub Button4_MouseUp(sender As Object, e As MouseEventArgs) Handles Button4.MouseUp

    End Sub

    Private Sub Button1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Button1.PreviewKeyDown, Button4.PreviewKeyDown, Button2.PreviewKeyDown, Button3.PreviewKeyDown, Button6.PreviewKeyDown, Button5.PreviewKeyDown
    End Sub

    Private Sub CheckBox3_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles CheckBox3.PreviewKeyDown, CheckBox2.PreviewKeyDown, CheckBox1.PreviewKeyDown
    End Sub

    Private Sub HScrollBar6_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles HScrollBar6.PreviewKeyDown, HScrollBar4.PreviewKeyDown, HScrollBar1.PreviewKeyDown, HScrollBar5.PreviewKeyDown, HScrollBar2.PreviewKeyDown, HScrollBar3.PreviewKeyDown
    End Sub

    Private Sub NumericUpDown2_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles NumericUpDown4.PreviewKeyDown, NumericUpDown3.PreviewKeyDown, NumericUpDown1.PreviewKeyDown, NumericUpDown2.PreviewKeyDown
    End Sub

    Private Sub PrBar1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles PrBar18.PreviewKeyDown, PrBar17.PreviewKeyDown, PrBar16.PreviewKeyDown, PrBar15.PreviewKeyDown, PrBar14.PreviewKeyDown, PrBar13.PreviewKeyDown, PrBar12.PreviewKeyDown, PrBar11.PreviewKeyDown, PrBar10.PreviewKeyDown, PrBar9.PreviewKeyDown, PrBar8.PreviewKeyDown, PrBar7.PreviewKeyDown, PrBar6.PreviewKeyDown, PrBar5.PreviewKeyDown, PrBar4.PreviewKeyDown, PrBar3.PreviewKeyDown, PrBar2.PreviewKeyDown, PrBar1.PreviewKeyDown
    End Sub

    ''' <summary>
    ''' The form-level PreviewKeyDown and KeyDown both pass the key to KeyCtl, with different
    ''' event-argument types, so KeyCtl must accept either.
    ''' </summary>
    Private Sub Form1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles MyBase.PreviewKeyDown
        Call KeyCtl(e.KeyCode, sender, e)
    End Sub

    Private Sub NumericUpDown1_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown1.MouseUp
        ' Moving focus to Button1 fires the shared GotFocus handler below, which moves focus on to
        ' GroupBox2 and sets TopForm to 1.
        Button1.Focus()
    End Sub

    Private Sub NumericUpDown2_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown2.MouseUp
        Button1.Focus()
    End Sub

    Private Sub NumericUpDown3_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown3.MouseUp
        Button1.Focus()
    End Sub

    Private Sub NumericUpDown4_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown4.MouseUp
        Button1.Focus()
    End Sub

    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call KeyCtl(e.KeyCode, sender, e)
    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        Cursor = Cursors.WaitCursor
        Form2.Cursor = Cursors.WaitCursor
        ' The wait cursor is shown on both forms on every tick until pane LoadSel reports Stopped
        ' or Paused. Only then do Timer5 and Timer1 stop and the cursors return to default.
        If MediaWn(LoadSel).playState = WMPLib.WMPPlayState.wmppsStopped Or MediaWn(LoadSel).playState = WMPLib.WMPPlayState.wmppsPaused Then
            Timer5.Enabled = False
            Timer1.Enabled = False
            Cursor = Cursors.Default
            Form2.Cursor = Cursors.Default

        End If
    End Sub


    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        ' One-shot timer: it disables itself after a single tick and skips LinePaint while the
        ' form is minimized.
        If WindowState <> FormWindowState.Minimized Then
            Call LinePaint()
        End If
        Timer6.Enabled = False
    End Sub


    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
    End Sub


    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged

        ' ChangeFR(0) runs first, but only while BFFrag is 0.
        If BFFrag = 0 Then
            Call ChangeFR(0)
        End If

        ' 再生中だけ表示
        Dim SWn As Integer
        ' Checking copies each pane's HideWin into HideKeep and sets HideChk to 2. Unchecking
        ' copies HideKeep back into HideWin and calls SetSize, so the hidden state from before the
        ' check returns.
        If CheckBox4.Checked = True Then
            For SWn = 0 To WnCount
                HideChk(SWn) = 2
                HideKeep(SWn) = HideWin(SWn)
            Next
        Else
            For SWn = 0 To WindowCount
                HideWin(SWn) = HideKeep(SWn)
            Next
            Call SetSize()
        End If

    End Sub

    Public Sub Button8_Click_1(sender As Object, e As EventArgs) Handles Button8.Click
        ' SlideAllowOn is called after AllNowPoint is set to the start point.
        AllNowPoint = StPoint
        Call SlideAllowOn()
    End Sub

    Public Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Refused with a message when EnPoint is at or beyond AllEn, that is, the repeat point is
        ' at the end. Also refused while repeat (CheckBox3) is on.
        If AllEn <= EnPoint Then
            Label3.Text = "リピートポイントが最終位置にある為この操作はできません。"
            Exit Sub
        End If
        If CheckBox3.Checked = True Then
            Label3.Text = "リピートがONになっている時はこの操作はできません。"
            Exit Sub

        End If
        AllNowPoint = EnPoint
        Call SlideAllowOn()
    End Sub


    Public Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        If CheckBox3.Checked = True Then
            ' With repeat on, SetPoint must lie inside StPoint..EnPoint, bounds included. Example:
            ' with StPoint 10 and EnPoint 50, a SetPoint of 50 is accepted and 60 is refused.
            If SetPoint < StPoint Or SetPoint > EnPoint Then
                Label3.Text = "セットポイントがリピート区間内にありません。リピートがONになっている為この操作はできません。"
                Exit Sub
            End If
        End If
        AllNowPoint = SetPoint
        Call SlideAllowOn()

    End Sub

    Private Sub CheckBox4_MouseEnter(sender As Object, e As EventArgs) Handles CheckBox4.MouseEnter
        Label3.Text = "チェックを入れると再生中のメディアのみが表示され、再生中ではないメディアは非表示になります。"
    End Sub

    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        ' WnLoadBf becomes 1 if any pane still had a pending path on this tick. The timer keeps
        ' running until a tick finds none.
        Dim WnLoadBf As Integer = 0
        Dim MovDuration As Integer

        Dim CstCount As Integer
        Dim BfSt As Integer

        Dim WnCount5 As Integer
        For WnCount5 = 0 To WindowCount
            ' A non-empty DragMov marks a pane that is still loading. Every branch that finishes a
            ' pane clears it, so later ticks skip that pane.
            If DragMov(WnCount5) <> "" Then
                WnLoadBf = 1
                If NoInactiveFrag(WnCount5) = 0 Then


                    MoniWin(WnCount5).Text = MediaWn(WnCount5).playState.ToString()

                    ' A pane is settled once its player reports Stopped or it has an
                    ' ImageLocation. Otherwise it is left for a later tick, and the CompMovOpen
                    ' check below keeps calling play().
                    If MediaWn(WnCount5).playState = WMPLib.WMPPlayState.wmppsStopped Or PictureBoxPic(WnCount5).ImageLocation <> "" Then

                        If PictureBoxPic(WnCount5).ImageLocation = "" Then

                            ' Stopped with a positive duration and LostTryFrag(pane, 1) at 0
                            ' counts as loaded. Stopped with zero duration, or with LostTryFrag
                            ' set, goes to the error log instead.
                            If MediaWn(WnCount5).currentMedia.duration > 0 And LostTryFrag(WnCount5, 1) = 0 Then

                                MoniWin2(WnCount5).Text = TimerCount(WnCount5)
                                TimerCount(WnCount5) = TimerCount(WnCount5) + 1
                                DragMov(WnCount5) = ""

                                ' PlayCtl slots: 2 is the duration and 3 and 4 are the source
                                ' width and height. WnDefX and WnDefY are used when the media
                                ' reports 0 for either size.
                                PlayCtl(WnCount5, 2) = MediaWn(WnCount5).currentMedia.duration
                                PlayCtl(WnCount5, 3) = MediaWn(WnCount5).currentMedia.imageSourceWidth
                                If PlayCtl(WnCount5, 3) = 0 Then
                                    PlayCtl(WnCount5, 3) = WnDefX
                                End If
                                PlayCtl(WnCount5, 4) = MediaWn(WnCount5).currentMedia.imageSourceHeight

                                If PlayCtl(WnCount5, 4) = 0 Then
                                    PlayCtl(WnCount5, 4) = WnDefY
                                End If


                                ' The remaining slots are reset from those values: 7 and 8 take
                                ' the width, 9 the height, 10 and 12 the duration, 5, 6 and 11
                                ' become 0, and 13 becomes 1, the multiplier applied to PlayCtl 2
                                ' below.
                                PlayCtl(WnCount5, 5) = 0
                                PlayCtl(WnCount5, 6) = 0
                                PlayCtl(WnCount5, 7) = PlayCtl(WnCount5, 3)
                                PlayCtl(WnCount5, 8) = PlayCtl(WnCount5, 3)
                                PlayCtl(WnCount5, 9) = PlayCtl(WnCount5, 4)
                                PlayCtl(WnCount5, 10) = PlayCtl(WnCount5, 2)
                                PlayCtl(WnCount5, 11) = 0
                                PlayCtl(WnCount5, 12) = PlayCtl(WnCount5, 2)
                                PlayCtl(WnCount5, 13) = 1
                                ' Fits the CstWnLoc box (slots 2 and 3, width and height) to the
                                ' media aspect by shrinking one side. Example: a 400x400 box with
                                ' 1920x1080 media gives 1 < 1.78, so the height becomes
                                ' 400*1080/1920 = 225.
                                If CstWnLoc(WnCount5, 2) / CstWnLoc(WnCount5, 3) < PlayCtl(WnCount5, 8) / PlayCtl(WnCount5, 9) Then
                                    CstWnLoc(WnCount5, 3) = CstWnLoc(WnCount5, 2) * PlayCtl(WnCount5, 9) / PlayCtl(WnCount5, 8)

                                Else
                                    CstWnLoc(WnCount5, 2) = CstWnLoc(WnCount5, 3) * PlayCtl(WnCount5, 8) / PlayCtl(WnCount5, 9)

                                End If
                                PlayE(WnCount5, 0, 0) = 0
                                PlayE(WnCount5, 0, 0) = PlayCtl(WnCount5, 2)
                                MediaWn(WnCount5).Width = PlayCtl(WnCount5, 3)
                                MediaWn(WnCount5).Height = PlayCtl(WnCount5, 4)

                                ' MediaStEn slots 0, 1 and 3 become 0, and slot 2 takes the
                                ' duration.
                                MediaStEn(WnCount5, 0) = 0
                                MediaStEn(WnCount5, 1) = 0
                                MediaStEn(WnCount5, 2) = PlayCtl(WnCount5, 2)
                                MediaStEn(WnCount5, 3) = 0

                                ' Clears all 21 start/end pairs in PlayE, then makes segment 0
                                ' span 0 to the duration held in PlayCtl 10.
                                For CstCount = 0 To 20
                                    For BfSt = 0 To 1
                                        PlayE(WnCount5, CstCount, BfSt) = 0
                                    Next BfSt
                                Next CstCount
                                PlayE(WnCount5, 0, 0) = 0
                                PlayE(WnCount5, 0, 1) = PlayCtl(WnCount5, 10)
                                ' PlayESum holds the running total of segment lengths, and -1
                                ' marks a segment whose start and end are both 0. PlayCtl 2
                                ' becomes the running total times PlayCtl 13. Here only segment 0
                                ' is set, so PlayESum(0) = duration, the others are -1, and
                                ' PlayCtl 2 stays at the duration.
                                For CstCount = 0 To 20
                                    If PlayE(WnCount5, CstCount, 0) = 0 And PlayE(WnCount5, CstCount, 1) = 0 Then
                                        PlayESum(WnCount5, CstCount) = -1
                                    Else
                                        If CstCount = 0 Then
                                            PlayESum(WnCount5, CstCount) = PlayE(WnCount5, CstCount, 1) - PlayE(WnCount5, CstCount, 0)
                                            PlayCtl(WnCount5, 2) = PlayESum(WnCount5, CstCount) * PlayCtl(WnCount5, 13)
                                        Else
                                            PlayESum(WnCount5, CstCount) = PlayESum(WnCount5, CstCount - 1) + PlayE(WnCount5, CstCount, 1) - PlayE(WnCount5, CstCount, 0)
                                            PlayCtl(WnCount5, 2) = PlayESum(WnCount5, CstCount) * PlayCtl(WnCount5, 13)
                                        End If
                                    End If
                                Next CstCount


                                ' Focus and TopForm are set as in the shared button GotFocus
                                ' handler.
                                GroupBox2.Focus()
                                TopForm = 1
                                ' A nonzero ChangeMovFrag skips resetting NumericUpDown1 to
                                ' StPoint once and clears the flag.
                                If ChangeMovFrag = 0 Then
                                    NumericUpDown1.Value = StPoint
                                Else
                                    ChangeMovFrag = 0
                                End If
                                HScrollBar4.Value = MediaWn(WnCount5).settings.volume
                                Call LinePaint()
                                GroupBox1.Enabled = True
                                GroupBox2.Enabled = True
                                Dim NowMinveAdd As Integer

                                MovDuration = PlayCtl(WnCount5, 2)
                                NowMinveAdd = MediaWn(WnCount5).Ctlcontrols.currentPosition
                                If WindowState <> FormWindowState.Minimized Then
                                    ' Maps seconds onto 0..Maximum-LargeChange+1, the highest
                                    ' value a WinForms scrollbar reaches by dragging. Example:
                                    ' Maximum 1009 and LargeChange 10 give a span of 1000, so 30 s
                                    ' of 120 s gives 250. This is skipped while the form is
                                    ' minimized.
                                    HScrollBar1.Value = NowMinveAdd * (HScrollBar1.Maximum - HScrollBar1.LargeChange + 1) / MovDuration
                                End If
                                Label5.Text = Math.Round(NowMinveAdd, 0) & "/" & MovDuration & "秒"

                                ' EnPoint grows to this pane's length only while CountMovSum is 0.
                                If PlayCtl(WnCount5, 2) > EnPoint And CountMovSum = 0 Then
                                    EnPoint = PlayCtl(WnCount5, 2)
                                End If

                                ' CompMovOpen 1 stops the play() retry below, and the loaded pane
                                ' is left paused.
                                CompMovOpen(WnCount5) = 1

                                MediaWn(WnCount5).Ctlcontrols.pause()



                            Else
                                ' The failed path and the message "could not open the file" go
                                ' into the log. ErrCloseSel keeps the pane index so the summary at
                                ' the end can pass it to RemoveMov.
                                ErrMsgLog(ErrMsgLogCount, 0) = DragMov(WnCount5)
                                ErrMsgLog(ErrMsgLogCount, 1) = "ファイルを開くことができませんでした。"
                                ErrCloseSel(ErrMsgLogCount) = WnCount5
                                ErrMsgLogCount = ErrMsgLogCount + 1
                                DragMov(WnCount5) = ""
                                LoadTiming = 1

                                LoadTiming = 0


                                Call LinePaint()
                                GroupBox1.Enabled = True
                                GroupBox2.Enabled = True

                                ' The time label shows "-/-" seconds for a pane that failed.
                                Label5.Text = "-/-秒"
                                Call SetSize()

                                Timer1.Enabled = False
                                Call EnableStop()
                                TextBox1.Text = MediaWn(WnCount5).URL
                                TopForm = 1

                                CompMovOpen(WnCount5) = 1


                            End If

                        Else

                            ' Image or still branch: the duration becomes 0 and the player is
                            ' stopped. The size comes from the PlayCtl 3 and 4 values already
                            ' stored.
                            DragMov(WnCount5) = ""
                            PlayCtl(WnCount5, 2) = 0
                            MediaWn(WnCount5).Ctlcontrols.stop()
                            MediaWn(WnCount5).Width = PlayCtl(WnCount5, 3)
                            MediaWn(WnCount5).Height = PlayCtl(WnCount5, 4)


                            MediaStEn(WnCount5, 0) = 0
                            MediaStEn(WnCount5, 1) = 0
                            MediaStEn(WnCount5, 2) = PlayCtl(WnCount5, 2)
                            MediaStEn(WnCount5, 3) = 0
                            CompMovOpen(WnCount5) = 1
                        End If
                    End If
                    ' The pane is still unsettled, so play() is called again on each tick until
                    ' the player reaches a state handled above.
                    If CompMovOpen(WnCount5) = 0 Then
                        MediaWn(WnCount5).Ctlcontrols.play()


                    End If
                Else

                    ' A nonzero NoInactiveFrag clears the pane the same way as the image branch,
                    ' without trying to load it.
                    DragMov(WnCount5) = ""
                    PlayCtl(WnCount5, 2) = 0
                    MediaWn(WnCount5).Ctlcontrols.stop()
                    MediaWn(WnCount5).Width = PlayCtl(WnCount5, 3)
                    MediaWn(WnCount5).Height = PlayCtl(WnCount5, 4)

                    MediaStEn(WnCount5, 0) = 0
                    MediaStEn(WnCount5, 1) = 0
                    MediaStEn(WnCount5, 2) = PlayCtl(WnCount5, 2)
                    MediaStEn(WnCount5, 3) = 0
                End If

            End If

        Next
        ' Reached on the first tick with no pending pane. Counters for all 18 panes are reset, the
        ' save menu items on both forms are re-enabled, and Timer7 stops.
        If WnLoadBf = 0 Then
            For WnCount5 = 0 To 17

                TimerCount(WnCount5) = 0
            Next
            保存ToolStripMenuItem.Enabled = True
            Form2.PMPファイルを保存ToolStripMenuItem.Enabled = True
            Timer7.Enabled = False
            ' All failures are shown in one message box, each as file name, arrow and message.
            ' Every failed pane is passed to RemoveMov.
            If ErrMsgLogCount > 0 Then
                Dim Temp2 As String = ""
                For WnCount5 = 0 To ErrMsgLogCount - 1
                    ' Scans the path from the end for the last backslash and keeps only the file
                    ' name. Example: "dir\clip.mp4" (length 12) finds "\" at CstCount 8 (position
                    ' 4) and keeps Mid(s, 5, 8) = "clip.mp4". A name with no \ or / is kept
                    ' whole.
                    For CstCount = 0 To Len(ErrMsgLog(WnCount5, 0)) - 1
                        If Mid(ErrMsgLog(WnCount5, 0), Len(ErrMsgLog(WnCount5, 0)) - CstCount, 1) Like "[\/]" Then
                            ErrMsgLog(WnCount5, 0) = Mid(ErrMsgLog(WnCount5, 0), Len(ErrMsgLog(WnCount5, 0)) - CstCount + 1, CstCount)
                            Exit For
                        End If
                    Next
                    Temp2 = Temp2 & ErrMsgLog(WnCount5, 0) & vbCrLf & "→" & ErrMsgLog(WnCount5, 1) & vbCrLf & vbCrLf
                    Call RemoveMov(ErrCloseSel(WnCount5))
                Next
                MsgBox(Temp2)
            End If
            MsgFrag = 0
            ' SetPointCenter is a one-shot request that is cleared after use.
            If SetPointCenter = 1 Then
                ' Example: StPoint 20 and EnPoint 120 give a set point of 70.
                SetPoint = StPoint + (EnPoint - StPoint) / 2
                SetPointCenter = 0
            End If
            Call ScrollbarView()


            Call SetSize()
            Call RoteClear()

            ' Hands off to Timer8 with OpenIniCount at 0 and a 300 ms first interval, keeping the
            ' wait cursor. FormMsg shows "preparing media" centered.
            Cursor = Cursors.WaitCursor
            Form2.Cursor = Cursors.WaitCursor
            OpenIniCount = 0
            Timer8.Interval = 300

            Timer8.Enabled = True
            With FormMsg
                .Label1.Text = "メディアの準備中…"
                ' Centering example: a client height of 100 and a label height of 20 give a Top of
                ' 40.
                .Label1.Top = (.ClientSize.Height - .Label1.Height) / 2
                .Label1.Left = (.ClientSize.Width - .Label1.Width) / 2
            End With
        End If

    End Sub

    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        Dim PlayStr As Integer


        Cursor = Cursors.WaitCursor
        Form2.Cursor = Cursors.WaitCursor

        ' Each completed step handles one pane, OpenIniCount, from 0 to 17. A pane is not advanced
        ' until it has been started and paused.
        If OpenIniCount < 18 Then

            MoniWin(OpenIniCount).Text = MediaWn(OpenIniCount).playState.ToString()
            ' A pane with an empty URL is skipped in the same tick.
            If MediaWn(OpenIniCount).URL <> "" Then

                ' A stopped pane gets play() and a 500 ms interval. The method exits, so the same
                ' pane is checked again on the next tick.
                If MediaWn(OpenIniCount).playState = WMPLib.WMPPlayState.wmppsStopped Then
                    MediaWn(OpenIniCount).Ctlcontrols.play()
                    Timer8.Interval = 500

                    TimerCount(OpenIniCount) = TimerCount(OpenIniCount) + 1
                    MoniWin2(OpenIniCount).Text = TimerCount(OpenIniCount)
                    Exit Sub

                Else
                    PlayStr = 0
                    ' With NextMovOpen 0, "started" means the Playing state. Otherwise it means
                    ' currentPosition has moved past 0.
                    If NextMovOpen = 0 Then
                        If MediaWn(OpenIniCount).playState = WMPLib.WMPPlayState.wmppsPlaying Then
                            PlayStr = 1
                        End If
                    Else
                        If MediaWn(OpenIniCount).Ctlcontrols.currentPosition > 0 Then
                            PlayStr = 1
                        End If
                    End If

                    ' A started or paused pane is paused and the index advances. Any other state
                    ' leaves OpenIniCount unchanged, so the pane is retried.
                    If PlayStr = 1 Or MediaWn(OpenIniCount).playState = WMPLib.WMPPlayState.wmppsPaused Then

                        MediaWn(OpenIniCount).Ctlcontrols.pause()
                        ' The next wait is 250 ms when the next pane has media and 50 ms when it
                        ' is empty.
                        If OpenIniCount < 17 Then

                            If MediaWn(OpenIniCount + 1).URL <> "" Then
                                Timer8.Interval = 250
                            Else
                                Timer8.Interval = 50
                            End If
                        End If


                        TimerCount(OpenIniCount) = TimerCount(OpenIniCount) + 1
                        MoniWin2(OpenIniCount).Text = TimerCount(OpenIniCount)
                        OpenIniCount = OpenIniCount + 1

                    End If
                End If
            Else
                OpenIniCount = OpenIniCount + 1
            End If
        End If
        ' Runs once the index passes WnCount, possibly in the same tick as the last advance.
        If OpenIniCount > WnCount Then
            Dim SWn As Integer
            For SWn = 0 To WnCount
                ' Each pane is muted according to its own MuteSw first.
                If MuteSw(SWn) = 0 Then
                    MediaWn(SWn).settings.mute = False
                Else
                    MediaWn(SWn).settings.mute = True
                End If

            Next
            ' With CheckBox2 on, every pane except SelWn is muted, and SelWn is unmuted only if
            ' its MuteSw is 0.
            If CheckBox2.Checked = True Then


                For SWn = 0 To WnCount

                    If SWn = SelWn Then
                        If MuteSw(SWn) = 0 Then
                            MediaWn(SWn).settings.mute = False

                        End If

                    Else
                        MediaWn(SWn).settings.mute = True

                    End If
                Next
            End If
            ' Loading ends here: the timer stops, the cursors return to default, both forms are
            ' re-enabled and FormMsg is disposed.
            Timer8.Enabled = False
            Cursor = Cursors.Default
            Form2.Cursor = Cursors.Default
            Me.Enabled = True
            Form2.Enabled = True
            FormMsg.Dispose()


        End If
    End Sub


    Private Sub Button8_GotFocus(sender As Object, e As EventArgs) Handles Button8.GotFocus, Button7.GotFocus, Button1.GotFocus, Button9.GotFocus, Button10.GotFocus, Button11.GotFocus, Button6.GotFocus, Button5.GotFocus, Button4.GotFocus, Button3.GotFocus, Button2.GotFocus, Button13.GotFocus, Button12.GotFocus
        ' No listed button keeps focus. Focus moves to GroupBox2 and TopForm becomes 1.
        GroupBox2.Focus()
        TopForm = 1
    End Sub

    Public Sub Button8_MouseEnter(sender As Object, e As EventArgs) Handles Button8.MouseEnter
        Label3.Text = "再生位置をスタート位置に移動します。"
    End Sub

    Public Sub Button7_MouseEnter(sender As Object, e As EventArgs) Handles Button7.MouseEnter
        Label3.Text = "再生位置をリピート位置に移動します。"
    End Sub


    Public Sub Button9_MouseEnter(sender As Object, e As EventArgs) Handles Button9.MouseEnter
        Label3.Text = "再生位置をセット位置に移動します。"
    End Sub

    ''' <summary>
    ''' Next chapter: the target is the nearest of SetPoint, StPoint, EnPoint and each loaded pane's
    ''' ShiftPoint that lies strictly after AllNowPoint. It falls back to AllEn when none does.
    ''' </summary>
    Public Sub Button10_Click_1(sender As Object, e As EventArgs) Handles Button10.Click
        Call SlideAllowOn()
        Dim WnCount5 As Integer
        Dim NewMoving As Single
        NewMoving = AllEn
        ' Example: AllNowPoint 30, StPoint 10, SetPoint 45, EnPoint 90, a loaded pane at
        ' ShiftPoint 60 and AllEn 120 give 45.
        If AllNowPoint < SetPoint And NewMoving > SetPoint Then
            NewMoving = SetPoint
        End If
        If AllNowPoint < StPoint And NewMoving > StPoint Then
            NewMoving = StPoint
        End If
        If AllNowPoint < EnPoint And NewMoving > EnPoint Then
            NewMoving = EnPoint
        End If
        For WnCount5 = 0 To WindowCount
            If MediaWn(WnCount5).URL <> "" Then

                If AllNowPoint < ShiftPoint(WnCount5) Then
                    If NewMoving > ShiftPoint(WnCount5) Then
                        NewMoving = ShiftPoint(WnCount5)
                    End If
                End If
            End If
        Next
        ' When no point lies ahead, the target stays AllEn and AllNowPoint does not move.
        If NewMoving < AllEn Then
            AllNowPoint = NewMoving
        End If
        ' Every pane seeks to the chapter, also one within the sync tolerance of it.
        GotSlide = 1
    End Sub


    ''' <summary>
    ''' Previous chapter: the target is the latest of the same points lying more than Conpoint (2 s)
    ''' before AllNowPoint. It falls back to AllSt and is always assigned.
    ''' </summary>
    Public Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Call SlideAllowOn()
        Dim WnCount5 As Integer
        Dim NewMoving As Single
        Dim Conpoint As Single
        NewMoving = AllSt
        Conpoint = 2
        ' The 2 s margin lets a press just after a point go on to the one before it. Example: at
        ' 46 with SetPoint 45 and StPoint 10, 45 is only 1 s back, so 10 is chosen.
        If AllNowPoint - Conpoint > SetPoint And NewMoving < SetPoint Then
            NewMoving = SetPoint
        End If
        If AllNowPoint - Conpoint > StPoint And NewMoving < StPoint Then
            NewMoving = StPoint
        End If
        If AllNowPoint - Conpoint > EnPoint And NewMoving < EnPoint Then
            NewMoving = EnPoint
        End If
        For WnCount5 = 0 To WindowCount
            If MediaWn(WnCount5).URL <> "" Then
                If AllNowPoint - Conpoint > ShiftPoint(WnCount5) Then
                    If NewMoving < ShiftPoint(WnCount5) Then
                        NewMoving = ShiftPoint(WnCount5)
                    End If
                End If
            End If
        Next
        AllNowPoint = NewMoving
        GotSlide = 1


    End Sub

    Public Sub Button11_MouseEnter(sender As Object, e As EventArgs) Handles Button11.MouseEnter
        Label3.Text = "前のチャプターに移動します"
    End Sub

    Public Sub Button10_MouseEnter(sender As Object, e As EventArgs) Handles Button10.MouseEnter
        Label3.Text = "次のチャプターに移動します"
    End Sub

    ''' <summary>
    ''' Starts panes one at a time, indexed by RoteMov. RoteMov advances only when the pane has no
    ''' URL or reports Playing, so a pane is retried on each tick until it plays.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        Dim WnCount5 As Integer
        Dim SWn2 As Integer
        If DebugMode = 1 Then
            Form10.Label4.Text = "ON"
        End If
        WnCount5 = RoteMov
        If MediaWn(WnCount5).URL <> "" Then
            If DebugMode = 1 Then
                MoniWin(WnCount5).Text = MediaWn(WnCount5).playState.ToString()
            End If

            If MediaWn(WnCount5).playState = WMPLib.WMPPlayState.wmppsPlaying Then
                ' A playing pane whose span, ShiftPoint plus PlayCtl 2, ends at or before
                ' AllNowPoint is passed to StopMov, and OverFrag is set.
                If AllNowPoint >= ShiftPoint(WnCount5) + PlayCtl(WnCount5, 2) Then
                    Call StopMov(WnCount5)
                    OverFrag = 1
                End If


            Else

                ' A pane that is not playing is muted and started, then StartPointC runs with
                ' StPoint. PlayStartTime is read after that call.
                MediaWn(WnCount5).settings.mute = True
                MediaWn(WnCount5).Ctlcontrols.play()
                Call StartPointC(WnCount5, StPoint)
                ' The seek and play retry run only while the pane's span still extends past
                ' AllNowPoint.
                If ShiftPoint(WnCount5) + PlayCtl(WnCount5, 2) > AllNowPoint And MediaWn(WnCount5).URL <> "" Then
                    MediaWn(WnCount5).Ctlcontrols.currentPosition = PlayStartTime
                    If PauseFrag(WnCount5) = 0 And MediaWn(WnCount5).URL <> "" Then
                        If PauseFrag(WnCount5) = 0 Then

                            ' A pane in Transitioning is left alone. If play() throws, the pane is
                            ' paused at PlayStartTime.
                            If MediaWn(WnCount5).playState = WMPLib.WMPPlayState.wmppsTransitioning Then


                            Else
                                Try
                                    MediaWn(WnCount5).Ctlcontrols.play()

                                Catch ex As Exception
                                    MediaWn(WnCount5).Ctlcontrols.pause()

                                    MediaWn(WnCount5).Ctlcontrols.currentPosition = PlayStartTime

                                End Try
                            End If
                        End If
                    End If
                End If

            End If
        Else
            RoteMov = RoteMov + 1
        End If


        ' The pane at index WnCount finishes the run in the tick it is handled, without waiting
        ' for Playing.
        If WnCount5 >= WnCount Then
            If DebugMode = 1 Then
                Form10.Label4.Text = "OFF"
            End If
            Timer9.Enabled = False
            ' Timer3 restarts at 50 ms, and the Form2 menu text changes to "pause".
            Timer3.Interval = 50
            Timer3.Enabled = True
            Call ViewWn()
            Form2.再生ToolStripMenuItem.Text = "一時停止"

            Call EnablePlay()


            ' Mute settings are restored by the same rule used at the end of Timer8.
            For SWn2 = 0 To WnCount
                If MuteSw(SWn2) = 0 Then
                    MediaWn(SWn2).settings.mute = False
                Else
                    MediaWn(SWn2).settings.mute = True
                End If

            Next

            If CheckBox2.Checked = True Then


                For SWn2 = 0 To WnCount

                    If SWn2 = SelWn Then
                        If MuteSw(SWn2) = 0 Then
                            MediaWn(SWn2).settings.mute = False

                        End If

                    Else
                        MediaWn(SWn2).settings.mute = True

                    End If
                Next
            End If

        Else

            If MediaWn(WnCount5).playState = WMPLib.WMPPlayState.wmppsPlaying Then

                RoteMov = RoteMov + 1

            End If

        End If

    End Sub
End Class
