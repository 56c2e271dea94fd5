' Moves one media window along the shared timeline and keeps the markers, scroll bars and players
' in step with it. It also switches the output form in and out of full screen, and loads a dropped
' pmp project after offering to save the current one. SlideMov clamps the selected window's offset
' against the other windows, rebases StPoint and EnPoint on another window's offset and maps every
' point to pixels and scroll values. It then starts, pauses or stops each player from AllNowPoint.
' DropPMP stops both Form1 timers before LoadPMP runs, and keeps the folder of a dialog-saved or
' loaded file in PathPmp.
Imports Ionic.Zip

Partial Module Module1

    ''' <summary>
    ''' When 1, each SlideMov call advances AllNowPoint by one Timer3 interval, and it drops back to
    ''' 0 once AllNowPoint passes AllEn.
    ''' </summary>
    Public PPSFrag As Integer
    ''' <summary>
    ''' Per-window mode read by SlideMov: 0 seeks and holds the player, 1 keeps it playing and 2
    ''' pauses it. All entries reset to 0 when playback passes AllEn.
    ''' </summary>
    Public StopFrag() As Integer


    ''' <summary>
    ''' SlideA is the new timeline offset for window SelWn. Windows with an empty URL are skipped
    ''' throughout.
    ''' </summary>
    Sub SlideMov(ByVal SlideA As Single)
        Dim k As Integer
        Dim KK As Integer
        Dim StMgnP As Single
        Dim EnMgnP As Single
        Dim SMp As Single
        Dim ZMp As Single
        Dim AllSlMp As Integer
        DFrag = 0
        AllSlMp = 0
        ShiftPoint(SelWn) = SlideA
        ZMp = 0
        SMp = 0
        ' ZMp becomes the latest end (offset plus length PlayCtl(k,2)) of the other loaded
        ' windows. It stays 0 when there are none, so the selected offset is then clamped to 0.
        For k = 0 To WnCount
            If MediaWn(k).URL() <> "" Then
                If k <> SelWn Then
                    If ShiftPoint(k) + PlayCtl(k, 2) > ZMp Then
                        ZMp = ShiftPoint(k) + PlayCtl(k, 2)
                    End If
                End If
            End If
        Next k
        If ZMp < ShiftPoint(SelWn) Then
            ShiftPoint(SelWn) = ZMp
            AllSlMp = 1
        End If
        SMp = ZMp
        For k = 0 To WnCount
            If MediaWn(k).URL() <> "" Then
                If k <> SelWn Then
                    If ShiftPoint(k) < SMp Then
                        SMp = ShiftPoint(k)
                    End If
                End If
            End If
        Next k
        ' SMp is the earliest start of the other windows. If the selected clip would end before
        ' it, the clip is pulled back to end there, so it always touches the others' span. For
        ' example, SMp 20 and length 8 give offset 12.
        If SMp > ShiftPoint(SelWn) + PlayCtl(SelWn, 2) Then
            ShiftPoint(SelWn) = (SMp - PlayCtl(SelWn, 2))
            AllSlMp = 1
        End If
        For k = 0 To WnCount
            If MediaWn(k).URL() <> "" Then
                If k <> SelWn Then
                    KK = k
                    ' The margins hold StPoint and EnPoint relative to the last loaded other
                    ' window KK. If none is loaded, KK and both margins stay 0.
                    StMgnP = (StPoint - ShiftPoint(KK))
                    EnMgnP = (EnPoint - ShiftPoint(KK))
                End If
            End If
        Next k
        StEnPointMax = 0
        If StPoint < 1 And EnPoint > AllEn - 1 Then
            StEnPointMax = 1
        End If
        LinePaint()
        ' The subtracted amount is how far ShiftPoint(KK) has moved since the margins were taken,
        ' so the play and set points shift with it. It is zero if the offset is unchanged.
        AllNowPoint = AllNowPoint - (StPoint - ShiftPoint(KK) - StMgnP)
        SetPoint = SetPoint - (StPoint - ShiftPoint(KK) - StMgnP)
        If SetPoint < 0 Then
            SetPoint = 0
        End If
        If SetPoint > AllEn Then
            SetPoint = AllEn
        End If
        If AllNowPoint < 0 Then
            AllNowPoint = 0
        End If
        If AllNowPoint > AllEn Then
            AllNowPoint = AllEn
        End If
        '座標計算
        StPoint = ShiftPoint(KK) + StMgnP
        ' Each point is clamped to 0..AllEn after rebasing.
        If StPoint < 0 Then
            StPoint = 0
        End If
        If StPoint > AllEn Then
            StPoint = AllEn
        End If
        EnPoint = ShiftPoint(KK) + EnMgnP
        If EnPoint < 0 Then
            EnPoint = 0
        End If
        If EnPoint > AllEn Then
            EnPoint = AllEn
        End If
        '座標は録画時間－１が最大
        If AllEn - AllSt = 0 Then
            ' A zero-length timeline would divide by zero below, so every marker is parked at the
            ' left edge, x = 31.
            StPoint = 0
            EnPoint = 0
            SetPoint = 0
            Form1.PictureBox2.Left = 31
            Form1.PictureBox4.Left = 31
            Form1.PictureBox5.Left = Form1.PictureBox2.Left
            Form1.PictureBox5.Width = Form1.PictureBox4.Left - Form1.PictureBox2.Left + 1
            Form1.PictureBox1.Left = 31
            Form1.PictureBox3.Left = 31
        Else
            ' Pixel x is 31 plus the point's share of the track width, ClientSize.Width minus 69.
            ' For example, width 669, range 60 and point 30 give 31 + 600 * 30 / 60 = 331.
            Form1.PictureBox2.Left = CInt(31 + (Form1.ClientSize.Width - 69) * StPoint / (AllEn - AllSt))
            Form1.PictureBox4.Left = CInt(31 + (Form1.ClientSize.Width - 69) * EnPoint / (AllEn - AllSt))
            Form1.PictureBox5.Left = Form1.PictureBox2.Left
            ' The +1 makes the band include both marker columns.
            Form1.PictureBox5.Width = Form1.PictureBox4.Left - Form1.PictureBox2.Left + 1
            Form1.PictureBox1.Left = CInt(31 + (Form1.ClientSize.Width - 69) * AllNowPoint / (AllEn - AllSt))
            Form1.PictureBox3.Left = CInt(31 + (Form1.ClientSize.Width - 69) * SetPoint / (AllEn - AllSt))
        End If
        Form1.NumericUpDown2.Value = CDec(Math.Round(StPoint, 1))
        Form1.NumericUpDown3.Value = CDec(Math.Round(SetPoint, 1))
        Form1.NumericUpDown4.Value = CDec(Math.Round(EnPoint, 1))
        If AllEn - AllSt > 0 Then
            ' Maximum - LargeChange + 1 is the highest value a user can scroll to, so a point at
            ' the range end maps there. For example, Maximum 109 and LargeChange 10 with point 30
            ' of 60 give 50.
            Form1.HScrollBar3.Value = CType(StPoint * (Form1.HScrollBar3.Maximum - Form1.HScrollBar3.LargeChange + 1) / (AllEn - AllSt), Integer)
            Form1.HScrollBar6.Value = CType(EnPoint * (Form1.HScrollBar6.Maximum - Form1.HScrollBar6.LargeChange + 1) / (AllEn - AllSt), Integer)
            Form1.HScrollBar5.Value = CType(SetPoint * (Form1.HScrollBar5.Maximum - Form1.HScrollBar5.LargeChange + 1) / (AllEn - AllSt), Integer)
        End If

        For k = 0 To WnCount
            If MediaWn(k).URL <> "" Then
                Dim MgP As Single
                ' MgP is the global play time expressed inside window k's clip. Outside the open
                ' interval (0, length) the player is stopped.
                MgP = (AllNowPoint - ShiftPoint(k))
                If MgP > 0 And MgP < PlayCtl(k, 2) Then
                    Select Case StopFrag(k)
                        Case 0
                            If MediaWn(k).playState = WMPLib.WMPPlayState.wmppsStopped Or MediaWn(k).playState = WMPLib.WMPPlayState.wmppsPaused Then
                                MediaWn(k).Ctlcontrols.play()
                                ' The position wraps into the segment from PlayCtl(k,11) to
                                ' PlayCtl(k,12). For example, MgP 15 with segment 2..7 gives 15
                                ' Mod 5 + 2 = 2.
                                MediaWn(k).Ctlcontrols.currentPosition = (AllNowPoint - ShiftPoint(k)) Mod (PlayCtl(k, 12) - PlayCtl(k, 11)) + PlayCtl(k, 11)
                            End If
                            ' In mode 0 a player reported as playing is paused, so the player is
                            ' positioned rather than left running.
                            If MediaWn(k).playState = WMPLib.WMPPlayState.wmppsPlaying Then
                                MediaWn(k).Ctlcontrols.pause()
                            End If
                        Case 1
                            If MediaWn(k).playState = WMPLib.WMPPlayState.wmppsPaused Or MediaWn(k).playState = WMPLib.WMPPlayState.wmppsStopped Then
                                MediaWn(k).Ctlcontrols.play()
                            End If
                        Case 2
                            If MediaWn(k).playState = WMPLib.WMPPlayState.wmppsPlaying Then
                                MediaWn(k).Ctlcontrols.pause()
                            End If
                    End Select
                Else
                    MediaWn(k).Ctlcontrols.stop()
                End If
            End If
        Next k

        If PPSFrag = 1 Then
            ' Interval is in milliseconds, so a 100 ms Timer3 advances 0.1 seconds per call.
            AllNowPoint = CSng(AllNowPoint + Form1.Timer3.Interval / 1000)
            If AllNowPoint > AllEn Then
                PPSFrag = 0
                For k = 0 To WnCount
                    StopFrag(k) = 0
                Next k
            End If
        End If

    End Sub
    ''' <summary>
    ''' Toggles Form2 between full screen, which is borderless and maximized, and the window state
    ''' saved in KeepWindowState. SetSize runs after either branch.
    ''' </summary>
    Sub SwitchWindow()
        ' Full screen is recognised by the borderless window, which only full screen makes (Mono
        ' reads no maximized state back); a normally maximized window goes to full screen.
        If Form2.FormBorderStyle = Windows.Forms.FormBorderStyle.None Then
            Form2.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            Form2.WindowState = KeepWindowState
            Form2.Label1.Visible = False
            ' Setting TopMost on and straight off raises the form to the front without keeping it
            ' above other windows.
            Form2.TopMost = True
            Form2.TopMost = False
            TopForm = 2
            Form2.Timer2.Enabled = False
            Form2.Button3.Text = "□"
        Else
            Form2.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            ' The state is saved before maximizing so that leaving full screen can restore it.
            KeepWindowState = CInt(Form2.WindowState)
            Form2.WindowState = FormWindowState.Maximized
            Form2.Label1.Text = ""
            Form2.Label1.Visible = True
            Form2.TopMost = True
            Form2.TopMost = False
            TopForm = 2
            Form2.Timer2.Enabled = True
            Form2.Button3.Text = "◇"
        End If
        SetSize()

    End Sub
    ''' <summary>
    ''' Replaces the open project with FileName. If the current project has changes, the user is
    ''' first asked whether to save it, and Cancel in either dialog aborts the load.
    ''' </summary>
    Sub DropPMP(ByVal FileName As String)
        Dim i As Integer
        Dim j As Integer

        'ファイルの紐ウィンドウ数を確認
        Dim WnEx As Integer
        Dim k As Integer
        WnEx = 0
        For i = 0 To WnCountY
            For j = 0 To WnCountX
                ' Windows are numbered row by row. With 3 columns (WnCountX 2), row 1 column 2 is
                ' index 5.
                k = i * (WnCountX + 1) + j
                If MediaWn(k).URL() <> "" Then
                    WnEx = WnEx + 1
                End If
            Next j
        Next i
        '紐ウィンドウが開いていたら保存確認
        If ChangeFrag = 1 And WnEx > 0 Then
            'ファイル名が空欄なら補う
            Dim keep_NowFileName As String
            ' The name is only filled in for the prompt and the dialog. Both cancel paths restore
            ' it.
            keep_NowFileName = NowFileName
            If NowFileName = "" Then
                NowFileName = DefaultFileName
            End If
            'ファイルが変更されたことを保存
            '手前に表示
            Form2.TopMost = True
            Form2.TopMost = False
            TopForm = 2

            Select Case MessageBox.Show(NowFileName & "の変更を保存しますか？", "確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    'pmpファイル上書き保存
                    If LoadPmpFrag = 1 Then
                        SavePMP(NowFileRoot)
                    Else
                        'pmpファイル保存ダイアログを開く
                        With Form1.SaveFileDialog1
                            'タイトルを設定する
                            .Title = "pmpファイルの保存"

                            .AddExtension = True
                            .DefaultExt = "pmp"

                            'ファイルフィルタを設定する
                            .Filter = "pmpファイル|*.pmp"

                            'フォルダを固定する場合
                            If PathPmp <> "" Then
                                .InitialDirectory = PathPmp  '指定する文字列可
                            End If

                            'はじめに水色で選択状態にさせる文字列を指定する
                            If NowFileName <> "" Then
                                .FileName = NowFileName
                            Else
                                .FileName = DefaultFileName
                            End If

                        End With

                        'ダイアログを表示する
                        If Form1.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            'OK （保存）ボタンがクリックされたとき
                            SavePMP(Form1.SaveFileDialog1.FileName)
                            ' The loop scans back from the end for the last \ or / and keeps the
                            ' path up to and including it. For example, "C:\a\b.pmp" gives
                            ' "C:\a\".
                            For i = 0 To CInt(Len(Form1.SaveFileDialog1.FileName)) - 1
                                If Mid(Form1.SaveFileDialog1.FileName, CInt(Len(Form1.SaveFileDialog1.FileName) - i), 1) Like "[\/]" Then
                                    PathPmp = Mid(Form1.SaveFileDialog1.FileName, 1, CInt(Len(Form1.SaveFileDialog1.FileName) - i))
                                    Exit For
                                End If
                            Next i
                        Else
                            'キャンセルされたとき
                            NowFileName = keep_NowFileName
                            Exit Sub
                        End If

                    End If
                Case Windows.Forms.DialogResult.No
                    '上書き保存を行わず、新しいpmpを読み込む
                Case Windows.Forms.DialogResult.Cancel
                    NowFileName = keep_NowFileName
                    Exit Sub
            End Select
        End If

        'すべてのウィンドウを閉じる
        UnViewWn()

        'pmpの読み込み
        LoadPath = FileName
        Dim z As Integer
        ' Resetting z restarts the count, so the loop ends only after two DoEvents passes in a row
        ' find both timers off. This also catches a timer that gets re-enabled while pending
        ' messages run.
        For z = 0 To 2
            If Form1.Timer2.Enabled = True Then
                Form1.Timer2.Enabled = False
                z = 0
            End If
            If Form1.Timer3.Enabled = True Then
                Form1.Timer3.Enabled = False
                z = 0
            End If
            Application.DoEvents()
        Next z
        LoadPMP(FileName)

        For i = 0 To CInt(Len(FileName)) - 1
            If Mid(FileName, CInt(Len(FileName) - i), 1) Like "[\/]" Then
                PathPmp = Mid(FileName, 1, CInt(Len(FileName) - i))
                Exit For
            End If
        Next i

        ' Dropping is enabled again once the new project is loaded, and WnChange rebuilds the
        ' windows for it.
        Form2.AllowDrop = True
        WnChange()
        Form2.PictureBox1.Visible = False

    End Sub

End Module
