' Handles the timeline side of the main form, meaning how the mouse works the per-player progress
' bars, the range scroll bar, file drops onto the two group boxes, the Timer2 repositioning loop
' and opening a pmp file. Many handlers share form-level state. SelWn is the selected player,
' StPoint/EnPoint/SetPoint are times on a span of AllEn - AllSt seconds, ShiftPoint holds each
' player's offset, and HideWin and MediaWn(i).URL tell whether a player is shown and loaded. Pixel
' positions use one mapping throughout, 31 + (ClientSize.Width - 69) * time / span, and scroll
' values use time * (Maximum - LargeChange + 1) / span. Timer2 aligns paused players, then hands
' back to Timer3, which restarts at 50 ms.
Imports System.Web
Imports WMPLib
Imports Ionic.Zip

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "プロパティ過加工（再生の操作系)-----------------------------------------------------------------------------------------------------------------------------------"

    '***********************************************
    'プログレスバー１（処理）
    '***********************************************
    Private Sub PrBar1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrBar1.DoubleClick, PrBar2.DoubleClick, PrBar3.DoubleClick, PrBar4.DoubleClick, PrBar5.DoubleClick, PrBar6.DoubleClick, PrBar7.DoubleClick, PrBar8.DoubleClick, PrBar9.DoubleClick, _
        PrBar10.DoubleClick, PrBar11.DoubleClick, PrBar12.DoubleClick, PrBar13.DoubleClick, PrBar14.DoubleClick, PrBar15.DoubleClick, PrBar16.DoubleClick, PrBar17.DoubleClick, PrBar18.DoubleClick

        ' Acts only when no slide is in progress and the player is shown. Only the outer thirds of
        ' the bar react: with a 300 px bar, PrBarClick above 200 seeks to EnPoint minus
        ' PlayCtl(SelWn, 2), below 100 seeks to StPoint, and 100 to 200 does nothing.
        If SlideArrow = 0 And HideWin(SelWn) = 1 Then
            SelWn = sender.tag - 1
            If PrBarClick > ProgressBar(SelWn).Width * 2 / 3 Then SlideMov(EnPoint - PlayCtl(SelWn, 2))
            If PrBarClick < ProgressBar(SelWn).Width * 1 / 3 Then SlideMov(StPoint)
            ' Set so that the MouseUp which follows skips the drag handling and only hides the
            ' overlay.
            PrBarDoubleClickFrag = 1
            ChangeFR(0)
        End If
        ' Focus returns to Button1 in every case, whether or not a seek happened.
        Button1.Focus()
    End Sub
    Public Sub PrBar1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PrBar1.MouseDown, PrBar2.MouseDown, PrBar3.MouseDown, PrBar4.MouseDown, PrBar5.MouseDown, PrBar6.MouseDown, PrBar7.MouseDown, _
        PrBar8.MouseDown, PrBar9.MouseDown, PrBar10.MouseDown, PrBar11.MouseDown, PrBar12.MouseDown, PrBar13.MouseDown, PrBar14.MouseDown, PrBar15.MouseDown, PrBar16.MouseDown, PrBar17.MouseDown, PrBar18.MouseDown
        ' With CheckBox4 checked, presses on a hidden player's bar are ignored entirely, before
        ' the selection changes.
        If CheckBox4.Checked = True Then
            If HideWin(sender.tag - 1) = 0 Then Exit Sub
        End If


        SelWn = sender.tag - 1

        PictureBox9.BackColor = Color.MediumTurquoise
        WnChange()


        ' DFX keeps the press position so MouseUp can turn the horizontal drag distance into a
        ' time shift.
        If HideWin(SelWn) = 1 Then      'プレイヤーが表示中であれば通常の処理
            DFrag = 1
            DFX = e.X

            If SlideArrow = 0 Then
                ' PictureBox6 is laid exactly over the selected bar as a drag overlay; MouseUp
                ' copies its bounds back onto the bar.
                With Me.PictureBox6
                    .Left = ProgressBar(SelWn).Left
                    .Top = ProgressBar(SelWn).Top
                    .Width = ProgressBar(SelWn).Width
                    .Height = ProgressBar(SelWn).Height
                    .Visible = True
                    BarLeft = e.X - .Left
                    .Image = Nothing

                    Dim WaGraphics As Graphics = AutoGraphics(PictureBox6)
                    Dim WaPen As New Drawing.Pen(Color.CadetBlue, 1)

                    ' Draws PlayCtl(SelWn, 13) equal divisions as vertical lines. For example, a
                    ' 300 px overlay with 4 divisions gives 75 px steps and lines at 0, 75, 150
                    ' and 225. Lines are skipped when a step would be 1 px or less.
                    If PlayCtl(SelWn, 13) > 1 Then
                        Dim PicBoxCBunkatu As Integer = .Width / PlayCtl(SelWn, 13)

                        If PicBoxCBunkatu > 1 Then
                            For cou As Integer = 0 To PlayCtl(SelWn, 13) - 1
                                WaGraphics.DrawLine(WaPen, PicBoxCBunkatu * cou, 0, PicBoxCBunkatu * cou, .Height)
                            Next
                        End If
                    End If
                    WaPen.Dispose()
                    WaGraphics.Dispose()
                End With
            End If
        End If


        ' Every one of the 18 copy markers is reset and hidden on any press, including presses on
        ' hidden players when CheckBox4 is off.
        For cou As Integer = 0 To 17
            CopyIndex(cou) = 0
            If AddCopyPic(cou).Visible = True Then AddCopyPic(cou).Visible = False
        Next

    End Sub


    Private Sub PrBar1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PrBar1.MouseUp, PrBar2.MouseUp, PrBar3.MouseUp, PrBar4.MouseUp, PrBar5.MouseUp, PrBar6.MouseUp, PrBar7.MouseUp, PrBar8.MouseUp, _
        PrBar9.MouseUp, PrBar10.MouseUp, PrBar11.MouseUp, PrBar12.MouseUp, PrBar13.MouseUp, PrBar14.MouseUp, PrBar15.MouseUp, PrBar16.MouseUp, PrBar17.MouseUp, PrBar18.MouseUp

        Dim counter As Integer
        If CheckBox4.Checked = True Then
            If HideWin(sender.tag - 1) = 0 Then Exit Sub
        End If

        ' A double-click already did its seek, so this release only removes the overlay and clears
        ' the flag.
        If PrBarDoubleClickFrag = 1 Then
            PrBarDoubleClickFrag = 0
            PictureBox6.Visible = False
        Else
            ' A nonzero KeepPrbar makes this release do nothing except clear the flag (the Else
            ' branch).
            If KeepPrbar = 0 And SlideArrow = 0 And HideWin(SelWn) = 1 Then
                With ProgressBar(SelWn)
                    .Left = PictureBox6.Left
                    .Top = PictureBox6.Top
                    .Width = PictureBox6.Width
                    .Height = PictureBox6.Height
                End With
                Me.PictureBox6.Visible = False


                ' The drag distance in pixels is scaled to seconds over ClientSize.Width - 68 px.
                ' With a 120 s span and a 668 px client, dragging 50 px right gives ShiftPoint +
                ' 120 * 50 / 600, which is ShiftPoint + 10 s.
                If SlideArrow = 0 And DFX <> e.X Then
                    SlideMov(ShiftPoint(SelWn) - (AllEn - AllSt) * (DFX - e.X) / (Me.ClientSize.Width - 68))
                End If
                Button1.Focus()

                'レイヤー数調査
                If DFX <> e.X Then
                    ' Counts loaded players from index 0 through WnCount inclusive, and calls
                    ' ChangeFR(0) only when at least two are loaded.
                    counter = 0
                    For cnt As Integer = 0 To WnCount
                        If MediaWn(cnt).URL <> "" Then counter += 1
                    Next
                    If counter > 1 Then ChangeFR(0)
                End If
                SlideAllowOn()
            Else
                KeepPrbar = 0
            End If
            WnChange()
        End If
    End Sub
