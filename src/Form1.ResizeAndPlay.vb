' Keeps the main form's controls sized to its client area and drives the load, pause, resume and
' stop cycle of the media player windows. Resize stretches the group boxes and scroll bars, lays
' out a row of controls left to right, then re-enables Timer6. Timer1 waits for the player at
' index LoadSel to reach a playing, ready or paused state. It then either records the media's
' duration and frame size into the PlayCtl, MediaStEn, PlayE and PlayESum arrays, or unregisters
' the media when the duration is not positive, and in both cases it turns itself off. Button1
' pauses or resumes every loaded player, and Button4 stops them all and moves the scroll bars to
' StPoint, with the handlers sharing module-level flags such as AllPauseFrag, StopFrag, PauseFrag
' and CtlMode.
Imports WMPLib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Both group boxes keep a 3-pixel margin on each side, so a client width of 800 gives Left
        ' 3 and Width 794.
        With GroupBox1
            .Left = 3
            .Width = Me.ClientSize.Width - 6
        End With
        With GroupBox2
            .Left = 3
            .Width = Me.ClientSize.Width - 6
        End With

        ' Each scroll bar is inset 6 pixels on both sides of its group box, so a 794-wide box
        ' gives a 782-wide bar.
        With HScrollBar1
            .Left = 6
            .Width = GroupBox1.Width - HScrollBar1.Left * 2
        End With

        With HScrollBar2
            .Left = 6
            .Width = GroupBox2.Width - HScrollBar2.Left * 2
        End With

        With HScrollBar3
            .Left = 6
            .Width = GroupBox2.Width - HScrollBar2.Left * 2
        End With

        With HScrollBar5
            .Left = 6
            .Width = GroupBox2.Width - HScrollBar2.Left * 2
        End With

        With HScrollBar6
            .Left = 6
            .Width = GroupBox2.Width - HScrollBar2.Left * 2
        End With

        ' Each control is placed 3 pixels right of the previous one, and HScrollBar7 takes the
        ' width left in GroupBox1 minus a 6-pixel right margin.
        GroupBox7.Left = TextBox9.Left + TextBox9.Width + 3
        GroupBox5.Left = GroupBox7.Left + GroupBox7.Width + 3
        HScrollBar7.Left = GroupBox5.Left + GroupBox5.Width + 3
        HScrollBar7.Width = GroupBox1.Width - HScrollBar7.Left - 6

        ' Label2 is centred horizontally over HScrollBar7.
        Label2.Left = HScrollBar7.Left + (HScrollBar7.Width - Label2.Width) / 2

        Timer6.Enabled = True

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim ii As Integer
        Dim jj As Integer
        Dim kk As Integer
        Dim ll As Integer

        ' Both forms show the wait cursor while loading, and each branch below resets it to
        ' Default.
        If Me.Cursor <> System.Windows.Forms.Cursors.WaitCursor Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        End If

        Form2.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' In any other play state the whole body is skipped, so Timer1 stays enabled and the check
        ' repeats on the next tick.
        If MediaWn(LoadSel).playState = WMPLib.WMPPlayState.wmppsPlaying Or MediaWn(LoadSel).playState = WMPLib.WMPPlayState.wmppsReady Or MediaWn(LoadSel).playState = WMPLib.WMPPlayState.wmppsPaused Then


            ' A positive duration counts as a successful load, and zero or less is handled as a
            ' load error in the Else branch.
            If MediaWn(LoadSel).currentMedia.duration > 0 Then
                ' The control values are rebuilt from the media only when CopyMode is 0; otherwise
                ' the stored values are kept and CopyMode is reset to 0 afterwards.
                If CopyMode = 0 Then
                    PlayCtl(LoadSel, 2) = CInt(MediaWn(LoadSel).currentMedia.duration)
                    PlayCtl(LoadSel, 3) = MediaWn(LoadSel).currentMedia.imageSourceWidth
                    ' Media without a picture report zero width or height, so WnDefX and WnDefY
                    ' replace them and the ratio and divisions below never divide by zero.
                    If PlayCtl(LoadSel, 3) = 0 Then
                        PlayCtl(LoadSel, 3) = WnDefX
                    End If
                    PlayCtl(LoadSel, 4) = MediaWn(LoadSel).currentMedia.imageSourceHeight

                    If PlayCtl(LoadSel, 4) = 0 Then
                        PlayCtl(LoadSel, 4) = WnDefY
                    End If

                    PlayCtl(LoadSel, 5) = 0
                    PlayCtl(LoadSel, 6) = 0
                    ' Indexes 7 and 8 start at the source width, 9 at the height, 10 and 12 at the
                    ' duration, and 13 at a multiplier of 1 used when totalling the play sections
                    ' below.
                    PlayCtl(LoadSel, 7) = PlayCtl(LoadSel, 3)
                    PlayCtl(LoadSel, 8) = PlayCtl(LoadSel, 3)
                    PlayCtl(LoadSel, 9) = PlayCtl(LoadSel, 4)
                    PlayCtl(LoadSel, 10) = PlayCtl(LoadSel, 2)
                    PlayCtl(LoadSel, 11) = 0
                    PlayCtl(LoadSel, 12) = PlayCtl(LoadSel, 2)
                    PlayCtl(LoadSel, 13) = 1
                    MediaWn(SelWn).Width = PlayCtl(LoadSel, 3)
                    MediaWn(SelWn).Height = PlayCtl(LoadSel, 4)
                    '重なり表示形式用
                    MediaStEn(SelWn, 0) = 0
                    MediaStEn(SelWn, 1) = 0
                    MediaStEn(SelWn, 2) = PlayCtl(LoadSel, 2)
                    MediaStEn(SelWn, 3) = 0

                    'このムービーの再生区間の初期化とラインの一時作成
                    PlayE(LoadSel, 0, 0) = 0
                    PlayE(LoadSel, 0, 0) = PlayCtl(LoadSel, 2)
                    ' CstWnLoc width (2) and height (3) are fitted to the media aspect ratio by
                    ' shrinking one of them: a 400x400 box with 640x360 media gives 1 < 1.78, so
                    ' the height becomes 400*360/640 = 225.
                    If (CstWnLoc(LoadSel, 2) / CstWnLoc(LoadSel, 3)) < (PlayCtl(LoadSel, 8) / PlayCtl(LoadSel, 9)) Then
                        CstWnLoc(LoadSel, 3) = CstWnLoc(LoadSel, 2) * PlayCtl(LoadSel, 9) / PlayCtl(LoadSel, 8)
                    Else
                        CstWnLoc(LoadSel, 2) = CstWnLoc(LoadSel, 3) * PlayCtl(LoadSel, 8) / PlayCtl(LoadSel, 9)
                    End If

                    'ムービーの再生区間と合計の初期化
                    For ii = 0 To 20
                        For jj = 0 To 1
                            PlayE(LoadSel, ii, jj) = 0
                        Next jj
                    Next ii
                    PlayE(LoadSel, 0, 0) = 0
                    PlayE(LoadSel, 0, 1) = PlayCtl(LoadSel, 10)
                    ' PlayESum holds running totals of section lengths, with -1 for an empty
                    ' section, and PlayCtl index 2 ends as the last total times index 13. With
                    ' only section 0 at 0..120, PlayESum(0) is 120, the rest are -1, and index 2
                    ' is 120.
                    For kk = 0 To 20
                        If PlayE(LoadSel, kk, 0) = 0 And PlayE(LoadSel, kk, 1) = 0 Then
                            PlayESum(LoadSel, kk) = -1
                        Else
                            If kk = 0 Then
                                PlayESum(LoadSel, kk) = PlayE(LoadSel, kk, 1) - PlayE(LoadSel, kk, 0)
                                PlayCtl(LoadSel, 2) = CInt(PlayESum(LoadSel, kk) * PlayCtl(LoadSel, 13))
                            Else
                                PlayESum(LoadSel, kk) = PlayESum(LoadSel, kk - 1) + PlayE(LoadSel, kk, 1) - PlayE(LoadSel, kk, 0)
                                PlayCtl(LoadSel, 2) = CInt(PlayESum(LoadSel, kk) * PlayCtl(LoadSel, 13))
                            End If
                        End If
                    Next kk
                End If
                CopyMode = 0

                ' The newly loaded media is left paused and unmuted.
                MediaWn(LoadSel).Ctlcontrols.pause()
                MediaWn(LoadSel).settings.mute = False

                TextBox1.Text = MediaWn(LoadSel).currentMedia.name

                GroupBox2.Focus()
                TopForm = 1 '一番上に表示するメディアの種類（１：動画、２：静止画、３：音楽）

                ' ChangeMovFrag is used once: when it is set, NumericUpDown1 keeps its value and
                ' the flag is cleared.
                If ChangeMovFrag = 0 Then
                    NumericUpDown1.Value = StPoint
                Else
                    ChangeMovFrag = 0
                End If

                HScrollBar4.Value = MediaWn(SelWn).settings.volume

                LinePaint()

                GroupBox1.Enabled = True
                GroupBox2.Enabled = True

                Dim ALLMTime As Integer
                Dim Time5 As Integer
                ' The position and total time come from SelWn, not LoadSel.
                ALLMTime = PlayCtl(SelWn, 2)
                Time5 = CInt(MediaWn(SelWn).Ctlcontrols.currentPosition)
                ' The position is mapped onto the scroll bar's reachable range Maximum -
                ' LargeChange + 1. With Maximum 100, LargeChange 10 and 30 of 120 seconds, the
                ' value is 30*91/120 = 22.75, assigned as 23. The ALLMTime test avoids division by
                ' zero, and a minimized window is skipped.
                If WindowState <> FormWindowState.Minimized And ALLMTime > 0 Then
                    If HScrollBar1.Maximum >= (Time5 * (HScrollBar1.Maximum - HScrollBar1.LargeChange + 1)) / ALLMTime Then
                        HScrollBar1.Value = (Time5 * (HScrollBar1.Maximum - HScrollBar1.LargeChange + 1)) / ALLMTime
                    End If
                End If

                Label5.Text = CStr(Math.Round(Time5, 0)) & "/" & CStr(ALLMTime) & "秒"

                SetSize()
                保存ToolStripMenuItem.Enabled = True
                Form2.PMPファイルを保存ToolStripMenuItem.Enabled = True

                ' Loading is finished, so this polling timer stops and Timer5 takes over.
                Timer1.Enabled = False
                Timer5.Enabled = True

                ' SetPointCenter is a one-shot request to put SetPoint at half the StPoint to
                ' EnPoint span.
                If SetPointCenter = 1 Then
                    SetPoint = (EnPoint - StPoint) / 2
                    SetPointCenter = 0
                End If
                ScrollbarView()

                ' Rollback slots 40 down to 1 are cleared as ii runs 0 to 39.
                For ii = 0 To 39
                    For jj = 0 To 18
                        For kk = 0 To 29
                            RollBack(40 - ii, jj, kk) = 0
                        Next
                        RollBack3(40 - ii, jj) = ""
                        RollBack4(40 - ii, jj) = ""
                        RollBack5(40 - ii, jj, 0) = ""
                        RollBack5(40 - ii, jj, 1) = ""
                    Next
                    For ll = 0 To 29
                        RollBack2(40 - ii, ll) = 0
                    Next
                Next
                MovOnFrag = 1
                Call ChangeFR(0)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Form2.Cursor = System.Windows.Forms.Cursors.Default
                PictureBoxPic(LoadSel).Visible = False
                Call WnTopMost(LoadSel)
            Else
                'メディア読み込みエラーの場合
                LoadTiming = 1 'この処理を行った事の記録（１：++はしない、0：++する）
                ' LoadTiming stays 1 only for the RemoveMov call and is reset to 0 right after.
                RemoveMov(LoadSel) '間違ったムービーの登録を解除

                LoadTiming = 0 'リセット
                LinePaint()
                GroupBox1.Enabled = True
                GroupBox2.Enabled = True

                Label5.Text = "-/-秒"

                SetSize()
                Timer1.Enabled = False

                ' After a failed load Timer3 is started with a 50 ms interval, as in the pause
                ' paths of Button1.
                Timer3.Interval = 50
                Timer3.Enabled = True
                EnableStop()

                TextBox1.Text = MediaWn(LoadSel).URL
                ' Switching TopMost on and off brings the form to the front before the message
                ' box.
                TopMost = True
                TopMost = False
                TopForm = 1 '一番上に表示するメディアの種類（１：動画、２：静止画、３：音楽）
                MsgBox("開く事ができませんでした")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Form2.Cursor = System.Windows.Forms.Cursors.Default
            End If
            ' Reached after success or failure, this re-enables drops on Form2 and clears
            ' DontClick.
            Form2.AllowDrop = True
            DontClick = 0 '複数クリックによる多重登録を防ぐための変数
        End If
    End Sub

    Public Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ii As Integer
        Dim mm As Integer
        Dim nn As Integer
        Dim oo As Integer
        Dim pp As Integer
        Dim qq As Integer

        Dim mediacou As Integer = 0

        ' Players with a URL are counted and given PlayRate; if none are loaded the click does
        ' nothing.
        For ii = 0 To WnCount
            If MediaWn(ii).URL <> "" Then
                mediacou = mediacou + 1
                MediaWn(ii).settings.rate = PlayRate
            End If
        Next

        If mediacou = 0 Then Exit Sub

        ' With CtlMode 1, the button only flips PPSFrag between 1 and 2, sets every StopFrag to
        ' match and swaps the enabled buttons, without calling any player.
        If CtlMode = 1 Then
            MsgBox("Lost")

            If PPSFrag = 0 Or PPSFrag = 2 Then
                PPSFrag = 1 '制御モードの１つ目（１：一時停止）
                For nn = 0 To WnCount
                    StopFrag(nn) = 1
                Next
                EnablePlay()
            Else
                PPSFrag = 2 '制御モードの１つ目（２：停止）
                For oo = 0 To WnCount
                    StopFrag(oo) = 2
                Next
                EnablePause()
            End If

            Timer3.Interval = 50
            Timer3.Enabled = True
        Else
            TotalPlayTime = 0
            Button4.Enabled = True

            Form2.停止ToolStripMenuItem.Enabled = True
            Form2.最初から再生ToolStripMenuItem.Enabled = True

            If MediaWn(SelWn).URL <> "" Then
                HScrollBar1.Enabled = True
            End If
            HScrollBar2.Enabled = True
            PictureBox1.Visible = True
            Form2.HScrollBar1.Enabled = True

            ' When AllPauseFrag is 0, all loaded players are paused if any is playing or its
            ' status starts with the fixed prefix. Otherwise the menu text changes and AllNowPoint
            ' goes to StPoint, and in both cases every StopFrag becomes 2.
            If AllPauseFrag = 0 Then '全ての動画が停止していなかった場合
                LabelShowFrag = 0
                pp = 0
                For mm = 0 To WnCount
                    If MediaWn(mm).playState = WMPLib.WMPPlayState.wmppsPlaying Or Mid(MediaWn(mm).status, 1, 3) = "接続し" Then
                        pp = 1 '再生中のムービーがあるか（１：再生中動画あり）
                        Exit For
                    End If
                Next mm

                Select Case pp
                    Case 0 '再生中のムービーがない場合
                        Form2.再生ToolStripMenuItem.Text = "一時停止"
                        AllNowPoint = StPoint
                    Case 1 '再生中のムービーがある場合
                        ' pp is reused here as a loop index, so its meaning as a flag ends at this
                        ' point.
                        For pp = 0 To WnCount
                            If MediaWn(pp).URL <> "" Then
                                MediaWn(pp).Ctlcontrols.pause()
                                PauseFrag(pp) = 1
                            End If
                        Next pp

                        Form2.再生ToolStripMenuItem.Text = "再生"
                        AllPauseFrag = 1 '全ての動画が待機状態かどうか（１：停止中）
                        EnablePause()
                        ViewWn()
                        Timer3.Interval = 50
                        Timer3.Enabled = True
                End Select
                For qq = 0 To WnCount
                    StopFrag(qq) = 2
                Next qq
            Else
                ' In the resume path each loaded player is played, and an exception from play is
                ' swallowed so the remaining players still start.
                For pp = 0 To WnCount
                    If MediaWn(pp).URL <> "" Then
                        PauseFrag(pp) = 0
                        Try
                            MediaWn(pp).Ctlcontrols.play()
                        Catch ex As Exception

                        End Try
                    End If
                Next pp

                AllPauseFrag = 0 '全ての動画が停止していなかった場合

                For pp = 0 To WnCount
                    StopFrag(pp) = 1
                Next pp
            End If

            If AllNowPoint > -1 Then
                HScrollBar1.Enabled = True
            End If
            動画を登録ToolStripMenuItem.Enabled = False

            ' Timer9 starts, with RoteMov reset to 0, only when the click left the players
            ' running.
            If AllPauseFrag = 0 Then '全ての動画が停止していなかった場合
                RoteMov = 0
                Timer9.Enabled = True
            End If
        End If
    End Sub

    Public Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim kk As Integer

        ' With CtlMode 1, the stop only resets PPSFrag and every StopFrag to 0 and updates the
        ' buttons.
        If CtlMode = 1 Then
            MsgBox("Lost")
            PPSFrag = 0 '制御モードの１つ目（１：一時停止）
            For kk = 0 To WnCount
                StopFrag(kk) = 0
            Next
            EnableStop()
        Else
            AllStop()
            ' The scroll values use the same Maximum - LargeChange + 1 scaling as Timer1, and the
            ' guard excludes a zero span and a StPoint beyond it. PictureBox1 moves from 31 pixels
            ' toward ClientSize.Width - 38: at width 800 with StPoint a quarter of the span, Left
            ' = 31 + 731/4 = 213.75, assigned as 214.
            If AllEn - AllSt > 0 And StPoint < AllEn - AllSt Then
                HScrollBar2.Value = StPoint * (HScrollBar2.Maximum - HScrollBar2.LargeChange + 1) / (AllEn - AllSt)
                Form2.HScrollBar1.Value = StPoint * (Form2.HScrollBar1.Maximum - Form2.HScrollBar1.LargeChange + 1) / (AllEn - AllSt)
                PictureBox1.Left = 31 + (ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
            End If
            UnViewWn()
            WnChange()
            StopClickFrag = 1 '停止ボタン操作中かどうか。（１：停止中）
        End If
    End Sub

End Class
