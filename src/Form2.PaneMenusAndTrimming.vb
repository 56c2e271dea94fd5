' Handles the context-menu actions of the video/picture window form: choosing the archive image,
' the two camera-preview entries, moving marked windows to one end of the stacking order, and 4:3
' or 16:9 trimming, plus hover hints on Form1.Label3. Screen grabs follow one pattern: enlarge the
' player to fill the client area at its own aspect, let the UI repaint, copy that screen rectangle
' into a Bitmap, then restore or re-layout. Timer3 splits the trimming grab across two ticks, with
' MovOpenProc choosing the phase and the Keep* fields carrying the saved bounds between them.
' Every action writes shared per-window arrays (PlayCtl, CstWnTopMost, CopyIndex) and then calls
' SetSize, ZSort or ChangeFR.
Imports Ionic.Zip
Imports System.Drawing.Drawing2D

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The player's bounds for SelWn, saved by Timer3 phase 0 before enlarging and written back by
    ''' MovPicWrite; they must be filled before MovPicWrite runs, or it restores stale values.
    ''' </summary>
    Public KeepMdLeft As Single
    Public KeepMdTop As Single
    Public KeepMdWidth As Single
    Public KeepMdHeight As Single
    ''' <summary>
    ''' The enclosing panel's bounds for SelWn, saved and restored together with the player's
    ''' bounds.
    ''' </summary>
    Public KeepPanelLeft As Single
    Public KeepPanelTop As Single
    Public KeepPanelWidth As Single
    Public KeepPanelHeight As Single
    ''' <summary>
    ''' Phase of the Timer3 trimming grab: 0 enlarges and saves, 1 captures, restores and opens
    ''' Form6. Phase 1 does not set it back to 0.
    ''' </summary>
    Public MovOpenProc As Integer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Hands the selected window's archive entry and its trim size (PlayCtl columns 3 and 4) to
    ''' Form8 through shared variables, then shows Form8 modally.
    ''' </summary>
    Public Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        ' A window with no archive path has nothing to choose from, so the menu does nothing.
        If ZipPath(SelWn, 0) = "" Then Exit Sub
        ZipNowFile = ZipPath(SelWn, 1)
        PictX = PlayCtl(SelWn, 3)
        PictY = PlayCtl(SelWn, 4)
        Form8.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem7_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.MouseEnter
        ' Each MouseEnter sets a hint on Form1's status label, and each MouseLeave resets it to
        ' "-".
        Form1.Label3.Text = "書庫ファイル内の表示する画像を変更します。"
    End Sub
    ''' <summary>
    ''' Builds a still preview for every window with HideWin = 1, snapshots the trim settings, then
    ''' shows Form9 over this form.
    ''' </summary>
    Public Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        ' BFFrag is 1 only while RadioButton3 is being checked, so code running during that
        ' assignment can tell it came from here. It is 0 again before the previews are built.
        If Form1.RadioButton3.Checked = False Then
            BFFrag = 1
            Form1.RadioButton3.Checked = True
            BFFrag = 0
        End If
        Dim bw As Integer, bh As Integer, bt As Integer, bl As Integer
        Dim iT As Integer
        Dim CLoc As System.Drawing.Point
        Dim abitmap As Bitmap
        Dim CSize As System.Drawing.Size, aboutbox As System.Drawing.Graphics
        Me.BringToFront()
        For i = 0 To WnCount
            CamPic(i).ImageLocation = ""
            If HideWin(i) = 1 Then
                CamPanel(i).Visible = True
                CamPic(i).Visible = True
                iT = PanelPic(i).Top
                If PictureBoxPic(i).ImageLocation = "" Then
                    ' The names do not match their contents: bw holds Left, bl Top, bh Width and
                    ' bt Height, so bh / bt below is the player's width-to-height ratio.
                    bw = MediaWn(i).Left
                    bl = MediaWn(i).Top
                    bh = MediaWn(i).Width
                    bt = MediaWn(i).Height
                    PanelPic(i).Left = 0
                    PanelPic(i).Top = 0
                    PanelPic(i).Width = Me.ClientSize.Width
                    PanelPic(i).Height = Me.ClientSize.Height
                    MediaWn(i).Top = 0
                    MediaWn(i).Left = 0


                    ' Fits the player inside the client area at its own aspect. With a client of
                    ' 800x450 (1.78) and a player of 320x240 (1.33), 1.78 > 1.33, so the height
                    ' becomes 450 and the width 450*320/240 = 600.
                    If Me.ClientSize.Width / Me.ClientSize.Height > bh / bt Then
                        MediaWn(i).Height = Me.ClientSize.Height
                        MediaWn(i).Width = MediaWn(i).Height * bh / bt
                    Else
                        MediaWn(i).Width = Me.ClientSize.Width
                        MediaWn(i).Height = MediaWn(i).Width * bt / bh
                    End If
                    PanelPic(i).BringToFront()
                    ' Lets the enlarged, front-most panel repaint before the screen is copied;
                    ' without it the grab would show the old layout.
                    Application.DoEvents()
                    CSize = New Size(MediaWn(i).Size.Width, MediaWn(i).Size.Height) '画面キャプチャーのサイズを決定
                    abitmap = New Bitmap(CSize.Width, CSize.Height) '新しいイメージの作成
                    CLoc = MediaWn(i).ClientRectangle.Location '範囲選択の座標
                    aboutbox = Graphics.FromImage(abitmap) 'イメージにでっきる様にする準備
                    Try '画面キャプチャー
                        ' CLoc is the player's client origin. Because the player now sits at 0,0
                        ' inside the panel, converting through the panel gives the player's
                        ' top-left on screen, and CSize pixels from there are copied.
                        aboutbox.CopyFromScreen(PanelPic(i).PointToScreen(CLoc).X, PanelPic(i).PointToScreen(CLoc).Y, 0, 0, CSize)
                    Finally
                        If Not (aboutbox Is Nothing) Then
                            aboutbox.Dispose()
                        End If
                    End Try
                    CamPic(i).SizeMode = PictureBoxSizeMode.StretchImage
                    ' The snapshot of the previous opening is released.
                    If CamPic(i).Image IsNot Nothing Then CamPic(i).Image.Dispose()
                    CamPic(i).Image = abitmap
                Else
                    bw = PictureBoxPic(i).Left
                    bl = PictureBoxPic(i).Top
                    bh = PictureBoxPic(i).Width
                    bt = PictureBoxPic(i).Height
                    CamPic(i).SizeMode = PictureBoxSizeMode.StretchImage
                    ' A picture window needs no screen grab: the preview loads the same file and
                    ' stretches it.
                    CamPic(i).ImageLocation = PictureBoxPic(i).ImageLocation
                End If
            Else
                ' Windows not marked with HideWin = 1 get no preview shown.
                CamPanel(i).Visible = False
                CamPic(i).Visible = False
            End If
        Next
        SetSize()
        ZSort()
        ' Keeps columns 3 to 7 of PlayCtl for every window before Form9 opens, so the trim values
        ' from before the dialog stay available.
        For PWn = 0 To WindowCount
            TrimKeepAll(PWn, 0) = PlayCtl(PWn, 3)
            TrimKeepAll(PWn, 1) = PlayCtl(PWn, 4)
            TrimKeepAll(PWn, 2) = PlayCtl(PWn, 5)
            TrimKeepAll(PWn, 3) = PlayCtl(PWn, 6)
            TrimKeepAll(PWn, 4) = PlayCtl(PWn, 7)
        Next
        ' Form9 gets exactly this form's bounds and opens modally with this form as owner.
        With Form9
            .Top = Me.Top 'ボタン位置合わせ変数セット
            .Left = Me.Left 'ボタン位置合わせ変数セット
            .Width = Me.Width 'ボタン位置合わせ変数セット
            .Height = Me.Height 'ボタン位置合わせ変数セット
            .ShowDialog(Me)
        End With
    End Sub
    ''' <summary>
    ''' Renumbers CstWnTopMost so marked windows (CopyIndex = 1) get the lowest ranks and unmarked
    ''' ones follow, each group keeping its old relative order.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ' 18 slots, indices 0 to 17, so WindowCount must not exceed 17.
        Dim WN(17) As Integer
        Dim ii As Integer = 0
        ' Walks the ranks upward, finds the window holding each rank, and hands out new ranks 0,
        ' 1, ... to marked windows only. If CstWnTopMost holds each rank 0..WindowCount exactly
        ' once, every window is placed exactly once over the two passes.
        For i = 0 To WindowCount
            For PWn = 0 To WindowCount
                If CstWnTopMost(PWn) = i Then
                    If CopyIndex(PWn) = 1 Then
                        WN(PWn) = ii
                        ii += 1
                    End If
                End If
            Next
        Next
        ' The second pass continues the same counter for unmarked windows. Example: A rank 0, B
        ' rank 1 marked, C rank 2 gives B 0, A 1, C 2.
        For i = 0 To WindowCount
            For PWn = 0 To WindowCount
                If CstWnTopMost(PWn) = i Then
                    If CopyIndex(PWn) = 0 Then
                        WN(PWn) = ii
                        ii += 1
                    End If
                End If
            Next
        Next
        ' New ranks are copied back only after both passes, so the scans never read ranks that
        ' were already changed.
        For PWn = 0 To WindowCount
            CstWnTopMost(PWn) = WN(PWn)
        Next
        ChangeFR(0)
        SetSize()
        ZSort()
    End Sub
    ''' <summary>
    ''' Mirror of the previous handler: marked windows get the highest ranks and unmarked ones the
    ''' ranks below them, with old relative order kept.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        Dim WN(17) As Integer
        Dim ii As Integer = 0
        For i = 0 To WindowCount
            For PWn = 0 To WindowCount
                ' Indices run from the top down, so the highest old rank is met first and receives
                ' WindowCount - ii. Example with A 0, B 1 marked, C 2: B becomes 2, then C 1 and A
                ' 0.
                If CstWnTopMost(WindowCount - PWn) = WindowCount - i Then
                    If CopyIndex(WindowCount - PWn) = 1 Then
                        WN(WindowCount - PWn) = WindowCount - ii
                        ii += 1
                    End If
                End If
            Next
        Next
        For i = 0 To WindowCount
            For PWn = 0 To WindowCount
                If CstWnTopMost(WindowCount - PWn) = WindowCount - i Then
                    If CopyIndex(WindowCount - PWn) = 0 Then
                        WN(WindowCount - PWn) = WindowCount - ii
                        ii += 1
                    End If
                End If
            Next
        Next
        For PWn = 0 To WindowCount
            CstWnTopMost(PWn) = WN(PWn)

        Next
        ChangeFR(0)
        SetSize()
        ZSort()
    End Sub
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        ' Shares the preview action of ToolStripMenuItem8.
        ToolStripMenuItem8_Click(sender, e)

    End Sub
    Private Sub ToolStripMenuItem8_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.MouseEnter
        ' Both preview entries reuse Form1's hover hint.
        Form1.ToolStripMenuItem5_MouseEnter(sender, e)
    End Sub
    Private Sub ToolStripMenuItem9_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.MouseEnter
        Form1.ToolStripMenuItem5_MouseEnter(sender, e)
    End Sub
    Private Sub ToolStripMenuItem10_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.MouseEnter
        Form1.Label3.Text = "このウィンドウを最前面にします。"
    End Sub
    Private Sub ToolStripMenuItem11_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.MouseEnter
        Form1.Label3.Text = "このウィンドウを最背面にします。"
    End Sub
    Private Sub ToolStripMenuItem7_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.MouseLeave
        Form1.Label3.Text = "-"
    End Sub
    Private Sub ToolStripMenuItem10_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.MouseLeave
        Form1.Label3.Text = "-"
    End Sub
    Private Sub ToolStripMenuItem11_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.MouseLeave
        Form1.Label3.Text = "-"
    End Sub
    Private Sub ToolStripMenuItem8_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.MouseLeave
        Form1.Label3.Text = "-"
    End Sub
    Private Sub PictureBox4_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseMove
        ' Moving over the picture shows the panel and stops Timer1, so it stays visible while the
        ' pointer is there.
        Panel2.Visible = True
        Timer1.Enabled = False
    End Sub
    Private Sub PictureBox5_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseMove
        Panel1.Visible = True
        Timer1.Enabled = False
    End Sub
    Private Sub Form2_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' With ResizeTiming = 0 the layout is refreshed only once a drag ends. SetSize is skipped
        ' until StartFrag = 1 and while the form is minimized.
        If ResizeTiming = 0 Then
            Timer1_Tick(sender, e)
            If StartFrag = 1 And Me.WindowState <> FormWindowState.Minimized Then SetSize()
        End If
    End Sub
    Private Sub Form2_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' With ResizeTiming = 1 the same refresh runs on every Resize, including during a drag.
        If ResizeTiming = 1 Then
            Timer1_Tick(sender, e)
            If StartFrag = 1 And Me.WindowState <> FormWindowState.Minimized Then SetSize()
        End If
    End Sub
    Private Sub PictureBoxPic0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxPic0.Click


    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Two-tick grab: phase 0 enlarges and leaves the timer running, so the next tick runs
        ' phase 1 after the enlarged layout has had a tick to paint.
        Select Case MovOpenProc
            Case 0
                KeepMdLeft = MediaWn(SelWn).Left
                KeepMdTop = MediaWn(SelWn).Top
                KeepMdWidth = MediaWn(SelWn).Width
                KeepMdHeight = MediaWn(SelWn).Height
                KeepPanelLeft = PanelPic(SelWn).Left
                KeepPanelTop = PanelPic(SelWn).Top
                KeepPanelWidth = PanelPic(SelWn).Width
                KeepPanelHeight = PanelPic(SelWn).Height
                PanelPic(SelWn).Left = 0
                PanelPic(SelWn).Top = 0
                PanelPic(SelWn).Width = Me.ClientSize.Width
                PanelPic(SelWn).Height = Me.ClientSize.Height 'ビデオスクリーンサイズをフォームサイズにセット
                MediaWn(SelWn).Top = 0
                MediaWn(SelWn).Left = 0
                ' Same aspect fit as the preview. A 1280x720 client with a 400x300 player gives
                ' 1.78 > 1.33, so the height becomes 720 and the width 720*400/300 = 960.
                If Me.ClientSize.Width / Me.ClientSize.Height > KeepMdWidth / KeepMdHeight Then
                    MediaWn(SelWn).Height = Me.ClientSize.Height
                    MediaWn(SelWn).Width = MediaWn(SelWn).Height * KeepMdWidth / KeepMdHeight
                Else
                    MediaWn(SelWn).Width = Me.ClientSize.Width
                    MediaWn(SelWn).Height = MediaWn(SelWn).Width * KeepMdHeight / KeepMdWidth
                End If
                ' A picture covers the player at the player's bounds, so it is enlarged with it.
                PictureBoxPic(SelWn).Bounds = MediaWn(SelWn).Bounds
                PanelPic(SelWn).BringToFront()
                Timer3.Enabled = True
                Application.DoEvents()
                ' The next tick falls into Case 1.
                MovOpenProc = 1
            Case 1
                ' Captures into Form6 and already restores the saved bounds.
                MovPicWrite()
                Timer3.Enabled = False
                ' Writing the saved bounds again after the timer stops leaves the original layout
                ' in place before Form6 opens.
                MediaWn(SelWn).Left = KeepMdLeft
                MediaWn(SelWn).Top = KeepMdTop
                MediaWn(SelWn).Width = KeepMdWidth
                MediaWn(SelWn).Height = KeepMdHeight
                PanelPic(SelWn).Left = KeepPanelLeft
                PanelPic(SelWn).Top = KeepPanelTop
                PanelPic(SelWn).Width = KeepPanelWidth
                PanelPic(SelWn).Height = KeepPanelHeight


                Application.DoEvents()
                ' Form6 opens modally only after the restored layout has been processed.
                Form6.ShowDialog(Me)
        End Select

    End Sub
    ''' <summary>
    ''' Copies the enlarged player's screen area into a new Bitmap for Form6, then restores the
    ''' player, the picture and the panel from the Keep* fields. It relies on Timer3 phase 0 having
    ''' saved and enlarged first.
    ''' </summary>
    Public Sub MovPicWrite()
        Dim abitmap As Bitmap
        Dim CSize As System.Drawing.Size
        Dim aboutbox As System.Drawing.Graphics
        CSize = New Size(MediaWn(SelWn).Size.Width, MediaWn(SelWn).Size.Height) '画面キャプチャーのサイズを決定
        abitmap = New Bitmap(CSize.Width, CSize.Height) '新しいイメージの作成
        Dim GetLoc As System.Drawing.Point = MediaWn(SelWn).ClientRectangle.Location '範囲選択の座標
        ' Pumps pending UI messages before the copy so the screen shows the enlarged player.
        Timer3.Enabled = True
        Application.DoEvents()
        aboutbox = Graphics.FromImage(abitmap) 'イメージにでっきる様にする準備
        Try '画面キャプチャー
            aboutbox.CopyFromScreen(PanelPic(SelWn).PointToScreen(GetLoc).X, PanelPic(SelWn).PointToScreen(GetLoc).Y, 0, 0, CSize)
        Finally
            If Not (aboutbox Is Nothing) Then
                aboutbox.Dispose()
            End If
        End Try
        Form6.PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        ' The capture of the previous trimming, if this window still holds it, is released.
        If Form6.PictureBox1.Image IsNot Nothing Then Form6.PictureBox1.Image.Dispose()
        Form6.PictureBox1.Image = abitmap
        ' Both boxes reference the same Bitmap object, so disposing one's image disposes the
        ' other's.
        Form6.PictureBox2.Image = Form6.PictureBox1.Image
        MediaWn(SelWn).Left = KeepMdLeft
        MediaWn(SelWn).Top = KeepMdTop
        MediaWn(SelWn).Width = KeepMdWidth
        MediaWn(SelWn).Height = KeepMdHeight
        PictureBoxPic(SelWn).Bounds = MediaWn(SelWn).Bounds
        PanelPic(SelWn).Left = KeepPanelLeft
        PanelPic(SelWn).Top = KeepPanelTop
        PanelPic(SelWn).Width = KeepPanelWidth
        PanelPic(SelWn).Height = KeepPanelHeight
    End Sub
    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        Dim Coun As Integer = 0
        ' Counts marked windows over all 18 slots, whatever WindowCount is.
        For kk = 0 To 17
            If CopyIndex(kk) = 1 Then Coun += 1
        Next
        For PWn As Integer = 0 To WindowCount
            ' Only windows holding a video URL or a picture file are trimmed.
            If MediaWn(PWn).URL <> "" Or PictureBoxPic(PWn).ImageLocation <> "" Then
                ' When exactly one window is marked, this test passes for every loaded window, not
                ' only the marked one. When none is marked, no window passes.
                If CopyIndex(PWn) = 1 Or Coun = 1 Then
                    With Me
                        Dim KeepKeepR As Single = 4 / 3
                        Dim rw As Integer, rh As Integer
                        ' PlayCtl columns 8 and 9 hold the full width and height. The largest 4:3
                        ' box inside them is chosen: for 1920x1080, 1080*4/3 = 1440 is not above
                        ' 1920, so the box is 1440x1080.
                        If PlayCtl(PWn, 9) * KeepKeepR > PlayCtl(PWn, 8) Then
                            rw = PlayCtl(PWn, 8)
                            rh = rw / KeepKeepR
                        Else
                            rh = PlayCtl(PWn, 9)
                            rw = rh * KeepKeepR
                        End If
                        PlayCtl(PWn, 3) = rw
                        PlayCtl(PWn, 4) = rh
                        ' Columns 5 and 6 center the box: (1920 - 1440) / 2 = 240 across and 0
                        ' down.
                        PlayCtl(PWn, 5) = (PlayCtl(PWn, 8) - PlayCtl(PWn, 3)) / 2
                        PlayCtl(PWn, 6) = (PlayCtl(PWn, 9) - PlayCtl(PWn, 4)) / 2
                        ' If the box is wider or taller than the source, it is clamped to the
                        ' source edge and its offset set to 0.
                        If PlayCtl(PWn, 3) > PlayCtl(PWn, 8) Then
                            PlayCtl(PWn, 3) = PlayCtl(PWn, 8)
                            PlayCtl(PWn, 5) = 0
                        End If
                        If PlayCtl(PWn, 4) > PlayCtl(PWn, 9) Then
                            PlayCtl(PWn, 4) = PlayCtl(PWn, 9)
                            PlayCtl(PWn, 6) = 0
                        End If

                        ' Pulls the offset back so the right or bottom edge of the box never
                        ' passes the source edge.
                        If PlayCtl(PWn, 3) + PlayCtl(PWn, 5) >= PlayCtl(PWn, 8) Then PlayCtl(PWn, 5) = PlayCtl(PWn, 8) - PlayCtl(PWn, 3)
                        If PlayCtl(PWn, 4) + PlayCtl(PWn, 6) >= PlayCtl(PWn, 9) Then PlayCtl(PWn, 6) = PlayCtl(PWn, 9) - PlayCtl(PWn, 4)
                        ' Column 7 takes the new trim width as well.
                        PlayCtl(PWn, 7) = PlayCtl(PWn, 3)
                        ' A width of 640 in column 2 gives a height of 640 / (4/3) = 480 in column
                        ' 3.
                        If CstWnLoc(PWn, 2) <> -1 Then CstWnLoc(PWn, 3) = CstWnLoc(PWn, 2) / KeepKeepR
                    End With
                End If
            End If
        Next
        ' Re-lays out the windows with the new trim values, then calls ChangeFR with 1.
        SetSize()
        ChangeFR(1)
    End Sub
    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        Dim Coun As Integer = 0
        For kk = 0 To 17
            If CopyIndex(kk) = 1 Then Coun += 1
        Next
        For PWn As Integer = 0 To WindowCount
            If MediaWn(PWn).URL <> "" Or PictureBoxPic(PWn).ImageLocation <> "" Then
                If CopyIndex(PWn) = 1 Or Coun = 1 Then
                    With Me
                        Dim KeepKeepR As Single = 16 / 9
                        Dim rw As Integer, rh As Integer
                        ' For a 640x480 source: 480*16/9 ≈ 853 > 640, so the width stays 640 and
                        ' the height becomes 640 / (16/9) = 360, centered with offsets 0 and 60.
                        If PlayCtl(PWn, 9) * KeepKeepR > PlayCtl(PWn, 8) Then
                            rw = PlayCtl(PWn, 8)
                            rh = rw / KeepKeepR
                        Else
                            rh = PlayCtl(PWn, 9)
                            rw = rh * KeepKeepR
                        End If
                        PlayCtl(PWn, 3) = rw
                        PlayCtl(PWn, 4) = rh
                        PlayCtl(PWn, 5) = (PlayCtl(PWn, 8) - PlayCtl(PWn, 3)) / 2
                        PlayCtl(PWn, 6) = (PlayCtl(PWn, 9) - PlayCtl(PWn, 4)) / 2
                        If PlayCtl(PWn, 3) > PlayCtl(PWn, 8) Then
                            PlayCtl(PWn, 3) = PlayCtl(PWn, 8)
                            PlayCtl(PWn, 5) = 0
                        End If
                        If PlayCtl(PWn, 4) > PlayCtl(PWn, 9) Then
                            PlayCtl(PWn, 4) = PlayCtl(PWn, 9)
                            PlayCtl(PWn, 6) = 0
                        End If

                        If PlayCtl(PWn, 3) + PlayCtl(PWn, 5) >= PlayCtl(PWn, 8) Then PlayCtl(PWn, 5) = PlayCtl(PWn, 8) - PlayCtl(PWn, 3)
                        If PlayCtl(PWn, 4) + PlayCtl(PWn, 6) >= PlayCtl(PWn, 9) Then PlayCtl(PWn, 6) = PlayCtl(PWn, 9) - PlayCtl(PWn, 4)
                        PlayCtl(PWn, 7) = PlayCtl(PWn, 3)
                        ' The height column of CstWnLoc follows the new ratio, unless column 2
                        ' holds -1.
                        If CstWnLoc(PWn, 2) <> -1 Then CstWnLoc(PWn, 3) = CstWnLoc(PWn, 2) / KeepKeepR
                    End With
                End If
            End If
        Next
        ' Same follow-up as the 4:3 action.
        SetSize()
        ChangeFR(1)
    End Sub
    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint


    End Sub
    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click

    End Sub
    Private Sub ToolStripMenuItem12_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.MouseEnter
        Form1.Label3.Text = "全ての有効ウィンドウをトリミングします。"
    End Sub
    Private Sub ToolStripMenuItem12_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.MouseLeave
        Form1.Label3.Text = "-"
    End Sub
    Private Sub ToolStripMenuItem14_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.MouseEnter
        Form1.Label3.Text = "全ての有効ウィンドウを4:3のアスペクトでトリミングします。"
    End Sub
    Private Sub ToolStripMenuItem14_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.MouseLeave
        Form1.Label3.Text = "-"
    End Sub
    Private Sub ToolStripMenuItem15_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.MouseEnter
        Form1.Label3.Text = "全ての有効ウィンドウを16:9のアスペクトでトリミングします。"
    End Sub
    Private Sub ToolStripMenuItem15_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        ' Sets CopyCountAdd to 1 before running the ToolStripMenuItem5 click handler, so that
        ' handler starts with the flag at 1.
        CopyCountAdd = 1
        ToolStripMenuItem5_Click(sender, e)
    End Sub
    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        Dim oDo As New DataObject()
        ' Replaces the clipboard contents with an empty DataObject.
        Clipboard.SetDataObject(oDo)
    End Sub
    Private Sub ToolStripMenuItem13_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.MouseEnter
        Form1.Label3.Text = "ウィンドウを複数コピーします。"
    End Sub
    Private Sub ToolStripMenuItem13_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.MouseLeave
        Form1.Label3.Text = "-"
    End Sub
    Private Sub ToolStripMenuItem16_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.MouseEnter
        Form1.Label3.Text = "クリップボードをクリアしコピー情報を削除します。"
    End Sub
    Private Sub ToolStripMenuItem16_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.MouseLeave
        Form1.Label3.Text = "-"
    End Sub


End Class
