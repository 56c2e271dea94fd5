' Refreshes both forms after the selected window changes, and stops all playback. WnChange reads
' shared state for window SelWn: the player in MediaWn, the picture in PictureBoxPic, the
' per-window PlayCtl settings, the CopyIndex multi-selection, MuteSw and HideWin. From these it
' picks one of three UI states: several windows selected, one window holding a video or picture,
' or nothing loaded. Each state sets which controls and menu items on Form1 and Form2 are enabled.
' WnChange then redraws the frame around PanelPic(SelWn), restacks the panels in one size mode and
' reapplies mute to every player. AllStop stops every window, clears the whole-play position and
' pause state, and places Form1's start and end markers.
Partial Module Module1


    ''' <summary>
    ''' Per-window index into the second dimension of PlayE, used to size the range bar below. A
    ''' negative value means no entry, and the bar then spans the full track.
    ''' </summary>
    Public PlayEint() As Integer
    Public PlayEintChange() As Integer
    Public PlayETime() As Single



    Public Sub WnChange()

        '繰り返し予納時間
        SingleRepSet = 0
        ' PlayCtl columns 11, 12 and 13 hold the selected window's repeat start, end and time;
        ' column 13 also seeds NumericUpDown5 further down.
        SingleRepST = PlayCtl(SelWn, 11)
        SingleRepEn = PlayCtl(SelWn, 12)
        SingleRepTime = PlayCtl(SelWn, 13)

        Form1.PictureBox9.BackColor = Color.MediumTurquoise

        Dim i, j As Integer

        ' Saves ChangeFrag so it can be put back after the controls below are set.
        Dim tmp = ChangeFrag
        Dim hidecount As Integer = 0

        ' Counts hidden windows over 0..WnCount inclusive. The frame visibility test near the end
        ' uses this count.
        For i = 0 To WnCount
            If HideWin(i) = 1 Then
                hidecount = hidecount + 1
            End If
        Next
        ' PmpOpenNow suppresses this one update. It is cleared to 0 later in the method, so the
        ' skip lasts for a single call.
        If PmpOpenNow = 0 Then
            Form1.NumericUpDown1.Value = CDec(Math.Round(ShiftPoint(SelWn), 1))
        End If


        Dim ccount As Integer = 0
        ' The selection count scans a fixed range of 0..17, while the loops elsewhere run to
        ' WnCount.
        For j = 0 To 17
            If CopyIndex(j) = 1 Then
                ccount = ccount + 1
            End If
        Next

        ' With nothing selected, SelWn becomes the selection. ccount stays 0, so control falls
        ' through to the single-window or empty branches rather than the multi-select one.
        If ccount = 0 Then
            CopyIndex(SelWn) = 1
        End If

        ' More than one window selected. Per-window controls are disabled, and only mute keeps an
        ' aggregate state.
        If ccount > 1 Then
            With Form1
                .Label5.Text = "-/-秒"
                .TextBox1.Text = CStr(ccount) & "つのウィンドウを選択"
                .Text = AppName & AppNameBut

                .Label12.Enabled = False
                .HScrollBar1.Enabled = False
                .HScrollBar4.Enabled = False
                .NumericUpDown1.Enabled = False
                .Label7.Enabled = False
                .GroupBox5.Enabled = False
                .GroupBox7.Enabled = False

                .ToolStripMenuItem1.Enabled = False
                .ToolStripMenuItem2.Enabled = False

                .動画を削除ToolStripMenuItem.Enabled = False
                .動画を変更ToolStripMenuItem.Enabled = False

                .PictureBox8.Visible = False
                .PictureBox9.Visible = False

                .NumericUpDown5.Value = 1

                .Button7.Enabled = False
                .Button8.Enabled = False
                .Button9.Enabled = False

                .再生範囲調整ToolStripMenuItem.Enabled = False
                .再生範囲調整ToolStripMenuItem1.Enabled = False

                .動画を登録ToolStripMenuItem.Enabled = False
                .ToolStripMenuItem3.Enabled = False

                .再生範囲調整ToolStripMenuItem1.Enabled = False
                .ToolStripMenuItem4.Enabled = False

                .HScrollBar7.Enabled = False
                .Label2.Enabled = False

                ' MuteCheck starts at the number of selected windows and loses one for each
                ' selected window with no URL. muteCount counts the selected, loaded windows that
                ' are muted. Example: 3 selected, 1 empty, 1 muted gives MuteCheck 2 and muteCount
                ' 1, so the box shows Indeterminate.
                Dim muteCount As Integer = 0
                Dim MuteCheck As Integer = ccount

                For j = 0 To WnCount
                    If CopyIndex(j) = 1 Then
                        If Not MediaWn(j).URL = "" Then
                            If MuteSw(j) = 1 Then
                                muteCount = muteCount + 1
                            End If
                        Else
                            MuteCheck = MuteCheck - 1
                        End If
                    End If
                Next
                .CheckBox1.Enabled = True
                ' The tests run in order. If no selected window has a URL, both counts are 0, the
                ' first test matches, and the box shows Checked.
                If muteCount = MuteCheck Then
                    .CheckBox1.CheckState = CheckState.Checked
                ElseIf muteCount = 0 Then
                    .CheckBox1.CheckState = CheckState.Unchecked
                Else
                    .CheckBox1.CheckState = CheckState.Indeterminate
                End If
            End With

            ' In every branch the show/hide menu items stay enabled. Only the per-video items
            ' change.
            With Form2
                .動画を削除ToolStripMenuItem.Enabled = False
                .動画を変更ToolStripMenuItem.Enabled = False

                .ToolStripMenuItem1.Enabled = False
                .セット位置にシフトToolStripMenuItem.Enabled = False

                .ToolStripMenuItem2.Enabled = False
                .動画を登録ToolStripMenuItem.Enabled = False
                .ToolStripMenuItem3.Enabled = False
                .Trimun.Enabled = False

                .再生範囲調整ToolStripMenuItem.Enabled = False
                .ToolStripMenuItem7.Enabled = False

                .非表示ToolStripMenuItem.Enabled = True
                .登録済みのみ表示ToolStripMenuItem.Enabled = True
                .全表示ToolStripMenuItem.Enabled = True

                .ToolStripMenuItem10.Enabled = True
                .ToolStripMenuItem11.Enabled = True
                .ToolStripMenuItem8.Enabled = True


                .この動画を他のアプリケーションで再生ToolStripMenuItem.Enabled = False
                .ToolStripMenuItem4.Enabled = False

                .全画面モード切換えToolStripMenuItem1.Enabled = True
                .プロパティToolStripMenuItem.Enabled = False

            End With

        ElseIf Not MediaWn(SelWn).URL = "" _
        Or Not PictureBoxPic(SelWn).ImageLocation = "" Then
            ' One window is selected and it holds a video URL, a picture, or both. The video test
            ' runs first, so a window with both is treated as video.
            With Form1
                Dim tmppath As String = ""
                Dim tmpSuffix As String = ""
                If Not MediaWn(SelWn).URL = "" Then
                    ' Position and duration are rounded to whole seconds. Example: 12.6 of 95.4
                    ' shows "13/95秒".
                    .Label5.Text = CStr(Math.Round(MediaWn(SelWn).Ctlcontrols.currentPosition, 0)) & "/" & CStr(Math.Round(MediaWn(SelWn).currentMedia.duration, 0)) & "秒"
                    tmppath = MediaWn(SelWn).URL
                    ' The scroll bar's Minimum..Maximum must cover the player's volume, or
                    ' assigning Value throws.
                    .HScrollBar4.Value = MediaWn(SelWn).settings.volume
                    .CheckBox1.Enabled = True
                    If MuteSw(SelWn) = 1 Then
                        .CheckBox1.CheckState = CheckState.Checked
                    Else
                        .CheckBox1.CheckState = CheckState.Unchecked
                    End If
                    .Label12.Enabled = True
                    .HScrollBar4.Enabled = True
                    .PictureBox8.Visible = True
                    .PictureBox9.Visible = True

                    .GroupBox7.Enabled = True

                    .再生範囲調整ToolStripMenuItem.Enabled = True
                    .再生範囲調整ToolStripMenuItem1.Enabled = True
                    .Button7.Enabled = True
                    .Button8.Enabled = True
                    .Button9.Enabled = True

                    .再生範囲調整ToolStripMenuItem.Enabled = True
                    .再生範囲調整ToolStripMenuItem1.Enabled = True
                    .動画を登録ToolStripMenuItem.Enabled = True
                    .ToolStripMenuItem3.Enabled = True

                    .再生範囲調整ToolStripMenuItem1.Enabled = True
                    .ToolStripMenuItem4.Enabled = False

                    ' A repeat time of 0 or less shows as 1. The value must also fit
                    ' NumericUpDown5's range.
                    If PlayCtl(SelWn, 13) > 0 Then
                        Form1.NumericUpDown5.Value = PlayCtl(SelWn, 13)
                    Else
                        Form1.NumericUpDown5.Value = 1
                    End If

                    ' The guard avoids dividing by zero and indexing PlayE with a negative index.
                    ' The bar is scaled against PlayCtl(SelWn, 10). Example: track Left 100, Width
                    ' 200, length 60, range 15..45 gives Left 100 + 200*15/60 = 150 and Width
                    ' 200*30/60 = 100.
                    If PlayCtl(SelWn, 10) > 0 And PlayEint(SelWn) >= 0 Then
                        .PictureBox9.Left = CInt(.PictureBox8.Left + .PictureBox8.Width * PlayE(SelWn, PlayEint(SelWn), 0) / PlayCtl(SelWn, 10))
                        .PictureBox9.Width = CInt(.PictureBox8.Width * (PlayE(SelWn, PlayEint(SelWn), 1) - PlayE(SelWn, PlayEint(SelWn), 0)) / PlayCtl(SelWn, 10))
                    Else
                        .PictureBox9.Left = .PictureBox8.Left
                        .PictureBox9.Width = .PictureBox8.Width
                    End If
                    Form1.ToolStripMenuItem4.Enabled = False

                    With Form2
                        .動画を削除ToolStripMenuItem.Enabled = True
                        .動画を変更ToolStripMenuItem.Enabled = True

                        .ToolStripMenuItem1.Enabled = True
                        .セット位置にシフトToolStripMenuItem.Enabled = True

                        .ToolStripMenuItem2.Enabled = True
                        .動画を登録ToolStripMenuItem.Enabled = True
                        .ToolStripMenuItem3.Enabled = True
                        .Trimun.Enabled = True

                        .再生範囲調整ToolStripMenuItem.Enabled = True
                        .ToolStripMenuItem7.Enabled = False

                        .非表示ToolStripMenuItem.Enabled = True
                        .登録済みのみ表示ToolStripMenuItem.Enabled = True
                        .全表示ToolStripMenuItem.Enabled = True

                        .ToolStripMenuItem10.Enabled = True
                        .ToolStripMenuItem11.Enabled = True
                        .ToolStripMenuItem8.Enabled = True

                        .この動画を他のアプリケーションで再生ToolStripMenuItem.Enabled = True
                        .ToolStripMenuItem4.Enabled = True

                        .全画面モード切換えToolStripMenuItem1.Enabled = True
                        .プロパティToolStripMenuItem.Enabled = True
                    End With

                    .HScrollBar7.Enabled = True
                    .Label2.Enabled = True

                    ' The player's balance (-100..100) is scaled down by 10. CInt rounds to
                    ' nearest with ties to even, so 45 becomes 4. The label turns blue whenever
                    ' the balance is off centre.
                    .HScrollBar7.Value = CInt(MediaWn(SelWn).settings.balance / 10)
                    If Form1.HScrollBar7.Value = 0 Then
                        Form1.Label2.ForeColor = Color.Black
                    Else
                        Form1.Label2.ForeColor = Color.RoyalBlue
                    End If

                Else

                    ' Picture only. Audio, range and balance controls are disabled. The file name
                    ' comes from the zip archive path when one is set, otherwise from the image
                    ' location.
                    .Label5.Text = "-/-秒"
                    If Not ZipPath(SelWn, 0) = "" Then
                        ' + binds tighter than &, so ZipPoint + 1 is added before the text is
                        ' joined. ZipPoint 2 in a 10-item list shows "[3/10]" after the name.
                        tmppath = ZipPath(SelWn, 0)
                        tmpSuffix = " [" & ZipPoint(SelWn) + 1 & "/" & PicList(SelWn).Items.Count & "]"
                    Else
                        tmppath = PictureBoxPic(SelWn).ImageLocation
                    End If

                    .HScrollBar4.Value = 0
                    .CheckBox1.Enabled = False
                    .CheckBox1.CheckState = CheckState.Unchecked

                    .Label12.Enabled = False
                    .HScrollBar4.Enabled = False
                    .PictureBox8.Visible = False
                    .PictureBox9.Visible = False

                    .GroupBox7.Enabled = False
                    Form1.NumericUpDown5.Value = 1

                    .再生範囲調整ToolStripMenuItem.Enabled = False
                    .再生範囲調整ToolStripMenuItem1.Enabled = False
                    Form1.ToolStripMenuItem4.Enabled = True
                    .Button7.Enabled = False
                    .Button8.Enabled = False
                    .Button9.Enabled = False

                    .再生範囲調整ToolStripMenuItem.Enabled = False
                    .再生範囲調整ToolStripMenuItem1.Enabled = False
                    .動画を登録ToolStripMenuItem.Enabled = True
                    .ToolStripMenuItem3.Enabled = True

                    .再生範囲調整ToolStripMenuItem1.Enabled = False
                    .ToolStripMenuItem4.Enabled = True

                    With Form2
                        .動画を削除ToolStripMenuItem.Enabled = True
                        .動画を変更ToolStripMenuItem.Enabled = True

                        .ToolStripMenuItem1.Enabled = False
                        .セット位置にシフトToolStripMenuItem.Enabled = False

                        .ToolStripMenuItem2.Enabled = False
                        .動画を登録ToolStripMenuItem.Enabled = True
                        .ToolStripMenuItem3.Enabled = False
                        .Trimun.Enabled = True

                        .再生範囲調整ToolStripMenuItem.Enabled = False
                        .ToolStripMenuItem7.Enabled = True

                        .非表示ToolStripMenuItem.Enabled = True
                        .登録済みのみ表示ToolStripMenuItem.Enabled = True
                        .全表示ToolStripMenuItem.Enabled = True

                        .ToolStripMenuItem10.Enabled = True
                        .ToolStripMenuItem11.Enabled = True
                        .ToolStripMenuItem8.Enabled = True

                        .この動画を他のアプリケーションで再生ToolStripMenuItem.Enabled = True
                        .ToolStripMenuItem4.Enabled = True

                        .全画面モード切換えToolStripMenuItem1.Enabled = True
                        .プロパティToolStripMenuItem.Enabled = True
                    End With

                    .HScrollBar7.Enabled = False
                    .Label2.Enabled = False
                End If

                ' Keeps only the text after the last backslash; with none, the whole string stays.
                ' Example: "C:\v\a.mp4" has its last backslash at position 5, found when i = 5, so
                ' Mid(tmppath, 6, 5) gives "a.mp4". A zip suffix such as " [3/10]" is added after
                ' the scan.
                For i = 0 To Len(tmppath) - 1
                    ' The Like character list matches either a backslash or a forward slash, so
                    ' URL-style paths are split too. An empty path skips the loop.
                    If Mid(tmppath, Len(tmppath) - i, 1) Like "[\/]" Then
                        tmppath = Mid(tmppath, Len(tmppath) - i + 1, i)

                        Exit For
                    End If
                Next
                .TextBox1.Text = tmppath & tmpSuffix

                ' AllStop sets AllNowPoint to -1, so the first branch runs while the whole-play
                ' position is set. In that case the shift controls depend on the window having a
                ' video, and ToolStripMenuItem1/2 and Form2's ToolStripMenuItem3 are disabled.
                If AllNowPoint > -1 Then
                    If Not MediaWn(SelWn).URL = "" Then
                        .HScrollBar1.Enabled = True
                        .NumericUpDown1.Enabled = True
                        .Label7.Enabled = True
                        .GroupBox5.Enabled = True
                    Else
                        .HScrollBar1.Enabled = False
                        .NumericUpDown1.Enabled = False
                        .Label7.Enabled = False
                        .GroupBox5.Enabled = False
                    End If
                    .動画を削除ToolStripMenuItem.Enabled = True
                    .動画を変更ToolStripMenuItem.Enabled = True
                    .ToolStripMenuItem1.Enabled = False
                    .ToolStripMenuItem2.Enabled = False

                    Form2.動画を削除ToolStripMenuItem.Enabled = True
                    Form2.動画を変更ToolStripMenuItem.Enabled = True
                    Form2.ToolStripMenuItem3.Enabled = False

                Else
                    ' With no whole-play position, the shift and range controls are disabled
                    ' whatever the window holds, and the registration menu items are enabled.
                    .HScrollBar1.Enabled = False
                    .NumericUpDown1.Enabled = False
                    .Label7.Enabled = False
                    .GroupBox5.Enabled = False
                    .GroupBox7.Enabled = False

                    .動画を削除ToolStripMenuItem.Enabled = True
                    .動画を変更ToolStripMenuItem.Enabled = True
                    .ToolStripMenuItem1.Enabled = True
                    .ToolStripMenuItem2.Enabled = True

                    Form2.動画を削除ToolStripMenuItem.Enabled = True
                    Form2.動画を変更ToolStripMenuItem.Enabled = True
                    Form2.ToolStripMenuItem3.Enabled = True
                End If
            End With
            Form2.この動画を他のアプリケーションで再生ToolStripMenuItem.Enabled = True
        Else
            ' Nothing is loaded in the selected window. Fields are reset to placeholders, and
            ' nearly every per-window control is disabled; registering a video on Form2 stays
            ' enabled.
            With Form1
                .Label5.Text = "-/-秒"
                .TextBox1.Text = "*"

                .CheckBox1.Checked = False

                .Text = AppName & AppNameBut

                .Label12.Enabled = False

                .CheckBox1.Enabled = False
                .HScrollBar1.Enabled = False
                .HScrollBar4.Enabled = False
                .NumericUpDown1.Enabled = False
                .Label7.Enabled = False
                .GroupBox5.Enabled = False
                .GroupBox7.Enabled = False

                .ToolStripMenuItem1.Enabled = False
                .ToolStripMenuItem2.Enabled = False
                .ToolStripMenuItem3.Enabled = False
                .ToolStripMenuItem4.Enabled = False


                .動画を削除ToolStripMenuItem.Enabled = False
                .動画を変更ToolStripMenuItem.Enabled = False

                .PictureBox8.Visible = False
                .PictureBox9.Visible = False
                .NumericUpDown5.Value = 1
                .再生範囲調整ToolStripMenuItem.Enabled = False
                .再生範囲調整ToolStripMenuItem1.Enabled = False
                Form2.再生範囲調整ToolStripMenuItem.Enabled = False

                .HScrollBar7.Enabled = False
                .Label2.Enabled = False
            End With
            With Form2
                .動画を削除ToolStripMenuItem.Enabled = False
                .動画を変更ToolStripMenuItem.Enabled = False
                .ToolStripMenuItem1.Enabled = False
                .セット位置にシフトToolStripMenuItem.Enabled = False
                .ToolStripMenuItem2.Enabled = False
                .動画を登録ToolStripMenuItem.Enabled = True
                .ToolStripMenuItem3.Enabled = False
                .Trimun.Enabled = False
                .再生範囲調整ToolStripMenuItem.Enabled = False
                .ToolStripMenuItem7.Enabled = False

                .非表示ToolStripMenuItem.Enabled = True
                .登録済みのみ表示ToolStripMenuItem.Enabled = True
                .全表示ToolStripMenuItem.Enabled = True

                .ToolStripMenuItem10.Enabled = True
                .ToolStripMenuItem11.Enabled = True
                .ToolStripMenuItem8.Enabled = True

                .この動画を他のアプリケーションで再生ToolStripMenuItem.Enabled = False
                .ToolStripMenuItem4.Enabled = False

                .全画面モード切換えToolStripMenuItem1.Enabled = True
                .プロパティToolStripMenuItem.Enabled = False


            End With
        End If
        ' BarColor runs after all branches, once the enabled states are final.
        BarColor()

        ' Puts back the value ChangeFrag held on entry, so this method leaves it unchanged
        ' whatever the updates above did to it.
        ChangeFrag = tmp

        ' Clears the one-call flag tested at the top.
        PmpOpenNow = 0

        ' The frame is hidden while it moves and is shown again only by the test further down. It
        ' sits 1 pixel outside the panel on each side: a panel at Left 50, Width 100 gives a frame
        ' at Left 49, Width 102.
        With Form2.PictureBox1
            .Visible = False
            Dim indent As Integer = 1
            .Left = PanelPic(SelWn).Left - indent
            .Width = PanelPic(SelWn).Width + indent * 2
            .Top = PanelPic(SelWn).Top - indent
            .Height = PanelPic(SelWn).Height + indent * 2
        End With


        ' Restacks panels by CstWnTopMost rank only in size mode 2.
        If SetSizeMode = 2 Then
            Dim m, n As Integer


            ' Rank WindowCount is brought to front first and rank 0 last, so rank 0 ends on top.
            ' Example with WindowCount 2: ranks 2, 1, 0 in that order. Each pass of m scans every
            ' n, so equal ranks are raised in index order.
            For m = 0 To WindowCount
                For n = 0 To WindowCount
                    If CstWnTopMost(n) = WindowCount - m Then
                        '選択されているものがあろうとなかろうと最前面に配置

                        If n = SelWn Then
                            ' The frame pictures are raised just before the selected panel, so
                            ' they lie directly beneath it and show only around its 1-pixel
                            ' border.
                            Form2.PictureBox2.BringToFront()
                            Form2.PictureBox1.BringToFront()
                        End If

                        PanelPic(n).BringToFront()
                    End If
                Next

            Next

            ' These Form2 controls are raised last and stay above every panel.
            Form2.Panel1.BringToFront()
            Form2.Panel2.BringToFront()
            Form2.PictureBox4.BringToFront()
            Form2.PictureBox5.BringToFront()

        End If

        With Form2.PictureBox1
            ' The frame shows only when the selected window is hidden and at least one other
            ' window is hidden too.
            If HideWin(SelWn) = 1 Then
                If hidecount = 1 Then
                    .Visible = False
                Else
                    .Visible = True
                End If
            Else
                .Visible = False
            End If
        End With


        ' MuteSw is applied to every player. The solo pass below may then override it.
        For i = 0 To WnCount
            If MuteSw(i) = 0 Then
                MediaWn(i).settings.mute = False
            Else
                MediaWn(i).settings.mute = True
            End If

        Next

        ' Solo mode mutes every window except SelWn. SelWn is unmuted only when its own MuteSw is
        ' 0, so a muted selection stays silent.
        If Form1.CheckBox2.Checked Then
            For i = 0 To WnCount
                If i = SelWn Then
                    If MuteSw(i) = 0 Then
                        MediaWn(i).settings.mute = False
                    End If
                Else
                    MediaWn(i).settings.mute = True
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Stops every window and resets the whole-play state, then positions the range markers on
    ''' Form1's timeline.
    ''' </summary>
    Public Sub AllStop()

        Dim i As Integer
        For i = 0 To WnCount
            StopMov(i)
            PauseFrag(i) = 0
        Next

        Form2.再生ToolStripMenuItem.Text = "再生"
        EnableStop()

        ' -1 marks no whole-play position; WnChange tests this value.
        AllNowPoint = -1
        AllPauseFrag = 0

        Form1.Enabled = True
        Form1.Enabled = True
        ' The zero-length guard avoids dividing by zero. The markers map StPoint and EnPoint onto
        ' a track starting at x = 31 that is ClientSize.Width - 69 wide. Example: width 669 gives
        ' a 600-pixel track; with a span of 60, StPoint 10 lands at 131 and EnPoint 40 at 431.
        If AllEn - AllSt > 0 Then

            Form1.PictureBox2.Left = CInt(31 + (Form1.ClientSize.Width - 69) * StPoint / (AllEn - AllSt))
            Form1.PictureBox4.Left = CInt(31 + (Form1.ClientSize.Width - 69) * EnPoint / (AllEn - AllSt))

            Form1.PictureBox5.Left = Form1.PictureBox2.Left
            ' The highlight runs from the start marker to the end marker inclusive. With markers
            ' at 131 and 431 its width is 301.
            Form1.PictureBox5.Width = Form1.PictureBox4.Left - Form1.PictureBox2.Left + 1

        Else
            ' With no span, both markers sit at the track start and the highlight is 1 pixel wide.
            Form1.PictureBox2.Left = 31
            Form1.PictureBox4.Left = 31

            Form1.PictureBox5.Left = Form1.PictureBox2.Left
            Form1.PictureBox5.Width = Form1.PictureBox4.Left - Form1.PictureBox2.Left + 1
        End If

    End Sub

End Module
