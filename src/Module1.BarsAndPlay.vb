' Keeps a shared timeline for a grid of media players, where each loaded window is placed by its
' ShiftPoint offset and its length in PlayCtl(i, 2). LinePaint rebuilds that timeline: it finds
' the overall span, rebases every offset so the earliest clip starts at zero, and redraws one
' stacked bar per loaded window along with the start, set and end markers. RemoveMov unloads one
' window and then calls LinePaint. PlayMov is called with the current timeline position in
' AllNowPoint and starts or stops each player so that it follows that position. The state is held
' in module-level arrays and points, so LinePaint must run after any change to offsets or loaded
' URLs.
Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Partial Module Module1
    ''' <summary>
    ''' One bar per window index, drawn on the timeline by LinePaint and coloured by BarColor.
    ''' </summary>
    Public ProgressBar() As PictureBox
    ''' <summary>
    ''' Per-window flag read by PlayMov; a nonzero value keeps that window from being started even
    ''' when the timeline is inside its clip.
    ''' </summary>
    Public PauseFrag() As Integer
    ''' <summary>
    ''' Unloads the player at index Sel and keeps StPoint, SetPoint and EnPoint on the same clip
    ''' moment, measured against the first other loaded window. Example: that window has ShiftPoint
    ''' 10 and StPoint is 15, so the relative value is 5. If LinePaint rebases that window to 0,
    ''' StPoint becomes 5.
    ''' </summary>
    Public Sub RemoveMov(ByVal Sel As Integer)
        Dim mc As Integer
        Dim chk As Integer
        Dim ShiftNowPoint As Single
        Dim ShiftStPoint As Single
        Dim ShiftSetPoint As Single
        Dim ShiftEnPoint As Single

        Dim MovCount As Integer
        Dim nx, ny As Integer
        Dim CtlMov As AxWMPLib.AxWindowsMediaPlayer
        Dim WinCh As Integer
        Dim st, pt, i As Integer

        'チェックマーク消去
        For i = 0 To 17 Step 1
            CopyIndex(i) = 0
            If AddCopyPic(i).Visible = True Then AddCopyPic(i).Visible = False
        Next i

        ' Both groups are disabled while the player is torn down, and they are enabled again once
        ' the panel is hidden.
        Form1.GroupBox1.Enabled = False
        Form1.GroupBox2.Enabled = False

        For ny = 0 To WnCountY
            For nx = 0 To WnCountX
                chk = ny * (WnCountX + 1) + nx
                If MediaWn(chk).playState = WMPLib.WMPPlayState.wmppsPlaying And LoadTiming = 0 Then
                End If
            Next nx
        Next ny

        LoadTiming = 0

        ' -1 means no other loaded window was found, so the points cannot be carried over and are
        ' reset instead.
        WinCh = -1
        ShiftNowPoint = 0 : ShiftStPoint = 0 : ShiftSetPoint = 0 : ShiftEnPoint = 0

        '選択解除後の基準とする動画の情報を得る
        For i = 0 To WnCount
            ' Only the first loaded window other than Sel is used as the reference, and the points
            ' are stored relative to its offset before LinePaint rebases every offset.
            If i <> Sel And MediaWn(i).URL <> "" Then
                WinCh = i
                ShiftNowPoint = AllNowPoint - ShiftPoint(i)
                ShiftStPoint = StPoint - ShiftPoint(i)
                ShiftSetPoint = SetPoint - ShiftPoint(i)
                ShiftEnPoint = EnPoint - ShiftPoint(i)
                Exit For
            End If
        Next i

        CtlMov = MediaWn(Sel)
        CtlMov.URL = ""
        CtlMov.Width = WnDefX
        CtlMov.Height = WnDefY
        ' Resizes the panel to the player's default aspect ratio, keeping its shorter side.
        ' Example: with a 320x240 default and a 200-wide, 300-high panel, the height becomes
        ' 200*240/320 = 150.
        If PanelPic(Sel).Height > PanelPic(Sel).Width Then
            PanelPic(Sel).Height = PanelPic(Sel).Width * CtlMov.Height / CtlMov.Width
        Else
            PanelPic(Sel).Width = PanelPic(Sel).Height * CtlMov.Width / CtlMov.Height
        End If
        CtlMov = Nothing

        PlayCtlCls(Sel)
        PictureBoxPic(Sel).ImageLocation = ""

        PanelPic(Sel).Visible = False

        Form1.GroupBox1.Enabled = True
        Form1.GroupBox2.Enabled = True

        ' The removed window's offset and range values are cleared so nothing stale shows up if
        ' the slot is reused.
        ShiftPoint(Sel) = 0
        SetPoint = 0

        For i = 0 To 2
            MediaStEn(Sel, i) = 0
        Next i

        ' Must run before the points are rebuilt, because it recomputes AllEn and moves every
        ' remaining ShiftPoint, including the reference window's.
        LinePaint()

        If WinCh = -1 Then
            AllNowPoint = -1
            StPoint = 0 : SetPoint = 0
        Else
            AllNowPoint = -1
            StPoint = ShiftPoint(WinCh) + ShiftStPoint
            SetPoint = ShiftPoint(WinCh) + ShiftSetPoint
            EnPoint = ShiftPoint(WinCh) + ShiftEnPoint
        End If
        ' Clamps the rebuilt points into the new span: a start or set point past the end falls
        ' back to 0, and an end point past the end becomes AllEn.
        If StPoint > AllEn - AllSt Then StPoint = 0
        If EnPoint > AllEn - AllSt Then EnPoint = AllEn
        If StPoint < 0 Then StPoint = 0
        If EnPoint < 0 Then EnPoint = 0
        If SetPoint > AllEn - AllSt Then SetPoint = 0
        If SetPoint < 0 Then SetPoint = 0
        AllNowPoint = -1

        ' Counts the windows still loaded, which decides whether the range controls are usable.
        MovCount = 0
        For i = 0 To WnCount
            If MediaWn(i).URL <> "" Then MovCount = MovCount + 1
        Next i

        With Form1
            If MovCount = 0 Then
                .Label11.Enabled = False : .NumericUpDown2.Enabled = False
                .Label4.Enabled = False : .NumericUpDown4.Enabled = False
                .Label1.Enabled = False : .NumericUpDown3.Enabled = False
                .NumericUpDown2.Value = StPoint
                .NumericUpDown3.Value = SetPoint
                .Label6.Text = "-/-秒"
                .HScrollBar3.Enabled = False : .HScrollBar5.Enabled = False : .HScrollBar6.Enabled = False
                .PictureBox2.Visible = False : .PictureBox3.Visible = False : .PictureBox4.Visible = False : .PictureBox5.Visible = False
            Else
                .Label11.Enabled = True : .NumericUpDown2.Enabled = True
                .Label4.Enabled = True : .NumericUpDown4.Enabled = True
                .Label1.Enabled = True : .NumericUpDown3.Enabled = True
                .Label6.Text = StPoint & "/" & AllEn & "秒"
                .HScrollBar3.Enabled = True : .HScrollBar5.Enabled = True : .HScrollBar6.Enabled = True
                .PictureBox2.Visible = True : .PictureBox3.Visible = True : .PictureBox4.Visible = True : .PictureBox5.Visible = True
            End If
        End With

        SetSize()

        ' The guard avoids a division by zero when nothing is loaded or every clip is empty.
        If AllEn - AllSt > 0 Then

            ' Maps a time value onto the usable scrollbar range, which is Maximum - LargeChange +
            ' 1. Example: Maximum 109 and LargeChange 10 give 100; StPoint 15 in a span of 60
            ' gives 25.
            Form1.HScrollBar2.Value = StPoint * (Form1.HScrollBar2.Maximum - Form1.HScrollBar2.LargeChange + 1) / (AllEn - AllSt) 'HscrollBarの選択範囲　*　全幅/AllEn
            Form2.HScrollBar1.Value = StPoint * (Form2.HScrollBar1.Maximum - Form2.HScrollBar1.LargeChange + 1) / (AllEn - AllSt)
            Form1.HScrollBar3.Value = StPoint * (Form1.HScrollBar3.Maximum - Form1.HScrollBar3.LargeChange + 1) / (AllEn - AllSt) 'HscrollBarの選択範囲　*　全幅/AllEn
            Form1.HScrollBar6.Value = EnPoint * (Form1.HScrollBar6.Maximum - Form1.HScrollBar6.LargeChange + 1) / (AllEn - AllSt)
            ' Converts time to pixels, with a 31-pixel left margin and a track width of
            ' ClientSize.Width - 69. PictureBox5 is then stretched between the start and end
            ' markers.
            Form1.PictureBox1.Left = 31 + (Form1.ClientSize.Width - 69) * StPoint / (AllEn - AllSt) 'HscrollBarの選択範囲　*　全幅/AllEn
            Form1.PictureBox2.Left = 31 + (Form1.ClientSize.Width - 69) * StPoint / (AllEn - AllSt) 'HscrollBarの選択範囲　*　全幅/AllEn
            Form1.PictureBox4.Left = 31 + (Form1.ClientSize.Width - 69) * EnPoint / (AllEn - AllSt) 'HscrollBarの選択範囲　*　全幅/AllEn
            Form1.PictureBox5.Left = Form1.PictureBox2.Left
            Form1.PictureBox5.Width = Form1.PictureBox4.Left - Form1.PictureBox2.Left + 1
            Form1.HScrollBar5.Value = SetPoint * (Form1.HScrollBar5.Maximum - Form1.HScrollBar5.LargeChange + 1) / (AllEn - AllSt)
            Form1.PictureBox3.Left = 31 + (Form1.ClientSize.Width - 69) * SetPoint / (AllEn - AllSt)
        Else
            Form1.HScrollBar2.Value = 0
            Form2.HScrollBar1.Value = 0
            Form1.HScrollBar3.Value = 0
            Form1.HScrollBar6.Value = 0
            Form1.PictureBox1.Left = 31
            Form1.PictureBox2.Left = 31
            Form1.PictureBox4.Left = 31
            Form1.PictureBox5.Left = Form1.PictureBox2.Left
            Form1.PictureBox5.Width = Form1.PictureBox4.Left - Form1.PictureBox2.Left + 1
            Form1.HScrollBar5.Value = 0
            Form1.PictureBox3.Left = 31
        End If

        ' Counts the loaded windows whose HideWin flag is 1, and remembers the last one in pt.
        st = 0 : pt = -1
        For mc = 0 To WindowCount
            If HideWin(mc) = 1 And MediaWn(mc).URL <> "" Then
                pt = mc
                st = st + 1
            End If
        Next mc

        ' When exactly one such window is left, it becomes the selection and WnChange is run for
        ' it.
        If st = 1 Then
            SelWn = pt
            WnChange()
        End If

        If st = 0 Then
            MovOnFrag = 0
        Else
            MovOnFrag = 1
        End If

    End Sub
    ''' <summary>
    ''' Recomputes the timeline from the offsets and lengths of the loaded windows. It then
    ''' normalises the offsets, sizes and stacks the bars, draws their tick lines, and places the
    ''' marker boxes and scrollbar steps.
    ''' </summary>
    Public Sub LinePaint()
        Dim i, ny, nx, wd, mo As Integer
        Dim L1, k, Sc As Integer
        Dim Cp, ChkWdef As Single
        Dim so As Double
        Dim chk As Integer

        Dim pen1 As Pen

        AllEn = 0 : AllSt = 0
        k = 0

        For i = 0 To WnCount
            If MediaWn(i).URL = "" Then
                ProgressBar(i).Visible = False
            Else
                ' A clip ends at its offset plus its length in PlayCtl(i, 2), and AllEn keeps the
                ' latest end.
                so = ShiftPoint(i) + PlayCtl(i, 2)
                If so > AllEn Then AllEn = so
                k = k + 1
                ProgressBar(i).Visible = True
            End If
        Next

        ' Starts at the latest end, so the loop below lowers it to the smallest offset among the
        ' loaded windows. It stays 0 when none are loaded.
        ChkWdef = AllEn

        For i = 0 To WnCount
            If MediaWn(i).URL <> "" Then
                If ChkWdef > ShiftPoint(i) Then ChkWdef = ShiftPoint(i)
            End If
        Next

        ' Rebases the timeline so the earliest clip starts at zero. Example: offsets 5 and 12 with
        ' lengths 20 and 10 give ends 25 and 22, so AllEn becomes 20 and the offsets become 0 and
        ' 7. SetShift keeps the amount removed.
        AllEn = AllEn - ChkWdef
        AllSt = 0
        SetShift = ChkWdef

        ' A one-shot request to widen the selection to the full span, which is cleared here once
        ' it has been applied.
        If StEnPointMax = 1 Then
            StPoint = 0 : EnPoint = AllEn
            StEnPointMax = 0
        End If

        If StPoint < AllSt Then StPoint = AllSt
        If AllEn - AllSt > 0 Then
            If StPoint < AllEn - AllSt Then Form1.HScrollBar3.Value = StPoint * (Form1.HScrollBar3.Maximum - Form1.HScrollBar3.LargeChange + 1) / (AllEn - AllSt)
            If EnPoint < AllEn - AllSt And EnPoint > 0 Then Form1.HScrollBar6.Value = EnPoint * (Form1.HScrollBar6.Maximum - Form1.HScrollBar6.LargeChange + 1) / (AllEn - AllSt)
        End If
        ' Offsets are rebased here after the span was measured, so the earlier loops saw the
        ' offsets before the shift.
        For ny = 0 To WnCountY
            For nx = 0 To WnCountX
                chk = ny * (WnCountX + 1) + nx
                If MediaWn(chk).URL <> "" Then
                    ShiftPoint(chk) -= ChkWdef
                End If
            Next
        Next

        If ShiftPoint(SelWn) < 0 Then
            Form1.NumericUpDown1.Value = 0
        Else
            Form1.NumericUpDown1.Value = ShiftPoint(SelWn)
        End If

        Sc = 1

        ' The bar height comes from the space above HScrollBar2 shared among k bars. Example: Top
        ' 200, font size 9 and k 3 give 185/3 - 1, about 60.7, stored as 61. The check then keeps
        ' 61, because 200 - 184 = 16 is at least 15.
        If k = 0 Then
            L1 = 1
        Else
            L1 = (Form1.HScrollBar2.Top - Form1.GroupBox2.Font.Size - 6) / k - 1
            If (Form1.HScrollBar2.Top - (L1 * k + 1)) < 15 Then L1 = L1 - 1
        End If

        Cp = 0

        For ny = 0 To WnCountY
            For nx = 0 To WnCountX
                chk = ny * (WnCountX + 1) + nx
                If MediaWn(chk).URL <> "" Then
                    ShiftPoint(chk) = ShiftPoint(chk)

                    If AllEn - AllSt > 0 Then
                        ProgressBar(chk).Left = 31 + (Form1.ClientSize.Width - 68) * ShiftPoint(chk) / (AllEn - AllSt)
                        ProgressBar(chk).Width = (Form1.ClientSize.Width - 68) * PlayCtl(chk, 2) / (AllEn - AllSt)
                    End If

                    ' Stacks the bars upward from the scrollbar in grid order, one L1 + 1 pitch
                    ' apart. With the numbers above, the first bar's top is 200 - 186 - 1 = 13.
                    ProgressBar(chk).Top = Form1.HScrollBar2.Top - ((L1 + 1) * k) + (L1 + 1) * (Sc - 1) - 1

                    ' Cp records the top of the first loaded bar, at least 13, and the marker
                    ' boxes are aligned to it at the end.
                    If Cp = 0 Then
                        Cp = ProgressBar(chk).Top
                        If Cp < 13 Then Cp = 13
                    End If

                    ProgressBar(chk).Height = L1
                    Sc = Sc + 1


                    ProgressBar(chk).Image = Nothing

                    Dim g As System.Drawing.Graphics = _
                        Form1.AutoGraphics(ProgressBar(chk))

                    'ペンを作成する
                    pen1 = New Pen(Color.CadetBlue, 1)
                    If PlayCtl(chk, 13) > 1 Then
                        ' Splits the bar into PlayCtl(chk, 13) equal parts and draws a tick at
                        ' each boundary. Example: width 200 and count 4 give ticks at 0, 50, 100
                        ' and 150. No ticks are drawn when a part would be 1 pixel or less.
                        wd = ProgressBar(chk).Width / PlayCtl(chk, 13)
                        If wd > 1 Then
                            'Timebar作成
                            For mo = 0 To PlayCtl(chk, 13) - 1
                                g.DrawLine(pen1, wd * mo, 0, wd * mo, ProgressBar(chk).Height)

                            Next mo
                        End If
                    End If
                    pen1.Dispose()
                    g.Dispose()

                End If
            Next nx
        Next ny

        ' Colours are set after every bar is laid out, because a window whose URL was cleared
        ' keeps its BackColor but is hidden.
        BarColor()

        If AllEn - AllSt > 0 Then
            Form1.PictureBox2.Left = 31 + (Form1.ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
            Form1.PictureBox4.Left = 31 + (Form1.ClientSize.Width - 69) * EnPoint / (AllEn - AllSt) 'HscrollBarの選択範囲　*　全幅/AllEn
            Form1.PictureBox5.Left = Form1.PictureBox2.Left
            Form1.PictureBox5.Width = Form1.PictureBox4.Left - Form1.PictureBox2.Left + 1
        Else
            ' While Timer3 is enabled, the markers are left where they are instead of being
            ' returned to the left margin.
            If Form1.Timer3.Enabled = True Then
            Else
                Form1.PictureBox2.Left = 31
                Form1.PictureBox4.Left = 31
                Form1.PictureBox5.Left = Form1.PictureBox2.Left
                Form1.PictureBox5.Width = Form1.PictureBox4.Left - Form1.PictureBox2.Left + 1
            End If
        End If

        ' Each SmallChange is set so that one arrow step moves KeyShift time units. Example:
        ' Maximum 1000, KeyShift 1 and a span of 50 give 20. HScrollBar1 is scaled to the selected
        ' window's length instead of the full span.
        If AllEn - AllSt > 0 Then
            '＝＝Scroll Bar＝＝
            If PlayCtl(SelWn, 2) > 0 Then Form1.HScrollBar1.SmallChange = Form1.HScrollBar1.Maximum * KeyShift / PlayCtl(SelWn, 2)
            Form1.HScrollBar2.SmallChange = Form1.HScrollBar2.Maximum * KeyShift / (AllEn - AllSt)
            Form2.HScrollBar1.SmallChange = Form2.HScrollBar1.Maximum * KeyShift / (AllEn - AllSt)
            Form1.HScrollBar3.SmallChange = Form1.HScrollBar3.Maximum * KeyShift / (AllEn - AllSt)
            Form1.HScrollBar5.SmallChange = Form1.HScrollBar5.Maximum * KeyShift / (AllEn - AllSt)
        End If
        ' With no bars loaded, the markers fall back to the topmost bar position.
        If k = 0 Then Cp = 13
        Form1.PictureBox1.Top = Cp - 2
        Form1.PictureBox2.Top = Cp - 2
        Form1.PictureBox3.Top = Cp - 2
        Form1.PictureBox4.Top = Cp - 2
        Form1.PictureBox5.Top = Cp - 2

    End Sub

    ''' <summary>
    ''' Colours the timeline bars by state with the colours of Form1's designer: the selected
    ''' window as PrBar1, the marked ones as PrBar2, the others as the rest.
    ''' </summary>
    Public Sub BarColor()
        For i As Integer = 0 To WnCount
            ' The selected window takes precedence, so a marked window that is also selected gets
            ' the selected colour.
            If i = SelWn Then
                ProgressBar(i).BackColor = Color.DarkCyan
            ElseIf CopyIndex(i) = 1 Then
                ProgressBar(i).BackColor = Color.MediumTurquoise
            Else
                ProgressBar(i).BackColor = Color.LightSeaGreen
            End If
        Next
    End Sub

    ''' <summary>
    ''' Brings every loaded player in line with AllNowPoint: playing players stop once the timeline
    ''' passes their clip end, and idle players are sought and started once it enters their clip.
    ''' </summary>
    Public Sub PlayMov()

        For i As Integer = 0 To WnCount
            If MediaWn(i).URL <> "" Then

                If (MediaWn(i).playState = WMPLib.WMPPlayState.wmppsPlaying) Then
                    ' Reaching the clip end stops the player and raises OverFrag for the caller.
                    If AllNowPoint >= ShiftPoint(i) + PlayCtl(i, 2) Then
                        StopMov(i)
                        OverFrag = 1
                    End If
                Else
                    ' The player starts only when AllNowPoint is within the half-open interval
                    ' from ShiftPoint to ShiftPoint + length, and only if the range from column 11
                    ' to column 12 is positive.
                    If (ShiftPoint(i) + PlayCtl(i, 2) > AllNowPoint) And (ShiftPoint(i) <= AllNowPoint) And (MediaWn(i).URL <> "") And (PlayCtl(i, 12) - PlayCtl(i, 11) > 0) Then
                        ' Loops the position inside the range from column 11 to column 12.
                        ' Example: offset 10, AllNowPoint 27 and a range of 5 to 13 (span 8) give
                        ' 17 Mod 8 = 1, so the position is 6.
                        MediaWn(i).Ctlcontrols.currentPosition = (AllNowPoint - ShiftPoint(i)) Mod (PlayCtl(i, 12) - PlayCtl(i, 11)) + PlayCtl(i, 11)
                        If PauseFrag(i) = 0 And MediaWn(i).URL <> "" Then
                            If PauseFrag(i) = 0 Then
                                ' No play command is sent while the player is transitioning; the
                                ' next call retries.
                                If MediaWn(i).playState = WMPLib.WMPPlayState.wmppsTransitioning Then
                                Else
                                    ' If play throws, the player is paused and put back at the
                                    ' start of its range.
                                    Try
                                        MediaWn(i).Ctlcontrols.play()
                                    Catch ex As Exception
                                        MediaWn(i).Ctlcontrols.pause()
                                        MediaWn(i).Ctlcontrols.currentPosition = PlayCtl(i, 11)
                                    End Try
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next i

    End Sub

End Module
