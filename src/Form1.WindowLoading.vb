' Drives the staged loading of media and images into the form's numbered window slots, one slot
' per timer tick. Timer10 and Timer11 each read the shared index RoteMov, work on that slot, and
' advance RoteMov only once the slot has started playing, shows a picture, or has been given up.
' When the index passes WnCount, each runs its finishing block and switches itself off. Timer12
' works the same way through the two entries of SwapMovNo and SwapMovPath, seeking each to the
' start point. Load errors are queued in ErrMsgLog with ErrCloseSel in Timer10 but shown in a
' message box in Timer11, and the NumericUpDown handlers call ChangeFR(1) when a field differs
' from ChageCel.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The slot index is copied from RoteMov at entry, so increments of RoteMov made during the
    ''' tick only take effect on the next tick. chkPic and chkZip run before ChkPicFlag and
    ''' ChkZipFlag are tested; those flags pick the media branch or the picture and archive branch.
    ''' </summary>
    Private Sub Timer10_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer10.Tick
        Dim MoviLoadTxt = RoteMov
        Dim ErrFrag = 0
        If DragMov(MoviLoadTxt) <> "" Then
            chkPic(DragMov(MoviLoadTxt))
            chkZip(DragMov(MoviLoadTxt))
            PanelPic(MoviLoadTxt).Visible = False
            ' MoniWin2 shows how many ticks this slot has taken so far.
            MoniWin2(MoviLoadTxt).Text = TimerCount(MoviLoadTxt)
            TimerCount(MoviLoadTxt) += 1
            If ChkPicFlag = 0 And ChkZipFlag = 0 Then
                Dim URLwk = DragMov(MoviLoadTxt)
                If MediaWn(MoviLoadTxt).playState <> WMPLib.WMPPlayState.wmppsPlaying And MediaWn(MoviLoadTxt).playState <> WMPLib.WMPPlayState.wmppsOpening Then
                    ' Only slots 0 to 17 are loaded, the same range whose TimerCount entries are
                    ' reset when loading finishes.
                    If MoviLoadTxt < 18 Then
                        Dim SetInt1 As Integer
                        ' While issuing a load the interval is halved with a floor of 1 ms, so 200
                        ' becomes 100 and 1 stays 1. The waiting branch below adds 50 per tick, so
                        ' polling speeds up on each new load and slows while one is pending.
                        If Timer10.Interval < 2 Then
                            SetInt1 = 1
                        Else
                            SetInt1 = Timer10.Interval / 2
                        End If
                        Timer10.Interval = SetInt1
                        ErrFrag = 1
                        Try
                            MediaWn(MoviLoadTxt).URL = DragMov(MoviLoadTxt)
                            MediaWn(MoviLoadTxt).settings.mute = True
                            MediaWn(MoviLoadTxt).Ctlcontrols.play()
                            ' LostTryFrag(slot, 0) counts load attempts, while column 1 is a
                            ' one-shot flag marking the slot as failed.
                            LostTryFrag(MoviLoadTxt, 0) += 1

                        Catch ex As Exception
                            ' A failure is logged once per slot: the entry stores the path and a
                            ' message, and ErrCloseSel keeps the slot for that entry. Clearing
                            ' DragMov and setting LostTryFrag(slot, 1) lets the check at the end
                            ' of this tick move on to the next slot.
                            TopForm = 1
                            MediaWn(MoviLoadTxt).URL = ""
                            If LostTryFrag(MoviLoadTxt, 1) = 0 Then
                                LostTryFrag(MoviLoadTxt, 1) = 1
                                MsgFrag = 1
                                ErrMsgLog(ErrMsgLogCount, 0) = DragMov(MoviLoadTxt)
                                ErrMsgLog(ErrMsgLogCount, 1) = "ファイルを開くことができませんでした。"
                                DragMov(MoviLoadTxt) = ""
                                ErrCloseSel(ErrMsgLogCount) = MoviLoadTxt
                                ErrMsgLogCount += 1
                            End If
                        End Try

                        ' After more than 100 attempts without reaching playing or opening, the
                        ' slot is failed the same way as on an exception.
                        If LostTryFrag(MoviLoadTxt, 0) > 100 Then
                            TopForm = 1
                            MediaWn(MoviLoadTxt).URL = ""
                            If LostTryFrag(MoviLoadTxt, 1) = 0 Then
                                LostTryFrag(MoviLoadTxt, 1) = 1
                                MsgFrag = 1
                                ErrMsgLog(ErrMsgLogCount, 0) = DragMov(MoviLoadTxt)
                                ErrMsgLog(ErrMsgLogCount, 1) = "ファイルを開くことができませんでした。"
                                DragMov(MoviLoadTxt) = ""
                                ErrCloseSel(ErrMsgLogCount) = MoviLoadTxt
                                ErrMsgLogCount += 1
                            End If
                        End If
                        ' Only a slot not marked failed is prepared. Its shift is taken from
                        ' StPoint, PlayCtlCls clears its play settings, and any picture or archive
                        ' entry left from before is dropped.
                        If LostTryFrag(MoviLoadTxt, 1) = 0 Then
                            ShiftPoint(MoviLoadTxt) = StPoint
                            PlayCtlCls(MoviLoadTxt)
                            LoadSel = MoviLoadTxt
                            PictureBoxPic(MoviLoadTxt).ImageLocation = ""
                            ZipPath(MoviLoadTxt, 0) = ""
                            ZipPath(MoviLoadTxt, 1) = ""
                        End If
                    End If
                Else
                    ' Each waiting tick lengthens the interval by 50 ms and adds it to OpenCycle.
                    ' Starting at 50 ms, the sums run 100, 250, 450, 700, 1000, 1350, so an
                    ' OpenTimeOver of 1 second cancels on the sixth tick.
                    Timer10.Interval += 50
                    OpenCycle += Timer10.Interval
                    If OpenCycle > (OpenTimeOver * 1000) Then
                        ' On timeout RoteMov is advanced here directly; the entry is logged,
                        ' DragMov is cleared and the player is stopped.
                        RoteMov += 1
                        OpenCycle = 0
                        ErrMsgLog(ErrMsgLogCount, 0) = DragMov(MoviLoadTxt)
                        ErrMsgLog(ErrMsgLogCount, 1) = "メディアのオープンに時間がかかりすぎている為キャンセルされました。"
                        ErrCloseSel(ErrMsgLogCount) = MoviLoadTxt
                        DragMov(MoviLoadTxt) = ""
                        ErrMsgLogCount += 1
                        MediaWn(MoviLoadTxt).Ctlcontrols.stop()
                    End If
                End If
            Else
                If MoviLoadTxt < 18 Then
                    ' ZipListUp runs before PicList(slot) and ZipZrrMsg are tested. The first
                    ' listed entry is then opened and shown from the slot's folder under
                    ' AppFolder, so slot 3 with entry a.jpg gives AppFolder\exttemp\3\a.jpg.
                    If ChkZipFlag > 0 Then
                        ZipListUp(DragMov(MoviLoadTxt), MoviLoadTxt)
                        If PicList(MoviLoadTxt).Items.Count > 0 And ZipZrrMsg = "" Then
                            ZipPath(MoviLoadTxt, 0) = DragMov(MoviLoadTxt)
                            ZipPath(MoviLoadTxt, 1) = ""
                            ZipPoint(MoviLoadTxt) = 0
                            ZipPath(MoviLoadTxt, 1) = PicList(MoviLoadTxt).Items.Item(ZipPoint(MoviLoadTxt))
                            ZipOpen(DragMov(MoviLoadTxt), ZipPath(MoviLoadTxt, 1), MoviLoadTxt)
                            With PictureBoxPic(MoviLoadTxt)
                                .ImageLocation = IO.Path.Combine(AppFolder, "exttemp", CStr(MoviLoadTxt), ZipPath(MoviLoadTxt, 1))
                            End With
                            ' The picture panel is placed at the media window's position.
                            PanelPic(MoviLoadTxt).Top = MediaWn(MoviLoadTxt).Top
                            PanelPic(MoviLoadTxt).Left = MediaWn(MoviLoadTxt).Left
                        Else
                            ' An archive with an error message or no listed images is logged, and
                            ' NoInactiveFrag(slot) lets the end-of-tick check move on.
                            ErrMsgLog(ErrMsgLogCount, 0) = DragMov(MoviLoadTxt)
                            If ZipZrrMsg <> "" Then
                                ErrMsgLog(ErrMsgLogCount, 1) = ZipZrrMsg
                            Else
                                ErrMsgLog(ErrMsgLogCount, 1) = "書庫ファイル内に画像ファイルが検出できませんでした。"
                            End If
                            ErrCloseSel(ErrMsgLogCount) = MoviLoadTxt
                            ErrMsgLogCount += 1
                            NoInAcive = 1
                            NoInactiveFrag(MoviLoadTxt) = 1
                        End If
                    Else
                        ZipPath(MoviLoadTxt, 0) = ""
                        ZipPath(MoviLoadTxt, 1) = ""
                        ZipPoint(MoviLoadTxt) = 0
                        With PictureBoxPic(MoviLoadTxt)
                            .ImageLocation = DragMov(MoviLoadTxt)
                        End With
                        PanelPic(MoviLoadTxt).Top = MediaWn(MoviLoadTxt).Top
                        PanelPic(MoviLoadTxt).Left = MediaWn(MoviLoadTxt).Left

                    End If
                    ' An archive with no entries only sets LoadSel. Otherwise the media window is
                    ' emptied, and the image is opened just to read its size, then disposed so the
                    ' file is not held open.
                    If ChkZipFlag > 0 And PicList(MoviLoadTxt).Items.Count = 0 Then
                        LoadSel = MoviLoadTxt
                    Else
                        MediaWn(MoviLoadTxt).URL = ""
                        Dim SetImg = Image.FromFile(PictureBoxPic(MoviLoadTxt).ImageLocation)
                        ' PlayCtl columns 3 and 4 hold the image width and height, columns 7 and 8
                        ' repeat the width, and column 9 repeats the height. Columns 8 and 9 give
                        ' the aspect ratio used below, and the media window is resized to the
                        ' image.
                        PlayCtl(MoviLoadTxt, 2) = 0
                        PlayCtl(MoviLoadTxt, 3) = SetImg.Width
                        PlayCtl(MoviLoadTxt, 4) = SetImg.Height
                        SetImg.Dispose()
                        PlayCtl(MoviLoadTxt, 5) = 0
                        PlayCtl(MoviLoadTxt, 6) = 0
                        PlayCtl(MoviLoadTxt, 7) = PlayCtl(MoviLoadTxt, 3)
                        PlayCtl(MoviLoadTxt, 8) = PlayCtl(MoviLoadTxt, 3)
                        PlayCtl(MoviLoadTxt, 9) = PlayCtl(MoviLoadTxt, 4)
                        PlayCtl(MoviLoadTxt, 10) = 0
                        PlayCtl(MoviLoadTxt, 11) = 0
                        PlayCtl(MoviLoadTxt, 12) = 0
                        PlayCtl(MoviLoadTxt, 13) = 1
                        MediaWn(MoviLoadTxt).Width = PlayCtl(MoviLoadTxt, 3)
                        MediaWn(MoviLoadTxt).Height = PlayCtl(MoviLoadTxt, 4)
                        MediaStEn(MoviLoadTxt, 0) = 0
                        MediaStEn(MoviLoadTxt, 1) = 0
                        MediaStEn(MoviLoadTxt, 2) = PlayCtl(MoviLoadTxt, 2)
                        MediaStEn(MoviLoadTxt, 3) = 0
                        LoadSel = MoviLoadTxt
                        ' The box in CstWnLoc columns 2 and 3 is shrunk on one side to the image's
                        ' width-to-height ratio. A 400 by 400 box with an 800 by 600 image gives 1
                        ' < 1.33, so the height becomes 400 * 600 / 800 = 300. With a 300 by 600
                        ' image, 1 >= 0.5, so the width becomes 400 * 300 / 600 = 200.
                        If (CstWnLoc(MoviLoadTxt, 2) / CstWnLoc(MoviLoadTxt, 3)) < (PlayCtl(MoviLoadTxt, 8) / PlayCtl(MoviLoadTxt, 9)) Then
                            CstWnLoc(MoviLoadTxt, 3) = CstWnLoc(MoviLoadTxt, 2) * PlayCtl(MoviLoadTxt, 9) / PlayCtl(MoviLoadTxt, 8)
                        Else
                            CstWnLoc(MoviLoadTxt, 2) = CstWnLoc(MoviLoadTxt, 3) * PlayCtl(MoviLoadTxt, 8) / PlayCtl(MoviLoadTxt, 9)
                        End If
                    End If
                End If
            End If

        Else
            ' With DragMov empty, a slot without a picture is skipped at once; a slot showing a
            ' picture is moved past by the check at the end of the tick.
            If MoviLoadTxt < 18 Then
                If PictureBoxPic(MoviLoadTxt).ImageLocation = "" Then
                    RoteMov += 1
                    OpenCycle = 0
                End If
            End If
        End If
        ' When the index passes WnCount, every slot has been handled: TimerCount is reset,
        ' CompMovOpen is cleared and windows holding a URL are counted. If any exist, ViewWn shows
        ' them before the timer switches itself off.
        If MoviLoadTxt > WnCount Then
            For clr = 0 To 17
                TimerCount(clr) = 0
            Next
            Dim MaxOpen = 0
            For n = 0 To WnCount
                CompMovOpen(n) = 0
                If MediaWn(n).URL <> "" Then
                    MaxOpen += 1
                    Timer10.Interval = 50
                End If
            Next
            If MaxOpen > 0 Then
                MovOnFrag = 1
                ViewWn()
            End If
            ChangeFR(0)
            Timer3.Enabled = False
            MsgFrag = 1
            Timer7.Enabled = True
            StEnPointMax = 0
            ' StEnPointMax is 1 when nothing opened or when the start and end points already cover
            ' 0 to AllEn.
            If MaxOpen = 0 Then
                StEnPointMax = 1
            Else
                If StPoint = 0 And EnPoint = AllEn Then
                    StEnPointMax = 1
                End If
            End If
            ' SetPointCenter marks whether SetPoint sits exactly halfway along AllEn - AllSt, such
            ' as 60 for a span of 120.
            If SetPoint = ((AllEn - AllSt) / 2) Then
                SetPointCenter = 1
            Else
                SetPointCenter = 0
            End If
            EnableStop()
            Timer10.Enabled = False
            MovOnFrag = 1
            SetSize()
            ' The message form's label is centred in its client area, so a 40 high label in a 200
            ' high area gets Top = 80.
            With FormMsg
                .Label1.Text = "メディア情報の取得中…"
                .Label1.Top = (.ClientSize.Height - .Label1.Height) / 2
                .Label1.Left = (.ClientSize.Width - .Label1.Width) / 2
            End With
        Else
            Dim OpenOK = 0
            ' A slot counts as open when it is playing, or, when NextMovOpen is set, once its
            ' position has passed half a second.
            If NextMovOpen = 0 Then
                If MediaWn(MoviLoadTxt).playState = WMPLib.WMPPlayState.wmppsPlaying Then
                    OpenOK = 1
                End If
            Else
                If MediaWn(MoviLoadTxt).Ctlcontrols.currentPosition > 0.5 Then
                    OpenOK = 1
                End If
            End If
            ' The slot is also left when it shows a picture, was marked inactive, or failed to
            ' load; the player is stopped before RoteMov moves on.
            If OpenOK = 1 Or PictureBoxPic(MoviLoadTxt).ImageLocation <> "" Or NoInactiveFrag(MoviLoadTxt) = 1 Or LostTryFrag(MoviLoadTxt, 1) = 1 Then
                MediaWn(MoviLoadTxt).Ctlcontrols.stop()
                RoteMov += 1
                OpenCycle = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by all 18 progress bars: the pointer's X is kept in PrBarClick, and PictureBox6
    ''' follows it, offset by BarLeft.
    ''' </summary>
    Private Sub PrBar1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PrBar1.MouseMove, PrBar2.MouseMove, PrBar3.MouseMove, PrBar4.MouseMove, PrBar5.MouseMove, PrBar6.MouseMove, PrBar7.MouseMove, PrBar8.MouseMove, PrBar9.MouseMove, PrBar10.MouseMove, PrBar11.MouseMove, PrBar12.MouseMove, PrBar13.MouseMove, PrBar14.MouseMove, PrBar15.MouseMove, PrBar16.MouseMove, PrBar17.MouseMove, PrBar18.MouseMove
        PrBarClick = e.X
        Me.PictureBox6.Left = e.X - BarLeft
    End Sub

    ''' <summary>
    ''' Works through the slots one per tick like Timer10_Tick, but takes paths from URLKeep,
    ''' reports load errors with a message box and updates Form2's progress bar.
    ''' </summary>
    Private Sub Timer11_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer11.Tick
        Dim MoviLoadTxt = RoteMov
        Dim ErrFrag = 0
        If URLKeep(MoviLoadTxt) <> "" Then
            chkPic(URLKeep(MoviLoadTxt))
            chkZip(URLKeep(MoviLoadTxt))
            If ChkPicFlag = 1 Or ChkZipFlag > 0 Then
                ' For an archive, the entry already stored in ZipPath(slot, 1) is reopened and
                ' shown from the slot's exttemp folder; a plain picture is shown from its own
                ' path. The acceptance check at the end of the tick takes any picture as ready.
                If ChkZipFlag > 0 Then
                    ZipPath(MoviLoadTxt, 0) = URLKeep(MoviLoadTxt)
                    ZipOpen(ZipPath(MoviLoadTxt, 0), ZipPath(MoviLoadTxt, 1), MoviLoadTxt)
                Else
                    ZipPath(MoviLoadTxt, 0) = ""
                    ZipPath(MoviLoadTxt, 1) = ""
                End If
                With PictureBoxPic(MoviLoadTxt)
                    If ChkZipFlag > 0 Then
                        .ImageLocation = IO.Path.Combine(AppFolder, "exttemp", CStr(MoviLoadTxt), ZipPath(MoviLoadTxt, 1))
                    Else
                        .ImageLocation = URLKeep(MoviLoadTxt)
                    End If
                End With
                PanelPic(MoviLoadTxt).Top = MediaWn(MoviLoadTxt).Top
                PanelPic(MoviLoadTxt).Left = MediaWn(MoviLoadTxt).Left
                Dim SetImg = Image.FromFile(PictureBoxPic(MoviLoadTxt).ImageLocation)
                SetImg.Dispose()
                PlayCtl(MoviLoadTxt, 2) = 0
                ' The media window takes the size already held in PlayCtl columns 3 and 4 rather
                ' than one read from the image.
                MediaWn(MoviLoadTxt).Width = PlayCtl(MoviLoadTxt, 3)
                MediaWn(MoviLoadTxt).Height = PlayCtl(MoviLoadTxt, 4)
                MediaStEn(MoviLoadTxt, 0) = 0
                MediaStEn(MoviLoadTxt, 1) = 0
                MediaStEn(MoviLoadTxt, 2) = PlayCtl(MoviLoadTxt, 2)
                MediaStEn(MoviLoadTxt, 3) = 0
            Else
                ' LoadPmpStFrag is set once a load has been issued, so later ticks wait for this
                ' slot instead of assigning its URL again. It is cleared when the slot is
                ' accepted.
                If MediaWn(MoviLoadTxt).playState <> WMPLib.WMPPlayState.wmppsPlaying And MediaWn(MoviLoadTxt).playState <> WMPLib.WMPPlayState.wmppsOpening And LoadPmpStFrag = 0 Then
                    ErrFrag = 1
                    Try
                        MediaWn(MoviLoadTxt).URL = URLKeep(MoviLoadTxt)
                        If MediaWn(MoviLoadTxt).playState <> WMPLib.WMPPlayState.wmppsPlaying Then
                            MediaWn(MoviLoadTxt).Ctlcontrols.play()
                        End If
                        LoadPmpStFrag = 1

                    Catch ex As Exception
                        ' Toggling TopMost brings the form to the front before the message box.
                        ' The window is left empty and the next tick goes on with the next one.
                        TopMost = True
                        TopMost = False
                        TopForm = 1
                        MsgBox("ファイルを開くことができませんでした")
                        MediaWn(MoviLoadTxt).URL = ""
                        RoteMov += 1
                        Me.Cursor = Cursors.Default
                        Form2.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                    LoadSel = MoviLoadTxt
                    ProgCount += 1
                    ' ProgCount is capped at LoadMovCountA - 1, so with 4 loads and ProgCount 2
                    ' the value is 2 * 100 / 4 = 50. A single load, or RoteMov reaching WnCount,
                    ' shows 100.
                    If ProgCount > (LoadMovCountA - 1) Then
                        ProgCount = (LoadMovCountA - 1)
                    End If
                    If LoadMovCountA = 1 Then
                        With Form2.ProgressBar1
                            .Value = 100
                        End With
                    Else
                        If LoadMovCountA > 0 Then
                            With Form2.ProgressBar1
                                .Value = ProgCount * 100 / LoadMovCountA
                            End With
                        End If
                        If RoteMov = WnCount Then
                            With Form2.ProgressBar1
                                .Value = 100
                            End With
                        End If
                    End If
                End If
            End If
        Else
            ' An empty slot has its player cleared, for slots 0 to 17 only, and is skipped.
            If MoviLoadTxt <= 17 Then
                MediaWn(MoviLoadTxt).URL = ""
            End If
            RoteMov += 1
        End If
        ' Picture panels are shown only for slots with an image and HideWin set, and SelWn becomes
        ' the first slot with a media URL and HideWin set.
        If MoviLoadTxt > WnCount Then
            Timer11.Enabled = False
            Form2.ProgressBar1.Visible = False
            Form2.ProgressBar1.Value = 0
            For n = 0 To WnCount
                If PictureBoxPic(n).ImageLocation <> "" And HideWin(n) = 1 Then
                    PanelPic(n).Visible = True
                Else
                    PanelPic(n).Visible = False
                End If
            Next
            For n = 0 To WnCount
                If MediaWn(n).URL <> "" And HideWin(n) = 1 Then
                    SelWn = n
                    Exit For
                End If
            Next
            ' ChangeFrag is saved here and restored after the calls and control updates below, so
            ' they leave its value unchanged.
            Dim FchChange = ChangeFrag
            EnableStop()
            LinePaint()
            Me.Cursor = Cursors.Default
            Form2.Cursor = Cursors.Default
            Application.DoEvents()
            ' Each opened media's duration is copied into PlayCtl column 10. Column 12 is clamped
            ' to it, and column 2 is recomputed as 12 minus 11: a duration of 90 with 12 = 120 and
            ' 11 = 10 gives 12 = 90 and 2 = 80.
            For n = 0 To WnCount
                If MediaWn(n).URL <> "" Then
                    If PlayCtl(n, 10) <> MediaWn(n).currentMedia.duration Then
                        PlayCtl(n, 10) = MediaWn(n).currentMedia.duration
                    End If
                    If PlayCtl(n, 12) > PlayCtl(n, 10) Then
                        PlayCtl(n, 12) = PlayCtl(n, 10)
                        PlayCtl(n, 2) = PlayCtl(n, 12) - PlayCtl(n, 11)
                    End If
                    MediaWn(n).Ctlcontrols.pause()
                    StopMov(n)
                End If
            Next
            SetSize()
            ' The start and end points are clamped to the loaded length. With AllEn = 60 and
            ' StPoint = 75, StPoint becomes 59, and an EnPoint under 59.1 is reset to 60; a
            ' negative StPoint sets both to 0.
            If (StPoint > AllEn - 1) Then
                StPoint = AllEn - 1
            End If
            If AllEn > 0 Then
                If EnPoint < (StPoint + 0.1) Then
                    EnPoint = AllEn
                End If
            End If
            If StPoint < 0 Then
                StPoint = 0
                EnPoint = 0
            End If
            NumericUpDown4.Value = EnPoint
            NumericUpDown2.Value = StPoint
            ChangeFrag = FchChange
            ' Markers are placed at Left = 31 + (ClientSize.Width - 69) * point / (AllEn - AllSt),
            ' so a width of 669, a span of 120 and StPoint 30 give 31 + 600 * 30 / 120 = 181. The
            ' span test avoids dividing by zero, and PictureBox5 stretches between the start and
            ' end markers.
            If AllEn - AllSt > 0 Then
                PictureBox2.Left = (31 + ((ClientSize.Width - 69) * StPoint) / (AllEn - AllSt))
                PictureBox4.Left = (31 + ((ClientSize.Width - 69) * EnPoint) / (AllEn - AllSt))
                PictureBox5.Left = PictureBox2.Left
                PictureBox5.Width = PictureBox4.Left - PictureBox2.Left + 1
                PictureBox1.Left = PictureBox2.Left
                PictureBox3.Left = (31 + ((ClientSize.Width - 69) * SetPoint) / (AllEn - AllSt))
                SetPmpFrag = 1
            End If
            RestartFrag = 0
            LoadPmpFrag = 1
            LoadPmpFrag2 = 1
            RoteClear()
            戻すToolStripMenuItem.Enabled = False
            ' ChangeFrag is cleared only when SendStackCount is 0; otherwise the count is reset
            ' and ChangeFrag keeps its value.
            If SendStackCount = 0 Then
                ChangeFrag = 0
            Else
                SendStackCount = 0
            End If
            ' The overwrite-save items are enabled only when the current file name differs from
            ' DefaultFileName.
            If NowFileName <> DefaultFileName Then
                上書き保存ToolStripMenuItem.Enabled = True
                Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = True
            End If
            保存ToolStripMenuItem.Enabled = True
            Form2.PMPファイルを保存ToolStripMenuItem.Enabled = True
            Button1.Enabled = True
            Form2.AllowDrop = True
            WnChange()
            EnablePlay()
            ProgCount = 0
            ' Form2 is brought to the front by toggling TopMost, as done for the form itself
            ' above.
            Form2.TopMost = True
            Form2.TopMost = False
            TopForm = 2
            Form2.Enabled = True
            Me.Enabled = True
            ArrowLoad = 0
            LoadPmpStFrag = 0
            Me.Cursor = Cursors.Default
            Form2.Cursor = Cursors.Default
            Dim ProgVal = Form2.ProgressBar1.Value
            Dim OpenMovCount = 0
            For i = 0 To WnCount
                If MediaWn(i).URL <> "" Then
                    OpenMovCount += 1
                End If
            Next
            ' With no media opened the routine stops here, so FormMsg is disposed only when at
            ' least one window holds media.
            If OpenMovCount = 0 Then
                Timer11.Enabled = False
                EnableStop()
                Exit Sub
            End If
            FormMsg.Dispose()
        Else
            Dim OpenOK = 0
            ' A slot is accepted when playing, paused or showing a picture; with NextMovPmp set, a
            ' position above zero counts in place of playing. Accepted media is paused, and its
            ' play state is shown in MoniWin.
            If NextMovPmp = 0 Then
                If MediaWn(MoviLoadTxt).playState = WMPLib.WMPPlayState.wmppsPlaying Or MediaWn(MoviLoadTxt).playState = WMPLib.WMPPlayState.wmppsPaused Or PictureBoxPic(MoviLoadTxt).ImageLocation <> "" Then
                    OpenOK = 1
                End If
            Else
                If MediaWn(MoviLoadTxt).Ctlcontrols.currentPosition > 0 Or MediaWn(MoviLoadTxt).playState = WMPLib.WMPPlayState.wmppsPaused Or PictureBoxPic(MoviLoadTxt).ImageLocation <> "" Then
                    OpenOK = 1
                End If
            End If
            If OpenOK = 1 Then
                MediaWn(MoviLoadTxt).Ctlcontrols.pause()
                MoniWin(MoviLoadTxt).Text = MediaWn(MoviLoadTxt).playState.ToString
                LoadPmpStFrag = 0
                RoteMov += 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the two slots named in SwapMovNo from SwapMovPath, one per tick, and seeks each to
    ''' StPoint less its ShiftPoint. Nothing runs while Timer2 is enabled.
    ''' </summary>
    Private Sub Timer12_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer12.Tick
        Me.Cursor = Cursors.WaitCursor
        Form2.Cursor = Cursors.WaitCursor
        If Timer2.Enabled = True Then
            Exit Sub
        End If
        Dim DefWk = RoteMov
        Dim StSet As Single
        If RoteMov < 2 Then
            If PictureBoxPic(SwapMovNo(RoteMov)).ImageLocation = "" Then
                ' A load is issued only while the player is neither playing nor opening. The slot
                ' is advanced once playback starts, after pausing and seeking; StPoint 10 with
                ' ShiftPoint 12 gives -2, which is clamped to 0.
                If MediaWn(SwapMovNo(RoteMov)).playState <> WMPLib.WMPPlayState.wmppsPlaying And MediaWn(SwapMovNo(RoteMov)).playState <> WMPLib.WMPPlayState.wmppsOpening Then
                    MediaWn(SwapMovNo(RoteMov)).URL = SwapMovPath(RoteMov)
                    If MediaWn(SwapMovNo(RoteMov)).URL <> "" Then
                        MediaWn(SwapMovNo(RoteMov)).Ctlcontrols.play()
                    End If
                End If

                If MediaWn(SwapMovNo(RoteMov)).URL <> "" Then
                    If MediaWn(SwapMovNo(RoteMov)).playState = WMPLib.WMPPlayState.wmppsPlaying Then
                        MediaWn(SwapMovNo(RoteMov)).Ctlcontrols.pause()
                        StSet = StPoint - ShiftPoint(SwapMovNo(RoteMov))
                        If StSet < 0 Then
                            StSet = 0
                        End If
                        MediaWn(SwapMovNo(RoteMov)).Ctlcontrols.currentPosition = StSet
                        RoteMov += 1
                    End If
                Else
                    ' A slot with no URL, or one showing a picture, is skipped.
                    RoteMov += 1
                End If
            Else
                RoteMov += 1
            End If
        End If
        ' After both entries the timer stops, RoteMov returns to 0, and the layout, playback state
        ' and controls are refreshed.
        If RoteMov = 2 Then
            Timer12.Enabled = False
            RoteMov = 0
            GroupBox2.Enabled = True
            DontClick = 0
            SetSize()
            ViewWn()
            AllStop()
            Form2.再生ToolStripMenuItem.Text = "再生"
            LinePaint()
            EnableStop()
            Timer2.Enabled = False
            HScrollBar2.Enabled = False
            PictureBox1.Visible = False
            RoteClear()
            Me.Cursor = Cursors.Default
            Form2.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Each LostFocus handler compares its field with the ChageCel entry of the same number and
    ''' calls ChangeFR(1) only when the value has changed.
    ''' </summary>
    Private Sub NumericUpDown2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown2.LostFocus
        If ChageCel(2) <> NumericUpDown2.Value Then
            ChangeFR(1)
        End If
    End Sub

    Private Sub NumericUpDown4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown4.LostFocus
        If ChageCel(4) <> NumericUpDown4.Value Then
            ChangeFR(1)
        End If
    End Sub

    Private Sub NumericUpDown3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown3.LostFocus
        If ChageCel(3) <> NumericUpDown3.Value Then
            ChangeFR(1)
        End If
    End Sub

    Private Sub NumericUpDown1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.LostFocus
        If ChageCel(1) <> NumericUpDown1.Value Then
            ChangeFR(1)
        End If
    End Sub
End Class
