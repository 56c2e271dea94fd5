' Runs the shared playback clock for a grid of media windows that play against one global
' timeline. Each timer tick advances the timeline position AllNowPoint in seconds, finds the
' segment and position each window should be at, and reseeks any player whose drift exceeds the
' tolerance ZR. It then refreshes scrollbars, markers and labels, and resets its own interval so
' the next tick lands near the nearest segment end. The scroll handlers stop the timer, move the
' timeline or the selected window, and restart it. All state lives in module-level arrays indexed
' by window number 0..WnCount, and the flags GotSlide, SeekFrag and SlideAllowFrag carry requests
' from one tick to the next.
Imports PluralMediaPlayer.Module1

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One tick, in a fixed order: measure the real gap, advance the timeline, update auto-hide and
    ''' mute, look up segments, correct drift, apply A–B repeat, refresh the UI, choose the next
    ''' interval, run auto-correction, then the keep-alive and play-time limit.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' SeekFrag counts ticks down to zero. Every seek or segment change sets it to 5, and
        ' auto-correction below only runs at zero, so it stays off for five ticks after a seek.
        If SeekFrag > 0 Then SeekFrag -= 1
        Dim PackPlay As Integer = 0
        Dim SelTime As Integer = -1
        Dim ZrPoint, ZrSum As Single
        Dim ZrCount As Integer
        If DebugMode = 1 Then
            For z As Integer = 0 To WnCount
                MoniWin(z).Text = MediaWn(z).playState.ToString()
            Next
        End If
        Dim timeSpanValue As TimeSpan
        ' TimerFit keeps the last two tick times, so shifting before storing DateTime.Now gives
        ' the real gap since the previous tick.
        TimerFit(1) = TimerFit(0)
        TimerFit(0) = DateTime.Now
        timeSpanValue = TimerFit(0).Subtract(TimerFit(1))
        Dim SpanDate As Single = timeSpanValue.Milliseconds
        ' The nominal tick is the interval scaled by PlayRate; for example, 200 ms at rate 1.5
        ' gives 300 ms. TotalPlayTime accumulates this nominal value before any substitution.
        Dim TickTime As Single = Timer3.Interval * PlayRate
        TotalPlayTime += TickTime
        ' SpanDate, which sets the interval below, is only the 0–999 millisecond part of the gap.
        ' The whole measured gap replaces the nominal tick only when the two are within a second of
        ' each other, so the first tick after the timer rested adds one nominal tick.
        If Math.Abs(timeSpanValue.TotalMilliseconds - TickTime) < 1000 Then TickTime = timeSpanValue.TotalMilliseconds
        ' AllNowPoint of -1 means stopped, so the timeline advances only while running and not
        ' globally paused; TickTime is converted from milliseconds to seconds.
        If AllNowPoint > -1 And AllPauseFrag = 0 Then
            AllNowPoint += TickTime / 1000
            Dim SetTextStr As String = ""
            If Math.Round(SetPoint - AllNowPoint, 0) >= 0 Then SetTextStr = "セット位置まであと" & Math.Round(SetPoint - AllNowPoint, 0) & "秒"
            Form2.Text = AppName & AppNameBut & " [" & NowFileName & "]   " & SetTextStr
            If Form2.Panel1.Visible Then
                Form2.Label1.Text = "[" & NowFileName & "] " & Math.Round(AllNowPoint, 0) & "秒  " & SetTextStr
            Else
                Form2.Label1.Text = ""
            End If
        End If

        Dim PlayFrag As Integer = 0
        ' PlayFrag is 1 when the selected window is inactive, so the first playing window found
        ' below becomes selected. It is cleared after that, so at most one reselection happens per
        ' tick.
        If HideWin(SelWn) = 0 Then PlayFrag = 1
        ' In auto-hide mode, a window without a picture is active (HideWin 1) only while its
        ' player is playing; pausing or stopping deactivates and mutes it. A window with a picture
        ' stays active, and HideKeep 0 forces a window inactive either way.
        If CheckBox4.Checked And ModePlay = 1 Then
            Dim ReFit As Integer = 0
            For j As Integer = 0 To WnCount
                If PictureBoxPic(j).ImageLocation = "" Then
                    HideWin(j) = 0
                    If MediaWn(j).URL = "" Then
                        HideWin(j) = 0
                    ElseIf MediaWn(j).playState = WMPLib.WMPPlayState.wmppsPlaying Then
                        HideWin(j) = 1
                        If PlayFrag = 1 Then
                            SelWn = j
                            PlayFrag = 0
                            LinePaint()
                            WnChange()
                        End If
                        ' MuteSw 1 always mutes. Otherwise, with CheckBox2 checked only the
                        ' selected window has sound, and unchecked every playing window is
                        ' unmuted.
                        If MuteSw(j) = 0 Then
                            If CheckBox2.Checked = True Then
                                If SelWn = j Then
                                    MediaWn(j).settings.mute = False
                                Else
                                    MediaWn(j).settings.mute = True
                                End If
                            Else
                                MediaWn(j).settings.mute = False
                            End If
                        Else
                            MediaWn(j).settings.mute = True
                        End If
                    ElseIf MediaWn(j).playState = WMPLib.WMPPlayState.wmppsPaused Or MediaWn(j).playState = WMPLib.WMPPlayState.wmppsStopped Then
                        If HideWin(j) = 1 Then
                            HideWin(j) = 0
                            MediaWn(j).settings.mute = True
                        End If
                    End If
                Else
                    HideWin(j) = 1
                End If
                If HideKeep(j) = 0 Then HideWin(j) = 0
            Next
            ReFit = 0
            ' The layout is recomputed only when some window changed state since the last tick, by
            ' comparing against the HideChk snapshot, which is then refreshed.
            For j As Integer = 0 To WnCount
                If HideWin(j) <> HideChk(j) Then ReFit = 1
            Next
            If ReFit = 1 Then
                SetSize()
                WnChange()
            End If
            For j As Integer = 0 To WnCount
                HideChk(j) = HideWin(j)
            Next
        End If
        ' This is a one-shot after loading: if the selected window is inactive, the
        ' lowest-numbered active window is selected, and then the flag is cleared.
        If LoadPmpFrag2 = 1 Then
            If HideWin(SelWn) = 0 Then
                For j As Integer = 0 To WnCount
                    If HideWin(j) = 1 Then
                        SelWn = j
                        Exit For
                    End If
                Next
            End If
            LoadPmpFrag2 = 0
        End If
        ' Lonetime becomes the shortest time left, in seconds, to the end of the current segment
        ' across playing windows. It stays 99999 when there are none and is later used to shorten
        ' the interval.
        Dim Lonetime As Single = 99999
        For si As Integer = 0 To WnCount
            If MediaWn(si).URL <> "" Then
                ' This gives the position inside the window's repeat cycle. For example,
                ' AllNowPoint 130, ShiftPoint 10 and a cycle of 100 give 20. Before ShiftPoint the
                ' value is negative, because Mod keeps the dividend's sign.
                Dim selchange As Single = (AllNowPoint - ShiftPoint(si)) Mod (PlayCtl(si, 2) / PlayCtl(si, 13))
                ' Within two ticks of the cycle start, the wrap counts as a segment change, which
                ' permits a reseek in slide mode 0.
                If selchange < TickTime * 2 / 1000 Then
                    PlayEintChange(si) = 1
                Else
                    PlayEintChange(si) = 0
                End If
                Dim SelNum As Integer
                ' PlayESum is read as cumulative segment ends terminated by -1, and the first end
                ' past selchange picks the segment. For example, sums 10, 25, -1 with selchange 18
                ' give segment 1 and PlayETime = 18 - 10 + PlayE(si,1,0).
                For SelNum = 0 To 20
                    If PlayESum(si, SelNum) = -1 Or PlayESum(si, SelNum) > selchange Then
                        If SelNum = 0 Then
                            PlayETime(si) = selchange + PlayE(si, SelNum, 0)
                        Else
                            PlayETime(si) = selchange - PlayESum(si, SelNum - 1) + PlayE(si, SelNum, 0)
                        End If
                        Dim selTargetTime As Single = PlayE(si, SelNum, 1) - PlayE(si, SelNum, 0)
                        ' On a segment change, later seeks are suppressed and the PictureBox9
                        ' highlight is redrawn over PictureBox8. The highlight always shows the
                        ' selected window's segment, scaled by PlayCtl(SelWn, 10).
                        If PlayEint(si) <> SelNum Then
                            SeekFrag = 5
                            PlayEintChange(si) = 1
                            PlayEint(si) = SelNum
                            With Me
                                If PlayCtl(SelWn, 10) > 0 And PlayEint(SelWn) >= 0 Then
                                    .PictureBox9.Left = .PictureBox8.Left + .PictureBox8.Width * PlayE(SelWn, PlayEint(SelWn), 0) / PlayCtl(SelWn, 10)
                                    .PictureBox9.Width = .PictureBox8.Width * (PlayE(SelWn, PlayEint(SelWn), 1) - PlayE(SelWn, PlayEint(SelWn), 0)) / PlayCtl(SelWn, 10)
                                Else
                                    .PictureBox9.Left = .PictureBox8.Left
                                    .PictureBox9.Width = .PictureBox8.Width
                                End If
                            End With
                        End If
                        If selTargetTime > 0 And Lonetime > PlayE(si, SelNum, 1) - PlayETime(si) And MediaWn(si).playState = WMPLib.WMPPlayState.wmppsPlaying Then Lonetime = PlayE(si, SelNum, 1) - PlayETime(si)
                        Exit For
                    End If
                Next
            End If
        Next
        Lonetime *= 1000
        Dim MinusTarget As Single = -10000
        Dim MinusTargetName As Integer = -1
        ' ZR is the drift tolerance in seconds; at zero, no window is corrected or parked.
        If ZR > 0 Then
            For j As Integer = 0 To WnCount
                If MediaWn(j).URL <> "" Then
                    If HideWin(j) = 1 Then
                        Dim CurrentPos As Single = MediaWn(j).Ctlcontrols.currentPosition
                        Dim TargetPos As Single = PlayETime(j)
                        ' A window is in its span once the timeline passes its ShiftPoint, until
                        ' half a second before the span of PlayCtl(j, 2) seconds ends.
                        If AllNowPoint > ShiftPoint(j) And AllNowPoint - ShiftPoint(j) < PlayCtl(j, 2) - 0.5 Then
                            PackPlay += 1
                            SelTime = j
                            ZrPoint = CurrentPos + ShiftPoint(j)
                            ' ZrSt is target minus actual, so a positive value means the player
                            ' lags. MinusTarget keeps the smallest-magnitude drift, and its -10000
                            ' start lets the first in-span window win.
                            Dim ZrSt As Single = TargetPos - CurrentPos
                            Dim Zrtemp As Single = ZrSt
                            ZrSum += Zrtemp
                            ZrCount += 1
                            If Math.Abs(Zrtemp) < Math.Abs(MinusTarget) Then
                                MinusTarget = Zrtemp
                                MinusTargetName = j
                            End If
                            ' Within 5 seconds of either span edge, SeekFrag is held up, which
                            ' keeps auto-correction off; Label68 reports this.
                            If AllNowPoint < PlayCtl(j, 2) + ShiftPoint(j) + 5 And AllNowPoint > PlayCtl(j, 2) + ShiftPoint(j) - 5 Then
                                SeekFrag = 5
                                Form10.Label68.Text = "OFF"
                            Else
                                If AllNowPoint < ShiftPoint(j) + 5 Then
                                    SeekFrag = 5
                                    Form10.Label68.Text = "OFF"
                                Else
                                    Form10.Label68.Text = "ON"
                                End If
                            End If
                            ' In mode 0, a window reseeks only when SlideAllowFrag allows it
                            ' (consumed here) or a segment changed; other modes reseek whenever
                            ' drift exceeds ZR. GotSlide forces the seek either way. For example,
                            ' ZR 0.3, target 58 and actual 57.6 give 0.4, so it seeks.
                            If SlideTimingMode = 0 Then
                                If SlideAllowFrag(j) = 1 Or PlayEintChange(j) = 1 Then
                                    If ZrSt < -ZR Or ZrSt > ZR Or GotSlide = 1 Then
                                        MediaWn(j).Ctlcontrols.currentPosition = TargetPos
                                        SlideAllowFrag(j) = 0
                                        If DebugMode = 1 Then MoniWin(j).Text = "seek"
                                        SeekFrag = 5
                                    End If
                                End If
                            Else
                                If ZrSt < -ZR Or ZrSt > ZR Or GotSlide = 1 Then
                                    MediaWn(j).Ctlcontrols.currentPosition = TargetPos
                                    If DebugMode = 1 Then MoniWin(j).Text = "seek"
                                End If
                            End If
                        Else
                            ' Outside its span, a player is paused. Before the span it is parked
                            ' at PlayCtl(j, 11). Within ZR of the span end it is parked half a
                            ' second before PlayCtl(j, 12) if it is more than a second away.
                            If MediaWn(j).playState = WMPLib.WMPPlayState.wmppsTransitioning Or MediaWn(j).playState = WMPLib.WMPPlayState.wmppsPlaying Then
                                MediaWn(j).Ctlcontrols.pause()
                            End If
                            If ShiftPoint(j) > AllNowPoint And MediaWn(j).Ctlcontrols.currentPosition <> PlayCtl(j, 11) Then
                                MediaWn(j).Ctlcontrols.currentPosition = PlayCtl(j, 11)
                            End If
                            If MediaWn(j).playState = WMPLib.WMPPlayState.wmppsPaused And AllNowPoint > ShiftPoint(j) + PlayCtl(j, 2) - ZR And AllNowPoint < ShiftPoint(j) + PlayCtl(j, 2) + ZR Then
                                If Math.Abs(MediaWn(j).Ctlcontrols.currentPosition - PlayCtl(j, 12)) > 1 Then MediaWn(j).Ctlcontrols.currentPosition = PlayCtl(j, 12) - 0.5
                            End If
                        End If
                    End If
                End If
            Next
            ' GotSlide is consumed after one correction pass; it is only cleared when ZR is
            ' positive.
            GotSlide = 0
        End If
        If ZrCount = 0 Then
            ZrSum = 0
        Else
            ZrSum = ZrSum / ZrCount
        End If
        ' With no window in its span, MinusTarget is set to 0, so auto-correction cannot move the
        ' timeline.
        If PackPlay = 0 Then MinusTarget = 0
        ' A–B repeat: reaching EnPoint jumps back to StPoint while running, or holds at EnPoint
        ' while paused. Being at or before StPoint clamps to it, and SlideAllowOn re-permits
        ' seeks.
        If CheckBox3.Checked Then
            If StPoint < EnPoint Then
                If EnPoint <= AllNowPoint Then
                    If AllPauseFrag = 0 Then
                        AllNowPoint = StPoint
                        SlideAllowOn()
                    Else
                        AllNowPoint = EnPoint
                    End If
                End If
                If StPoint >= AllNowPoint Then
                    AllNowPoint = StPoint
                    SlideAllowOn()
                End If
            End If
        End If
        ' The scrollbar value is position × (Maximum − LargeChange + 1) / duration, which is the
        ' highest value a user can reach. For example, 1000, 10, 30 s and 120 s give 247.75,
        ' stored as 248.
        If AllNowPoint > ShiftPoint(SelWn) And AllNowPoint < ShiftPoint(SelWn) + PlayCtl(SelWn, 2) - 0.5 Then
            Dim Durr As Single = PlayCtl(SelWn, 10)
            Dim Poin As Single = MediaWn(SelWn).Ctlcontrols.currentPosition
            If Durr > 0 And Poin < Durr Then
                HScrollBar1.Value = Poin * (HScrollBar1.Maximum - HScrollBar1.LargeChange + 1) / Durr
                If PictureBox10.Visible = False Then PictureBox10.Visible = True
                ' Centres the PictureBox10 marker on the current position along PictureBox8.
                PictureBox10.Left = PictureBox8.Left + Poin * PictureBox8.Width / Durr - PictureBox10.Width / 2
                Label5.Text = Math.Round(Poin, 0) & "/" & Math.Round(Durr, 0) & "秒"
            Else
                HScrollBar1.Value = 0
                Label5.Text = "-/-秒"
                If PictureBox10.Visible = True Then PictureBox10.Visible = False
            End If
        Else
            HScrollBar1.Value = 0
            Label5.Text = "-/-秒"
            If PictureBox10.Visible = True Then PictureBox10.Visible = False
        End If
        SelTime = 0
        Dim AllStEnTime As Single = AllEn - AllSt
        ' When the timeline reaches AllEn, a running clock hands off to Button4_Click; a stopped
        ' one calls AllStop and disables the timer.
        If AllNowPoint < AllEn And AllStEnTime > 0 And AllNowPoint > -1 Then
            HScrollBar2.Value = AllNowPoint * (HScrollBar2.Maximum - HScrollBar2.LargeChange + 1) / AllStEnTime
            Form2.HScrollBar1.Value = AllNowPoint * (Form2.HScrollBar1.Maximum - Form2.HScrollBar1.LargeChange + 1) / AllStEnTime
            Label6.Text = Math.Round(AllNowPoint, 0) & "/" & Math.Round(AllStEnTime, 0) & "秒"
        Else
            If AllNowPoint > -1 Then
                Button4_Click(sender, e)
            Else
                AllStop()
                Timer3.Enabled = False
            End If
        End If
        If AllEn - AllSt > 0 Then
            If AllNowPoint = -1 Then
                ' The track starts 31 px in and is 69 px narrower than the client. A width of 869
                ' at the halfway point gives Left = 31 + 800 × 0.5 = 431.
                PictureBox1.Left = 31 + (ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
            Else
                PictureBox1.Left = 31 + (ClientSize.Width - 69) * AllNowPoint / (AllEn - AllSt)
            End If
        Else
            PictureBox1.Left = 31
        End If
        If AllPauseFrag = 0 And ModePlay = 1 Then PlayMov()
        Dim svStr As String = ""
        ' In SeekMode 0, a measured gap over 50 ms becomes the interval, lowered to the time left
        ' in the nearest segment with a 200 ms floor. For example, a gap of 300 and 150 ms left
        ' give 200.
        If SeekMode = 0 Then
            If SpanDate > 50 Then
                Dim SetTimerInt As Single = SpanDate
                If Lonetime < 200 Then Lonetime = 200
                If Lonetime < SetTimerInt Then
                    SetTimerInt = Lonetime
                    svStr = " ctl"
                End If
                Timer3.Interval = SetTimerInt
            Else
                Timer3.Interval = 50
            End If
        Else
            Timer3.Interval = SeekInterval
        End If
        ' The timeline is shifted by MinusTarget only when the same window showed nearly the same
        ' drift last tick, within SpanDate seconds. For example, 0.12 then 0.10 from window 2 with
        ' a 200 ms gap gives AllNowPoint -= 0.10; otherwise the reading is only remembered.
        If AutoZrr = 1 Then
            If SeekFrag = 0 Then
                If Math.Abs(MinusTarget - ZrLate) < SpanDate / 1000 And ZrSelLate = MinusTargetName Then
                    AllNowPoint -= MinusTarget
                    If DebugMode = 1 Then Form10.Label65.Text = Form10.Label65.Text & " ctl"
                Else
                    If DebugMode = 1 Then Form10.Label65.Text = Form10.Label65.Text & " Wait"
                End If
                ZrLate = MinusTarget
                ZrSelLate = MinusTargetName
            End If
        End If
        Dim SwitchScr2 As String = ""
        ' Keep-alive: interval milliseconds accumulate, and past 30000 a Shift keystroke ("+" in
        ' SendKeys) is sent through WScript.Shell and the count restarts.
        If ScreenSaverStop = 1 Then
            Dim SwitchScrTarget As Integer = 30000
            If SwitchScr > SwitchScrTarget Then
                SwitchScr = 0
                SwitchScr2 = "Pulse"
                Dim objShell = CreateObject("WScript.Shell")
                objShell.Sendkeys("+")
            Else
                SwitchScr += Timer3.Interval
                Dim SwitchScr2ConSec As Integer = Math.Round((SwitchScrTarget - SwitchScr) / 1000, 0)
                If SwitchScr2ConSec < 0 Then SwitchScr2ConSec = 0
                SwitchScr2 = "ON " & SwitchScr2ConSec
            End If
        Else
            SwitchScr2 = "OFF"
        End If
        If DebugMode = 1 Then
            With Form10
                .Label1.Text = Timer3.Interval & svStr
                .Label60.Text = PackPlay
                .Label61.Text = Math.Round(AllNowPoint, 2)
                .Label63.Text = Math.Round(ZrPoint, 2)
                .Label65.Text = Math.Round(MinusTarget, 3)
                .Label71.Text = Math.Round(Lonetime / 1000, 3)
                .Label70.Text = SwitchScr2
                .Label72.Text = Math.Round(TotalPlayTime / 1000, 0) & "秒"
            End With
        End If
        Dim TotalPlayTimeFrag As Integer = 0
        ' MaxTotalPlayTime is in minutes and TotalPlayTime in milliseconds, so 30 minutes means
        ' 1,800,000. The limit applies only while some player is playing.
        If MaxTotalPlayTimeFrag = 1 Then
            For Tpt As Integer = 0 To WnCount
                If MediaWn(Tpt).playState = WMPLib.WMPPlayState.wmppsPlaying Then
                    TotalPlayTimeFrag = 1
                    Exit For
                End If
            Next
            If (MaxTotalPlayTime * 60 * 1000) < TotalPlayTime And TotalPlayTimeFrag = 1 Then
                Button4_Click(sender, e)
                Form10.Label72.Text = Math.Round(MaxTotalPlayTime * 60, 0) & "秒"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records every loaded window's position, then inverts the selected window's scrollbar mapping
    ''' over PlayCtl(11) + PlayCtl(2) × PlayCtl(13), clamped at 0. SlideMov gets the timeline minus
    ''' that position, and the timer restarts at 50 ms.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        If MediaWn(SelWn).URL <> "" And AllNowPoint <> -1 Then
            Timer3.Enabled = False
            For VarY As Integer = 0 To WnCountY
                For VarX As Integer = 0 To WnCountX
                    ' Grid cells are numbered row-major; with three columns, row 1 column 0 is
                    ' window 3.
                    Dim targetnum As Integer = VarY * (WnCountX + 1) + VarX
                    If MediaWn(targetnum).URL <> "" Then
                        SetPosition(targetnum) = MediaWn(targetnum).Ctlcontrols.currentPosition
                    End If
                Next
            Next
            SetPosition(SelWn) = (PlayCtl(SelWn, 11) + PlayCtl(SelWn, 2) * PlayCtl(SelWn, 13)) * HScrollBar1.Value / (HScrollBar1.Maximum - HScrollBar1.LargeChange + 1)
            If SetPosition(SelWn) < 0 Then SetPosition(SelWn) = 0
            SlideMov(AllNowPoint - SetPosition(SelWn))
            NumericUpDown1.Value = Math.Round(ShiftPoint(SelWn), 1)
            Timer3.Interval = 50
            Timer3.Enabled = True
            ChangeFR(1)
        End If
    End Sub

    ''' <summary>
    ''' One handler for six scrollbars: it moves focus to GroupBox2 as soon as any of them gets it,
    ''' and sets TopForm.
    ''' </summary>
    Private Sub HScrollBar2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar2.GotFocus, HScrollBar1.GotFocus, HScrollBar3.GotFocus, HScrollBar4.GotFocus, HScrollBar5.GotFocus, HScrollBar6.GotFocus
        GroupBox2.Focus()
        TopForm = 1
    End Sub

    Private Sub HScrollBar2_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar2.Scroll
        Timer3.Enabled = False
        ' Inverse of the timeline scrollbar mapping in Timer3_Tick. GotSlide makes the next tick
        ' reseek every active window. A zero-length timeline leaves the marker where it is.
        AllNowPoint = (AllEn - AllSt) * HScrollBar2.Value / (HScrollBar2.Maximum - HScrollBar2.LargeChange + 1)
        If AllEn - AllSt > 0 Then PictureBox1.Left = 31 + (ClientSize.Width - 69) * AllNowPoint / (AllEn - AllSt)
        GotSlide = 1
        Timer3.Enabled = True
        SlideAllowOn()
    End Sub

    ''' <summary>
    ''' Applies NumericUpDown1 as the selected window's offset, then moves AllNowPoint and StPoint
    ''' back by SetShift. On a zero-length timeline the start marker resets to 0, and an empty
    ''' window resets the box to 0.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MediaWn(SelWn).URL <> "" Then
            ShiftPoint(SelWn) = NumericUpDown1.Value
            LinePaint()
            PlayMov()
            AllNowPoint -= SetShift
            StPoint -= SetShift
            If AllEn - AllSt = 0 Then
                StPoint = 0
                PictureBox2.Left = 31
            Else
                PictureBox2.Left = 31 + (ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
            End If
        Else
            NumericUpDown1.Value = 0
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' A save prompt appears only if something changed and at least one window is loaded.
    ''' Cancelling either the prompt or the save dialog aborts before UnViewWn.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim restcount As Integer = 0
        For VarY As Integer = 0 To WnCountY
            For VarX As Integer = 0 To WnCountX
                Dim targetnum As Integer = VarY * (WnCountX + 1) + VarX
                If MediaWn(targetnum).URL <> "" Then
                    restcount += 1
                End If
            Next
        Next
        If ChangeFrag = 1 And restcount > 0 Then
            If NowFileName = "" Then NowFileName = DefaultFileName
            ' Toggling TopMost brings the form to the front without leaving it topmost.
            TopMost = True
            TopMost = False
            TopForm = 1
            ' Button3 makes Cancel the default, so pressing Enter aborts.
            Dim result As Windows.Forms.DialogResult = MessageBox.Show(ProStr & vbCrLf & vbCrLf & NowFileName & "の変更を保存しますか？", "確認",
                                                                       MessageBoxButtons.YesNoCancel,
                                                                       MessageBoxIcon.Question,
                                                                       MessageBoxDefaultButton.Button3)
            Select Case result
                Case System.Windows.Forms.DialogResult.Yes
                    With SaveFileDialog1
                        .Title = "pmpファイルの保存"
                        .AddExtension = True
                        .DefaultExt = "pmp"
                        .Filter = "pmpファイル|*.pmp"
                        If NowFileName <> "" Then
                            .FileName = NowFileName
                        Else
                            .FileName = DefaultFileName
                        End If
                    End With
                    If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        SavePMP(SaveFileDialog1.FileName)
                    Else
                        Exit Sub
                    End If
                Case System.Windows.Forms.DialogResult.No
                Case System.Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        End If
        UnViewWn()
        With OpenFileDialog1
            .Title = "PMPファイルの読み込み"
            .Filter = "pmpファイル|*.pmp"
            .FileName = ""
        End With
        ' Form2 drag-and-drop is off while the dialog is open. The timer is disabled both before
        ' and after LoadPMP, so loading starts and ends with the clock stopped.
        Form2.AllowDrop = False
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then LoadPath = OpenFileDialog1.FileName : Timer3.Enabled = False : LoadPMP(OpenFileDialog1.FileName) : Timer3.Enabled = False
        Form2.AllowDrop = True
    End Sub

End Class