#End Region

#Region "進捗処理系-----------------------------------------------------------------------------------------------------------------------------------"
    Private Sub HScrollBar3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar3.Leave

    End Sub


    Private Sub HScrollBar3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar3.ValueChanged
        ' Only records the value and raises the ChageSCRCap(3) flag; other code picks these up.
        ChageSCR(3) = HScrollBar3.Value
        ChageSCRCap(3) = 1
    End Sub

    Private Sub HScrollBar3_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar3.Scroll

        Dim ArrayCreateOk, counter0, counter1, counter2 As Integer
        SetShift = 0
        ArrayCreateOk = 0

        ' Counts loaded players over the grid, indexing row by row as row * (WnCountX + 1) +
        ' column.
        For counter1 = 0 To WnCountY
            For counter2 = 0 To WnCountX
                counter0 = counter1 * (WnCountX + 1) + counter2

                If MediaWn(counter0).URL <> "" Then ArrayCreateOk += 1
            Next
        Next

        ' Timer3 is stopped while the start point is recomputed, and is restarted below only when
        ' playback is not idle.
        Timer3.Enabled = False

        ' Maps the scroll value to seconds. Maximum - LargeChange + 1 is the largest value a user
        ' can scroll to, so the full range covers the span. With a 200 s span, Maximum 109,
        ' LargeChange 10 and Value 25, StPoint is 200 * 25 / 100 = 50.
        StPoint = (AllEn - AllSt) * HScrollBar3.Value / (HScrollBar3.Maximum - HScrollBar3.LargeChange + 1)
        ' With no loaded player or a zero span, the start marker goes back to the left edge at 31
        ' px.
        If ArrayCreateOk = 0 Or AllEn - AllSt = 0 Then
            StPoint = 0
            PictureBox2.Left = 31
        ElseIf AllEn - AllSt > 0 Then
            PictureBox2.Left = 31 + (Me.ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
        End If
        ' Keeps EnPoint at least 1 s after StPoint and no later than AllEn. With AllEn 100,
        ' StPoint 99.5 and EnPoint 80, EnPoint first becomes 100.5, is capped to 100, and StPoint
        ' is pulled back to 99.
        If StPoint > EnPoint - 1 Then
            EnPoint = StPoint + 1
            If EnPoint > AllEn Then
                EnPoint = AllEn
                StPoint = EnPoint - 1
            End If
        End If
        ' Final clamp of StPoint to 0 through AllEn - 1 before it is shown.
        If StPoint > AllEn - 1 Then StPoint = AllEn - 1
        If StPoint < 0 Then StPoint = 0
        ' The up-down control shows the start rounded to one decimal place.
        NumericUpDown2.Value = Math.Round(StPoint, 1)
        LinePaint()
        ' AllNowPoint -1 is the idle state set in Timer2_Tick, so the playhead moves directly,
        ' except on a zero span. Otherwise Timer3 is restarted to resync it.
        If AllNowPoint = -1 Then
            If AllEn - AllSt > 0 Then PictureBox1.Left = 31 + (Me.ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
        Else
            Timer3.Interval = 50
            Timer3.Enabled = True
        End If
        ' ChangeFR is called here with 1, unlike the drag and drop paths, which use 0.
        ChangeFR(1)
    End Sub
#End Region

#Region "フォルダ作成系-----------------------------------------------------------------------------------------------------------------------------------"


    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyValue = Keys.Enter Then
            ' Enter selects the typed text and then runs the registration menu command with the
            ' same sender and arguments.
            TextBox9.SelectAll()
            Call 動画を登録ToolStripMenuItem_Click(sender, e)
        End If
    End Sub

#End Region

#Region "ドロップグループボックス"
    Private Sub GroupBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.DoubleClick, Me.DoubleClick
        ' Turning TopMost on and straight off brings Form2 to the front without keeping it pinned
        ' there; TopForm records which form was raised.
        Form2.TopMost = True
        Form2.TopMost = False
        TopForm = 2
    End Sub

    Private Sub GroupBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GroupBox1.DragDrop, Me.DragDrop

        Dim fileNames() As String
        ' Only the first dropped path is used; any further files are ignored.
        fileNames = CType(e.Data.GetData(DataFormats.FileDrop, False), String())

        ' A name ending in ".pmp" goes to DropPMP. Any other file loads into the selected player,
        ' and only when a player is selected.
        If Mid(fileNames(0), Len(fileNames(0)) - 3, 4) = ".pmp" Then
            DropPMP(fileNames(0))
        Else
            If SelWn > -1 Then
                LoadMov(SelWn, fileNames(0), 0, 0)
                WnChange()
                ChangeFR(0)
                ViewWn()
                DrugFrag = 0
            End If
        End If
    End Sub

    Private Sub GroupBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GroupBox1.DragEnter, Me.DragEnter
        ' Any file drop is accepted here; the type is checked only on drop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub GroupBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.DoubleClick
        Form2.TopMost = True
        Form2.TopMost = False
        TopForm = 2
    End Sub

    Private Sub GroupBox2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GroupBox2.DragDrop

        Dim fileNames() As String
        ' Dropping onto GroupBox2 loads the media into the selected player and then re-bases the
        ' whole timeline around it.
        fileNames = CType(e.Data.GetData(DataFormats.FileDrop, False), String())

        'ドロップした時に実行されるコード
        If Mid(fileNames(0), Len(fileNames(0)) - 3, 4) = ".pmp" Then
            DropPMP(fileNames(0))
        Else
            If SelWn <> -1 Then
                Dim counter1, counter2, maxX, counter As Integer
                Dim BasePoint, BasePointReferCount, BasePointSt, BasePointRefer, PosiPointRefer As Single

                ' NotOpenFrag is cleared before LoadMov, and the re-basing below runs only if it
                ' is still 0 afterwards.
                ChangeMovFrag = 1
                NotOpenFrag = 0
                LoadMov(SelWn, fileNames(0), 1, 0)
                If NotOpenFrag = 0 Then

                    ' BasePoint becomes the latest end time, offset plus duration, among the other
                    ' loaded players. It stays 0 when no other player is loaded.
                    For counter1 = 0 To WnCountY
                        For counter2 = 0 To WnCountX
                            maxX = counter1 * (WnCountX + 1) + counter2
                            If MediaWn(maxX).URL <> "" Then
                                If BasePoint < ShiftPoint(maxX) + MediaWn(maxX).currentMedia.duration And maxX <> SelWn Then BasePoint = ShiftPoint(maxX) + MediaWn(maxX).currentMedia.duration
                            End If
                        Next
                    Next



                    '最小
                    'BasePointReferを調べるため、この素材以外について最小値を調べる
                    BasePointReferCount = BasePoint
                    ' Finds the earliest offset among the other players, starting from BasePoint
                    ' so that the result is never larger than that end time.
                    For counter1 = 0 To WnCountY
                        For counter2 = 0 To WnCountX
                            maxX = counter1 * (WnCountX + 1) + counter2
                            If MediaWn(maxX).URL <> "" Then
                                If BasePointReferCount > ShiftPoint(maxX) And maxX <> SelWn Then BasePointReferCount = ShiftPoint(maxX)
                            End If
                        Next
                    Next

                    BasePointRefer = BasePointReferCount
                    ' The dropped media starts at the current StPoint.
                    ShiftPoint(SelWn) = StPoint
                    BasePointSt = BasePointRefer

                    'PosiPoinntReferを調べるためSlf以外の最大値を調べる
                    PosiPointRefer = 0
                    ' PosiPointRefer becomes the single longest duration among all loaded players,
                    ' the new one included, and is used as the total length.
                    For counter = 0 To WnCount
                        If MediaWn(counter).URL <> "" Then
                            If counter <> SelWn Then
                                If BasePointSt > ShiftPoint(counter) Then BasePointSt = ShiftPoint(counter)
                            End If
                            If PosiPointRefer < MediaWn(counter).currentMedia.duration Then
                                PosiPointRefer = MediaWn(counter).currentMedia.duration
                            End If
                        End If
                    Next

                    '全長を入れる
                    AllEn = PosiPointRefer

                    ' Shifts the markers so that the earliest other player sits at time 0.
                    ' Example: with others at offsets 5 and 20 and durations 30 and 10, BasePoint
                    ' is 35 and the reference is 5, so StPoint 12 becomes 7 and EnPoint is capped
                    ' at 30.
                    StPoint = StPoint - BasePointRefer
                    EnPoint = EnPoint - BasePointRefer

                    'スレイブ共通のEndPoint調整------------------------------------------------
                    If EnPoint > BasePoint - BasePointRefer Then EnPoint = BasePoint - BasePointRefer
                    ' SetPoint gets the same shift and is then kept between 0 and EnPoint.
                    SetPoint = SetPoint - BasePointRefer
                    If SetPoint > EnPoint Then SetPoint = EnPoint
                    If SetPoint < 0 Then SetPoint = 0

                    ScrollbarView()
                    LinePaint()

                    WnChange()
                    ChangeFR(0)

                    DrugFrag = 0
                    ' Moves the playhead with the usual pixel mapping after the view has been
                    ' rebuilt.
                    PictureBox1.Left = 31 + (Me.ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
                End If
            End If
        End If
    End Sub

    Private Sub GroupBox2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GroupBox2.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
#End Region

#Region "---------------------------------------------------------------------------------------------------------------------------進捗バーポイント調整(Timer2)"

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim counter, pointCheck As Integer


        ' With RestartFrag set, the timer only switches itself off.
        If RestartFrag = 1 Then       'クリック簡易スタート
            Timer2.Enabled = False
        Else
            ' Timer3 is halted while players are realigned to StPoint.
            If Timer3.Enabled = True Then Timer3.Enabled = False
            pointCheck = 0
            ' Each loaded player with PauseFragA set counts as pending. StartPointC aligns it, and
            ' it is then handled by its WMPLib playState (1 Stopped, 2 Paused, 3 Playing, 10
            ' Ready). Only the Paused case clears the flag, so the other players are revisited on
            ' later ticks until they too are paused.
            For counter = 0 To WnCount
                If MediaWn(counter).URL <> "" Then

                    If PauseFragA(counter) = 1 Then

                        pointCheck += 1

                        StartPointC(counter, StPoint)
                        Select Case MediaWn(counter).playState
                            Case 10     '終了した場合...
                                MediaWn(counter).Ctlcontrols.currentPosition = PlayStartTime
                                MediaWn(counter).Ctlcontrols.play()
                            Case 2      'ポーズ中..
                                MediaWn(counter).Ctlcontrols.currentPosition = PlayStartTime
                                PauseFragA(counter) = 0
                            Case 3      'プレイ中で止めたい時（プレイボタンがポーズになるケース）
                                MediaWn(counter).Ctlcontrols.pause()
                            Case 1      'そもそも停止だった場合
                                MediaWn(counter).Ctlcontrols.play()
                        End Select

                        '一旦動作をとめる
                        MediaWn(counter).Ctlcontrols.pause()

                    End If
                End If
            Next

            ' Nothing is pending any more, so either playback resumes or the idle display is
            ' updated.
            If pointCheck = 0 Then
                If RestartFrag = 1 Then   '再生中だったら再度スタート
                    PlayMov()
                    RestartFrag = 0

                    Timer3.Interval = 50
                    Timer3.Enabled = True
                Else
                    AllNowPoint = -1      '通常処理
                    ' Shows StPoint and the span in whole seconds, and for the selected player its
                    ' position and duration.
                    Label6.Text = Math.Round(StPoint) & "/" & Math.Round(AllEn - AllSt, 0) & "秒"

                    If MediaWn(SelWn).URL <> "" Then
                        Label5.Text = Math.Round(MediaWn(SelWn).Ctlcontrols.currentPosition, 0) & "/" & Math.Round(MediaWn(SelWn).currentMedia.duration, 0) & "秒"
                    Else
                        Label5.Text = "-/-秒"
                    End If
                    Timer2.Enabled = False

                    ' Markers and scroll bars are updated only for a positive span with StPoint
                    ' before its end.
                    If AllEn - AllSt > 0 And StPoint < AllEn - AllSt Then
                        PictureBox1.Left = 31 + (Me.ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
                        PictureBox2.Left = 31 + (Me.ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
                        PictureBox4.Left = 31 + (Me.ClientSize.Width - 69) * EnPoint / (AllEn - AllSt)
                        PictureBox3.Left = 31 + (Me.ClientSize.Width - 69) * SetPoint / (AllEn - AllSt)
                        Dim SBarSt As Single

                        ' The inverse of the scroll mapping: StPoint 50 on a 200 s span with
                        ' divisor 100 gives the value 25. A value is written only when it lies
                        ' strictly between 0 and Maximum, so a 0 leaves the bar where it is.
                        SBarSt = StPoint * (HScrollBar2.Maximum - HScrollBar2.LargeChange + 1) / (AllEn - AllSt)
                        If HScrollBar2.Maximum > SBarSt And SBarSt > 0 Then HScrollBar2.Value = SBarSt

                        SBarSt = StPoint * (Form2.HScrollBar1.Maximum - Form2.HScrollBar1.LargeChange + 1) / (AllEn - AllSt)
                        If Form2.HScrollBar1.Maximum > SBarSt And SBarSt > 0 Then Form2.HScrollBar1.Value = SBarSt

                        SBarSt = StPoint * (HScrollBar3.Maximum - HScrollBar3.LargeChange + 1) / (AllEn - AllSt)
                        If HScrollBar3.Maximum > SBarSt And SBarSt > 0 Then HScrollBar3.Value = SBarSt

                        SBarSt = EnPoint * (HScrollBar6.Maximum - HScrollBar6.LargeChange + 1) / (AllEn - AllSt)
                        If HScrollBar6.Maximum > SBarSt And SBarSt > 0 Then HScrollBar6.Value = SBarSt

                        SBarSt = SetPoint * (HScrollBar5.Maximum - HScrollBar5.LargeChange + 1) / (AllEn - AllSt)
                        If HScrollBar5.Maximum > SBarSt And SBarSt > 0 Then HScrollBar5.Value = SBarSt
                    End If


                    If StopClickFrag = 1 Then       'Playじゃない場合
                        ViewWn()
                    End If
                    ' A pending pmp load presses the play button once, and the flag is cleared
                    ' first so this does not repeat.
                    If SetPmpFrag = 1 Then
                        SetPmpFrag = 0
                        Me.Button1_Click(sender, e)     'キーによってプレイボタンを開く
                    End If
                End If
                ' A kept position overrides the -1 idle value set above.
                If AllNowPointKeep <> 0 Then
                    AllNowPoint = AllNowPointKeep
                    AllNowPointKeep = 0
                End If
            End If


            ' OverFrag hands control from Timer2 to Timer3 at 50 ms and clears LoadPmpFrag3.
            If OverFrag = 1 Then
                OverFrag = 0
                Timer2.Enabled = False
                Timer3.Interval = 50
                Timer3.Enabled = True
                LoadPmpFrag3 = 0
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Marks players 0 through WindowCount as shown, then refreshes the layout and sizes.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim counter As Integer
        For counter = 0 To WindowCount
            HideWin(counter) = 1
        Next
        WnChange()
        SetSize()

    End Sub
    Public Sub 開くToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 開くToolStripMenuItem.Click
        ' Raises this form the same way as Form2, with TopMost switched on then off.
        TopMost = True
        TopMost = False      'Me位置を最前面に
        TopForm = 1

        Dim count0, count1, count2, counter, posicount, selcount As Integer

        ' Refuses to open while Timer11 is running.
        If Timer11.Enabled = True Then
            MsgBox("他のpmpファイル読み込み中の為、この処理を継続できません")
            Exit Sub
        End If

        ' Counts loaded players; the save prompt only appears when something is loaded and
        ' ChangeFrag is 1.
        selcount = 0
        For count1 = 0 To WnCountY
            For count2 = 0 To WnCountX
                posicount = count1 * (WnCountX + 1) + count2
                If MediaWn(posicount).URL <> "" Then
                    selcount += 1
                End If
            Next
        Next

        If ChangeFrag = 1 And selcount > 0 Then

            ' The old name is kept so that Cancel can restore it; an empty name shows
            ' DefaultFileName in the prompt.
            Dim NowFileName2 As String = NowFileName
            If NowFileName = "" Then NowFileName = DefaultFileName

            TopMost = True
            TopMost = False      'Me位置を最前面に
            TopForm = 1

            Dim judgeResult As DialogResult = MessageBox.Show(NowFileName & "の変更を保存しますか？", "確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
            Select Case judgeResult
                Case DialogResult.Yes      'はい

                    ' A project that came from a pmp file is saved straight back to NowFileRoot;
                    ' otherwise a save dialog asks for a path.
                    If LoadPmpFrag = 1 Then
                        SavePMP(NowFileRoot)
                    Else
                        '上書き保存
                        With Me.SaveFileDialog1
                            .Title = "pmpファイルの保存"             'ダイアログのタイトル
                            .AddExtension = True                     'ファイル名の末尾にピリオドと拡張子を含む文字列を追加する
                            .DefaultExt = "pmp"                      '既定の拡張子
                            .Filter = "pmpファイル|*.pmp"     'ファイルの種類（拡張子）の一覧,

                            If PathPmp <> "" Then
                                .InitialDirectory = PathPmp     'ダイアログボックスで最初に表示するファイルのディレクトリ
                            End If
                            ' This second assignment replaces the dialog title with the folder
                            ' path.
                            .Title = PathPmp                     'ダイアログボックスのタイトル
                            If NowFileName <> "" Then
                                .FileName = NowFileName
                            Else
                                .FileName = DefaultFileName
                            End If
                        End With


                        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                            SavePMP(SaveFileDialog1.FileName)
                            ' Scans back from the end for the last '\' or '/' and keeps everything
                            ' up to it, that separator included. "C:\a\b.pmp" stops at count0 = 5
                            ' and gives "C:\a\".
                            For count0 = 0 To Len(SaveFileDialog1.FileName) - 1
                                If Mid(SaveFileDialog1.FileName, Len(SaveFileDialog1.FileName) - count0, 1) Like "[\/]" Then
                                    PathPmp = Mid(SaveFileDialog1.FileName, 1, Len(SaveFileDialog1.FileName) - count0)

                                    Exit For
                                End If
                            Next
                        Else
                            ' Cancelling the save dialog aborts the whole open and puts the name
                            ' back.
                            NowFileName = NowFileName2
                            Exit Sub
                        End If
                    End If

                ' No goes on to open without saving.
                Case DialogResult.No      'いいえ

                Case DialogResult.Cancel  'キャンセル
                    NowFileName = NowFileName2
                    Exit Sub
            End Select


        End If


        ' Players are hidden before the open dialog; Cancel shows them again only if any are
        ' loaded.
        UnViewWn()

        With Me.OpenFileDialog1
            .Title = "PMPファイルの読み込み"            'ダイアログのタイトル
            .Filter = "pmpファイル|*.pmp"     'ファイルの種類（拡張子）の一覧,
            .FileName = ""
            If PathPmp <> "" Then
                .InitialDirectory = PathPmp     'ダイアログボックスで最初に表示するファイルのディレクトリ
            End If
            .Title = PathPmp                     'ダイアログボックスのタイトル
        End With


        ' Form2 stops accepting drops while a file is opened, and only the Cancel branch turns
        ' drops back on here.
        Form2.AllowDrop = False

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Timer3 is stopped before LoadPMP so the timeline is not advanced during the load.
            Timer3.Enabled = False

            LoadPath = OpenFileDialog1.FileName
            LoadPMP(LoadPath)


            ' Keeps the opened file's folder, found the same way as after saving, as the next
            ' starting directory.
            For counter = 0 To Len(OpenFileDialog1.FileName) - 1
                If Mid(OpenFileDialog1.FileName, Len(OpenFileDialog1.FileName) - counter, 1) Like "[\/]" Then
                    PathPmp = Mid(OpenFileDialog1.FileName, 1, Len(OpenFileDialog1.FileName) - counter)

                    Exit For
                End If
            Next

        Else
            If selcount > 0 Then ViewWn() Else UnViewWn()
            Form2.AllowDrop = True
        End If
    End Sub

End Class
