' Lets the user lay out the program's windows as scaled rectangles (CamPanel) on a canvas panel
' (Panel19) that stands for a virtual area MainCamX by MainCamY, in canvas units stored in
' CstWnLoc. Load snapshots the layout into the Keep arrays, and Closing copies them back unless
' the OK button first sets EndOkFrag to 1. Form9_Resize turns canvas units into pixels, and the
' mouse-up handler turns pixels back into canvas units after a drag or a stretch. A drag runs from
' a panel's MouseDown to Panel19's MouseMove, which places the panel through FitLine, and on to
' Panel19's MouseUp. A stretch starts on one of the handle pictures, previews the new size in
' Panel20 during MouseMove, and commits it on MouseUp.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Math


Public Class Form9

    ''' <summary>
    ''' Index of the panel last pressed with the right button; the edge-alignment menu handlers at
    ''' the end move this panel.
    ''' </summary>
    Public CamOldSe As Integer
    ''' <summary>
    ''' Stays 0 until Button1 sets it to 1 just before calling Close, so the closing handler can
    ''' tell a confirmed close from Button2 or the window's close box.
    ''' </summary>
    Public EndOkFrag As Integer

    ''' <summary>
    ''' Runs on every close. Only an unconfirmed close restores positions, stacking ranks, PlayCtl
    ''' columns 3 to 7 and the canvas size. SetSize, ZSort, re-enabling the other forms and saving
    ''' this form's location happen either way.
    ''' </summary>
    Private Sub Form9_closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If EndOkFrag = 0 Then
            Dim i, j As Integer
            ' The bounds are inclusive, so each shared array needs WindowCount + 1 rows.
            For i = 0 To WindowCount
                For j = 0 To 3
                    CstWnLoc(i, j) = KeepCstWnLoc(i, j)
                Next
                CstWnTopMost(i) = KeepCstWnTopMost(i)
                ' PlayCtl columns 3 to 7 map onto TrimKeepAll columns 0 to 4, so cancelling also
                ' undoes these PlayCtl values.
                PlayCtl(i, 3) = TrimKeepAll(i, 0)
                PlayCtl(i, 4) = TrimKeepAll(i, 1)
                PlayCtl(i, 5) = TrimKeepAll(i, 2)
                PlayCtl(i, 6) = TrimKeepAll(i, 3)
                PlayCtl(i, 7) = TrimKeepAll(i, 4)
            Next
            MainCamX = KeepMainCamX
            MainCamY = KeepMainCamY
        End If
        ' Applied after both outcomes, so a cancelled session re-applies the restored layout.
        SetSize()
        ZSort()
        Form2.Enabled = True
        Form1.Enabled = True
        ' Setting TopMost to True and back to False raises each form without leaving it pinned
        ' above other windows; Form2 is raised last and ends in front.
        Form1.TopMost = True
        Form1.TopMost = False
        Form2.TopMost = True
        Form2.TopMost = False
        ' Saved so the next Load reopens the form at the same place, after clamping.
        WindowCustomLocationX = Me.Left
        WindowCustomLocationY = Me.Top
        TrimInTo = 0
    End Sub

    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EndOkFrag = 0
        ' TrimInTo stays 1 while this form is open and goes back to 0 in the closing handler.
        TrimInTo = 1

        ' FitModeSel holds CInt of a Boolean, which is -1 or 0 in VB, so the test is against
        ' nonzero rather than 1.
        CheckBox1.Checked = (FitModeSel <> 0)

        ' Snapshot that the closing handler copies back on cancel. The PlayCtl trim values are not
        ' copied here.
        Dim i, j As Integer
        For i = 0 To WindowCount
            For j = 0 To 3
                KeepCstWnLoc(i, j) = CstWnLoc(i, j)
            Next
            KeepCstWnTopMost(i) = CstWnTopMost(i)
        Next
        KeepMainCamX = MainCamX
        KeepMainCamY = MainCamY

        ' Clamps the saved location so the whole form fits on the primary screen. Example: screen
        ' width 1920, form width 600, saved X 1500 gives 1320. The upper bound is applied first,
        ' so a form wider than the screen ends at 0.
        With Me
            If WindowCustomLocationX > Screen.PrimaryScreen.Bounds.Width - .Width Then
                WindowCustomLocationX = Screen.PrimaryScreen.Bounds.Width - .Width
            End If
            If WindowCustomLocationX < 0 Then
                WindowCustomLocationX = 0
            End If
            If WindowCustomLocationY > Screen.PrimaryScreen.Bounds.Height - .Height Then
                WindowCustomLocationY = Screen.PrimaryScreen.Bounds.Height - .Height
            End If
            If WindowCustomLocationY < 0 Then
                WindowCustomLocationY = 0
            End If
            .Top = WindowCustomLocationY
            .Left = WindowCustomLocationX
        End With

        ' Lays out the canvas and panels from the current state before the form is first shown.
        ' The eight handles then start hidden.
        Form9_Resize(sender, e)

        Dim k As Integer
        For k = 0 To 7
            DrPic(k).Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Does nothing unless both canvas sizes are positive, which also keeps the divisions by
    ''' MainCamX and MainCamY below from dividing by zero. The buttons and checkbox go in a bottom
    ''' row, and Panel19 fills the area above them at the canvas's aspect ratio, centred.
    ''' </summary>
    Sub Form9_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If MainCamX > 0 And MainCamY > 0 Then
            Button2.Left = Me.ClientSize.Width - Button2.Width - 15
            Button1.Left = Button2.Left - Button1.Width
            Button2.Top = Me.ClientSize.Height - Button2.Height
            Button1.Top = Button2.Top
            CheckBox1.Top = Button2.Top
            CheckBox1.Left = 3
            Dim CamPas As Double
            CamPas = MainCamX / MainCamY
            ' Compares the canvas ratio with the ratio of the space above the buttons. Example:
            ' canvas 1600 by 900 (1.78), client width 800 and Button2.Top 400 (2.0). Since 1.78 <
            ' 2.0, height limits: Panel19 is 400 high and 711 wide at left (800 - 711) / 2 = 44. A
            ' wider canvas takes the else branch, fills the width and is centred vertically.
            If CamPas < Me.ClientSize.Width / Button2.Top Then
                With Panel19
                    .Height = Button2.Top
                    .Width = CInt(Button2.Top * MainCamX / MainCamY)
                    .Top = 0
                    .Left = CInt((Me.ClientSize.Width - .Width) / 2)
                End With
            Else
                With Panel19
                    .Width = Me.ClientSize.Width
                    .Height = CInt(Me.ClientSize.Width * MainCamY / MainCamX)
                    .Left = 0
                    .Top = CInt((Button2.Top - .Height) / 2)
                End With
            End If

            Dim i As Integer

            For i = 0 To WindowCount
                ' A window is shown only when HideWin is 1 and its index is within WnCount; every
                ' other index is hidden.
                If HideWin(i) = 1 And i <= WnCount Then
                    With CamPanel(i)
                        .Visible = True
                        ' Canvas units to pixels. Example: x 800 on a 1600-wide canvas with
                        ' Panel19 711 wide gives left 355.5, rounded by CInt to 356.
                        .Left = CInt(Panel19.Width * CstWnLoc(i, 0) / MainCamX)
                        .Top = CInt(Panel19.Height * CstWnLoc(i, 1) / MainCamY)
                        .Width = CInt(Panel19.Width * CstWnLoc(i, 2) / MainCamX)
                        .Height = CInt(Panel19.Height * CstWnLoc(i, 3) / MainCamY)
                    End With
                    With CamPic(i)
                        ' The picture is (column 8 / column 7) times the panel width, keeps the
                        ' column 9 to column 8 ratio for its height, and is shifted by minus
                        ' columns 5 and 6 at panel width / column 7 pixels per unit. Example:
                        ' column 7 = 400, column 8 = 800, panel 200 wide gives a picture 400 wide;
                        ' column 5 = 100 gives left -50.
                        Dim PicSizeSel As Single = CSng(PlayCtl(i, 8) / PlayCtl(i, 7))
                        Dim PicSet As Single = CSng(CamPanel(i).Width / PlayCtl(i, 7))
                        .Width = CInt(CamPanel(i).Width * PicSizeSel)
                        .Height = CInt(.Width * PlayCtl(i, 9) / PlayCtl(i, 8))
                        .Left = CInt((-PlayCtl(i, 5)) * PicSet)
                        .Top = CInt((-PlayCtl(i, 6)) * PicSet)
                    End With
                Else
                    CamPanel(i).Visible = False
                End If
            Next

            ' Pass j brings forward the window whose rank is WindowCount - j, so rank WindowCount
            ' goes first and rank 0 last. Rank 0 therefore ends in front, which matches the
            ' bring-to-front and send-to-back menu handlers.
            Dim j As Integer
            For j = 0 To WindowCount
                For i = 0 To WindowCount
                    If CstWnTopMost(i) = WindowCount - j Then
                        CamPanel(i).BringToFront()
                    End If
                Next
            Next
            Dim k As Integer
            ' The handles and the Panel20 preview are kept above all panels, and the handles are
            ' hidden after each layout.
            For k = 0 To 7
                DrPic(k).BringToFront()
                DrPic(k).Visible = False
            Next

            Panel20.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Serves both the drag, while CamDrSel is not -1, and the stretch preview. The stretch part
    ''' finds no Case when StrechDrMode is -1.
    ''' </summary>
    Private Sub Panel19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel19.MouseMove
        Dim EndX, EndY As Single

        If CamDrSel <> -1 Then
            ' MouseDown sets this counter to 3, so the first three moves after a press are skipped
            ' before the panel follows the pointer.
            If MouseDownFrag > 0 Then
                MouseDownFrag -= 1
                Exit Sub
            End If
            ' Subtracting the grab offset keeps the point where the panel was pressed under the
            ' pointer. FitLine may then snap the result.
            FitLine(e.X - CamDrX, e.Y - CamDrY, CamDrSel)
            CamPanel(CamDrSel).Left = CInt(FitX)
            CamPanel(CamDrSel).Top = CInt(FitY)
            ' Distance in canvas pixels from the press point. The handles are hidden only after
            ' more than 3 pixels of movement, so a plain click leaves them shown.
            Dim PasBet As Single = CSng(Sqrt((e.X - CamDrXX) ^ 2 + (e.Y - CamDrYY) ^ 2))
            If PasBet > 3 Then
                Dim i As Integer
                For i = 0 To 7
                    DrPic(i).Visible = False
                Next
            End If
        End If

        EndX = e.X : EndY = e.Y

        FitLine(EndX, EndY, StrechSel)
        Dim width, height As Single

        ' StrechDrMode is the Tag of the pressed handle. Case 0 keeps the top-left corner fixed,
        ' case 1 the bottom-right (StrechDrXX, StrechDrYY), case 2 the bottom-left and case 3 the
        ' top-right. CamPanel(StrechSel) is hidden but keeps its old bounds, so it serves as the
        ' original rectangle.
        Select Case StrechDrMode
            Case 0
                Dim ndx As Single = EndX - CamPanel(StrechSel).Left
                Dim ndy As Single = EndY - CamPanel(StrechSel).Top
                ' Keeps the panel's aspect ratio. The axis where the pointer is relatively further
                ' out drives, and the other is derived. Example: panel 200 by 100 (ratio 2),
                ' pointer offset 300 by 100 (ratio 3) gives width 300 and height 150. The driving
                ' side never drops below 10 pixels.
                If ndx / ndy > CamPanel(StrechSel).Width / CamPanel(StrechSel).Height Then
                    width = FitX - CamPanel(StrechSel).Left
                    If width < 10 Then
                        width = 10
                    End If
                    height = width * CamPanel(StrechSel).Height / CamPanel(StrechSel).Width
                Else
                    height = FitY - CamPanel(StrechSel).Top
                    If height < 10 Then
                        height = 10
                    End If
                    width = height * CamPanel(StrechSel).Width / CamPanel(StrechSel).Height
                End If
                With Me.Panel20
                    .Left = CamPanel(StrechSel).Left
                    .Top = CamPanel(StrechSel).Top
                    .Width = CInt(width)
                    .Height = CInt(height)
                End With
            Case 1
                Dim ndx As Single = StrechDrXX - EndX
                Dim ndy As Single = StrechDrYY - EndY
                ' Offsets are measured back from the fixed bottom-right corner, so dragging up and
                ' left makes them grow.
                If ndx / ndy > CamPanel(StrechSel).Width / CamPanel(StrechSel).Height Then
                    width = StrechDrXX - FitX
                    If width < 10 Then
                        width = 10
                    End If
                    height = width * CamPanel(StrechSel).Height / CamPanel(StrechSel).Width
                Else
                    height = StrechDrYY - FitY
                    If height < 10 Then
                        height = 10
                    End If
                    width = height * CamPanel(StrechSel).Width / CamPanel(StrechSel).Height
                End If
                With Me.Panel20
                    .Left = CInt(StrechDrXX - width)
                    .Top = CInt(StrechDrYY - height)
                    .Width = CInt(width)
                    .Height = CInt(height)
                End With
            Case 2
                Dim ndx As Single = EndX - CamPanel(StrechSel).Left
                Dim ndy As Single = StrechDrYY - EndY
                ' Width is measured from the left edge and height up from the fixed bottom edge.
                If ndx / ndy > CamPanel(StrechSel).Width / CamPanel(StrechSel).Height Then
                    width = FitX - CamPanel(StrechSel).Left
                    If width < 10 Then
                        width = 10
                    End If
                    height = width * CamPanel(StrechSel).Height / CamPanel(StrechSel).Width
                Else
                    height = StrechDrYY - FitY
                    If height < 10 Then
                        height = 10
                    End If
                    width = height * CamPanel(StrechSel).Width / CamPanel(StrechSel).Height
                End If
                With Me.Panel20
                    .Left = CamPanel(StrechSel).Left
                    .Top = CInt(StrechDrYY - height)
                    .Width = CInt(width)
                    .Height = CInt(height)
                End With
            Case 3
                Dim ndx As Single = StrechDrXX - EndX
                Dim ndy As Single = EndY - CamPanel(StrechSel).Top
                ' Width is measured back from the fixed right edge and height down from the top
                ' edge.
                If ndx / ndy > CamPanel(StrechSel).Width / CamPanel(StrechSel).Height Then
                    width = StrechDrXX - FitX
                    If width < 10 Then
                        width = 10
                    End If
                    height = width * CamPanel(StrechSel).Height / CamPanel(StrechSel).Width
                Else
                    height = FitY - CamPanel(StrechSel).Top
                    If height < 10 Then
                        height = 10
                    End If
                    width = height * CamPanel(StrechSel).Width / CamPanel(StrechSel).Height
                End If
                With Me.Panel20
                    .Left = CInt(StrechDrXX - width)
                    .Top = CamPanel(StrechSel).Top
                    .Width = CInt(width)
                    .Height = CInt(height)
                End With
        End Select

        ' Scales the preview picture with the same formula as CamPic, but against Panel20's width,
        ' so the preview shows the same crop. DoEvents lets it repaint during the drag.
        With Me.PictureBox27
            Dim PicSizeSel As Single = CSng(PlayCtl(StrechSel, 8) / PlayCtl(StrechSel, 7))
            Dim PicSet As Single = CSng(Me.Panel20.Width / PlayCtl(StrechSel, 7))
            .Width = CInt(Me.Panel20.Width * PicSizeSel)
            .Height = CInt(.Width * PlayCtl(StrechSel, 9) / PlayCtl(StrechSel, 8))
            .Left = CInt((-PlayCtl(StrechSel, 5)) * PicSet)
            .Top = CInt((-PlayCtl(StrechSel, 6)) * PicSet)
            System.Windows.Forms.Application.DoEvents()
        End With
    End Sub

    ''' <summary>
    ''' Commits a drag or a stretch, then clears both modes and hides the preview, so later moves do
    ''' nothing until the next press.
    ''' </summary>
    Private Sub Panel19_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel19.MouseUp
        If CamDrSel <> -1 Then
            Select Case e.Button
                Case System.Windows.Forms.MouseButtons.Left
                    ' オブジェクトをドラッグ中に左ボタンを離したときの処理

                    CstWnLoc(CamDrSel, 0) = CSng(CamPanel(CamDrSel).Left * MainCamX / Panel19.Width)
                    CstWnLoc(CamDrSel, 1) = CSng(CamPanel(CamDrSel).Top * MainCamY / Panel19.Height)

                    Dim i As Integer
                    For i = 0 To WnCount
                        ' CBool turns the -1 or 0 saved in MouseDown back into the panel's earlier
                        ' Enabled state.
                        CamPanel(i).Enabled = CBool(CamHide(i))
                    Next
                    Dim j As Integer
                    For j = 0 To 7
                        DrPic(j).BringToFront()
                    Next
                Case System.Windows.Forms.MouseButtons.Right
                    ' オブジェクトをドラッグ中に右ボタンを離したときの処理
            End Select
        End If
        If StrechDrMode <> -1 Then
            ' Adopts the preview rectangle, then stores all four values in canvas units.
            With CamPanel(StrechSel)
                .Left = Me.Panel20.Left
                .Top = Me.Panel20.Top
                .Width = Me.Panel20.Width
                .Height = Me.Panel20.Height
            End With
            CstWnLoc(StrechSel, 0) = CSng(CamPanel(StrechSel).Left * MainCamX / Panel19.Width)
            CstWnLoc(StrechSel, 1) = CSng(CamPanel(StrechSel).Top * MainCamY / Panel19.Height)
            CstWnLoc(StrechSel, 2) = CSng(CamPanel(StrechSel).Width * MainCamX / Panel19.Width)
            CstWnLoc(StrechSel, 3) = CSng(CamPanel(StrechSel).Height * MainCamY / Panel19.Height)

            With CamPic(StrechSel)
                Dim PicSizeSel As Single = CSng(PlayCtl(StrechSel, 8) / PlayCtl(StrechSel, 7))
                Dim PicSet As Single = CSng(CamPanel(StrechSel).Width / PlayCtl(StrechSel, 7))
                .Width = CInt(CamPanel(StrechSel).Width * PicSizeSel)
                .Height = CInt(.Width * PlayCtl(StrechSel, 9) / PlayCtl(StrechSel, 8))
                .Left = CInt((-PlayCtl(StrechSel, 5)) * PicSet)
                .Top = CInt((-PlayCtl(StrechSel, 6)) * PicSet)
                System.Windows.Forms.Application.DoEvents()
            End With

            ' The handles are re-enabled here because the handle MouseDown disabled them.
            Dim i As Integer
            For i = 0 To 7
                DrPic(i).BringToFront()
                DrPic(i).Visible = False
                DrPic(i).Enabled = True
            Next
            For i = 0 To WnCount
                CamPanel(i).Enabled = CBool(CamHide(i))
            Next
            ' A full relayout also makes the stretched panel visible again, since it passes the
            ' HideWin test.
            Form9_Resize(sender, e)
        End If
        CamDrSel = -1
        Panel20.Visible = False
        StrechDrMode = -1
    End Sub

    ''' <summary>
    ''' Shared by all 18 panels, whose Tag holds the window index. A left press starts a drag and a
    ''' right press records CamOldSe. Any press, even during a stretch, places the handles around
    ''' the panel and sets StrechSel.
    ''' </summary>
    Private Sub Panel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown, _
                                                                 Panel2.MouseDown, _
                                                                 Panel3.MouseDown, _
                                                                 Panel4.MouseDown, _
                                                                 Panel5.MouseDown, _
                                                                 Panel6.MouseDown, _
                                                                 Panel7.MouseDown, _
                                                                 Panel8.MouseDown, _
                                                                 Panel9.MouseDown, _
                                                                 Panel10.MouseDown, _
                                                                 Panel11.MouseDown, _
                                                                 Panel12.MouseDown, _
                                                                 Panel13.MouseDown, _
                                                                 Panel14.MouseDown, _
                                                                 Panel15.MouseDown, _
                                                                 Panel16.MouseDown, _
                                                                 Panel17.MouseDown, _
                                                                 Panel18.MouseDown

        ' ストレッチ中に操作できないように
        If StrechDrMode = -1 Then
            'ストレッチ中には何も選択できなく
            Select Case e.Button
                Case System.Windows.Forms.MouseButtons.Left
                    ' 左マウスボタンのクリック時の処理
                    ' 何かつかめると思われるモノに対して何かする
                    CamDrSel = CInt(sender.tag)
                    ' e.X and e.Y are relative to the pressed panel, which is the grab offset
                    ' MouseMove subtracts.
                    CamDrX = e.X
                    CamDrY = e.Y
                    MouseDownFrag = 3
                    Dim i As Integer
                    For i = 0 To WnCount
                        ' CInt of a Boolean gives -1 or 0; MouseUp turns it back with CBool. With
                        ' every panel disabled, the drag cannot start on another panel.
                        CamHide(i) = CInt(CamPanel(i).Enabled)
                        CamPanel(i).Enabled = False
                    Next
                    ' Under Mono the disabled box would keep the capture and the release.
                    Panel19.Capture = True
                Case System.Windows.Forms.MouseButtons.Right
                    ' 右マウスボタンのクリック時の処理
                    CamDrSel = CInt(sender.tag)
                    CamOldSe = CamDrSel
            End Select
        End If

        Dim i2 As Integer
        For i2 = 0 To 7
            DrPic(i2).Visible = True
        Next
        Dim wn As Integer = 5
        ' Handles are 5 pixels thick. 0 and 1 are the left and right strips, 2 and 3 the top and
        ' bottom strips, and 4 to 7 the corners top-left, top-right, bottom-left and bottom-right.
        ' Example: panel at 100,50 and 200 by 100 puts DrPic(0) at 95,50 and DrPic(7) at 300,150.
        Dim a As Integer = sender.tag  ' パネルのつかんだ数値
        DrPic(0).Width = wn
        DrPic(0).Height = CamPanel(a).Height
        DrPic(1).Width = wn
        DrPic(1).Height = CamPanel(a).Height
        DrPic(2).Width = CamPanel(a).Width
        DrPic(2).Height = wn
        DrPic(3).Width = CamPanel(a).Width
        DrPic(3).Height = wn
        Dim SAp As Integer
        For SAp = 4 To 7
            DrPic(SAp).Width = wn
            DrPic(SAp).Height = wn
        Next
        DrPic(0).Left = CamPanel(a).Left - wn
        DrPic(0).Top = CamPanel(a).Top
        DrPic(1).Left = CamPanel(a).Left + CamPanel(a).Width
        DrPic(1).Top = CamPanel(a).Top
        DrPic(2).Left = CamPanel(a).Left
        DrPic(2).Top = CamPanel(a).Top - wn
        DrPic(3).Left = CamPanel(a).Left
        DrPic(3).Top = CamPanel(a).Top + CamPanel(a).Height
        DrPic(4).Left = DrPic(0).Left
        DrPic(4).Top = DrPic(2).Top
        DrPic(5).Left = DrPic(1).Left
        DrPic(5).Top = DrPic(2).Top
        DrPic(6).Left = DrPic(0).Left
        DrPic(6).Top = DrPic(3).Top
        DrPic(7).Left = DrPic(1).Left
        DrPic(7).Top = DrPic(3).Top
        StrechSel = a
        ' The press point in canvas coordinates, used for MouseMove's 3-pixel movement test.
        CamDrXX = CamPanel(a).Left + e.X
        CamDrYY = CamPanel(a).Top + e.Y
    End Sub

    ''' <summary>
    ''' Applies the layout, sets EndOkFrag so the closing handler keeps the edits, then closes. The
    ''' closing handler then runs SetSize and ZSort again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        SetSize()
        ZSort()
        Form1.TopMost = True
        Form1.TopMost = False
        Form2.TopMost = True
        Form2.TopMost = False
        EndOkFrag = 1
        ChangeFR(0)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves the selection into CamDrSelZ for the stacking menu items and clears the drag and
    ''' stretch state, so moving the mouse after the menu opens does not move a panel.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        CamDrSelZ = CamDrSel
        CamDrSel = -1
        StrechDrMode = -1
    End Sub

    ''' <summary>
    ''' Windows ranked ahead of the selection each move back one rank and the selection gets rank 0.
    ''' Example: ranks A0 B1 C2, select C, giving A1 B2 C0. A set of ranks 0 to WindowCount stays a
    ''' set of ranks 0 to WindowCount.
    ''' </summary>
    Private Sub 最前面へ移動ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最前面へ移動ToolStripMenuItem.Click
        Dim DrSel As Integer = CamDrSelZ
        If DrSel <> -1 Then

            Dim WiLp As Integer
            For WiLp = 0 To WindowCount
                If WiLp <> DrSel Then
                    If CstWnTopMost(WiLp) < CstWnTopMost(DrSel) Then
                        CstWnTopMost(WiLp) += 1
                    End If
                End If
            Next
            CstWnTopMost(DrSel) = 0

            Form9_Resize(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' The mirror of bring-to-front. Example: ranks A0 B1 C2, select A, giving B0 C1 A2 with A at
    ''' the back.
    ''' </summary>
    Private Sub 最背面へ移動ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最背面へ移動ToolStripMenuItem.Click
        Dim DrSel As Integer = CamDrSelZ
        If DrSel <> -1 Then

            Dim WiLp As Integer
            For WiLp = 0 To WindowCount
                If WiLp <> DrSel Then
                    If CstWnTopMost(WiLp) > CstWnTopMost(DrSel) Then
                        CstWnTopMost(WiLp) -= 1
                    End If
                End If
            Next
            CstWnTopMost(DrSel) = WindowCount

            Form9_Resize(sender, e)
        End If
    End Sub

    Private Sub PictureBox26_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox26.MouseDown, _
                                                                                                     PictureBox25.MouseDown, _
                                                                                                     PictureBox24.MouseDown, _
                                                                                                     PictureBox23.MouseDown, _
                                                                                                     PictureBox22.MouseDown, _
                                                                                                     PictureBox21.MouseDown, _
                                                                                                     PictureBox20.MouseDown, _
                                                                                                     PictureBox19.MouseDown

        StrechDrX = CamPanel(StrechSel).Left
        StrechDrY = CamPanel(StrechSel).Top
        StrechDrXX = CamPanel(StrechSel).Left + CamPanel(StrechSel).Width
        StrechDrYY = CamPanel(StrechSel).Top + CamPanel(StrechSel).Height
        StrechDrMode = CInt(sender.tag)

        Dim i As Integer
        For i = 0 To WnCount
            CamHide(i) = CInt(CamPanel(i).Enabled)
            CamPanel(i).Enabled = False
        Next
        For i = 0 To 7
            DrPic(i).Visible = False
            DrPic(i).Enabled = False
        Next
        Panel19.Capture = True
        Panel20.Visible = True
        'ストレッチ中はカメラを非表示に
        'キャンパスの選択も非表示に
        CamPanel(StrechSel).Visible = False

        With Me.PictureBox27
            .Image = CamPic(StrechSel).Image
        End With
    End Sub

    ''' <summary>
    ''' Closes without setting EndOkFrag, so the closing handler restores the snapshot.
    ''' </summary>
    Public Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Widens the canvas to the aspect ratio of the whole client area, shifts every window by half
    ''' the added size to keep it centred, then scales so the longer side becomes 65535. Example:
    ''' canvas 1600 by 900, client width 1000, Panel19 width 800 gives mgx 2000 and a +200 shift,
    ''' then 65535 by 29491.
    ''' </summary>
    Public Sub 現在の表示に合わせるToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 現在の表示に合わせるToolStripMenuItem.Click
        Dim mgx, nmgx, mgy, nmgy As Single
        If Me.ClientSize.Width / Me.ClientSize.Height > MainCamX / MainCamY Then
            Dim wi, ni As Integer
            mgy = MainCamY
            mgx = MainCamX * Me.ClientSize.Width / Me.Panel19.Width
            If mgx > mgy Then
                nmgx = 65535 : nmgy = nmgx * mgy / mgx
            Else
                nmgy = 65535 : nmgx = nmgy * mgx / mgy
            End If
            For wi = 0 To WindowCount
                ' Only the position shifts before scaling; all four values are scaled by the same
                ' factor.
                CstWnLoc(wi, 0) += (mgx - MainCamX) / 2
                For ni = 0 To 3
                    CstWnLoc(wi, ni) = CstWnLoc(wi, ni) * nmgx / mgx
                Next
            Next
        Else
            Dim wi, ni As Integer
            mgx = MainCamX
            mgy = MainCamY * Me.ClientSize.Height / Me.Panel19.Height
            If mgx > mgy Then
                nmgx = 65535 : nmgy = nmgx * mgy / mgx
            Else
                nmgy = 65535 : nmgx = nmgy * mgx / mgy
            End If
            For wi = 0 To WindowCount
                CstWnLoc(wi, 1) += (mgy - MainCamY) / 2
                For ni = 0 To 3
                    CstWnLoc(wi, ni) = CstWnLoc(wi, ni) * nmgy / mgy
                Next
            Next
        End If


        ' CInt rounds the scaled size to whole canvas units.
        MainCamX = CInt(nmgx)
        MainCamY = CInt(nmgy)
        Form9_Resize(sender, e)
    End Sub

    ''' <summary>
    ''' Same procedure with the primary screen's aspect ratio. Example: canvas 1000 by 1000 on a
    ''' 1920 by 1080 screen gives mgx 1777.8, a shift of 388.9, then 65535 by 36863.
    ''' </summary>
    Public Sub 画面サイズに合わせるToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 画面サイズに合わせるToolStripMenuItem.Click
        Dim ACamY As Integer = Screen.PrimaryScreen.Bounds.Height
        Dim ACamX As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim mgx, nmgx, mgy, nmgy As Single
        If ACamX / ACamY > MainCamX / MainCamY Then
            Dim wi, ni As Integer
            mgy = MainCamY
            mgx = MainCamY * ACamX / ACamY
            If mgx > mgy Then
                nmgx = 65535 : nmgy = nmgx * mgy / mgx
            Else
                nmgy = 65535 : nmgx = nmgy * mgx / mgy
            End If
            For wi = 0 To WindowCount
                CstWnLoc(wi, 0) += (mgx - MainCamX) / 2
                For ni = 0 To 3
                    CstWnLoc(wi, ni) = CstWnLoc(wi, ni) * nmgx / mgx
                Next
            Next
        Else
            Dim wi, ni As Integer
            mgx = MainCamX
            mgy = MainCamX * ACamY / ACamX
            If mgx > mgy Then
                nmgx = 65535 : nmgy = nmgx * mgy / mgx
            Else
                nmgy = 65535 : nmgx = nmgy * mgx / mgy
            End If
            For wi = 0 To WindowCount
                CstWnLoc(wi, 1) += (mgy - MainCamY) / 2
                For ni = 0 To 3
                    CstWnLoc(wi, ni) = CstWnLoc(wi, ni) * nmgy / mgy
                Next
            Next
        End If


        MainCamX = CInt(nmgx)
        MainCamY = CInt(nmgy)
        Form9_Resize(sender, e)
    End Sub

    ''' <summary>
    ''' Same procedure, using Form2's client size as the target aspect ratio.
    ''' </summary>
    Public Sub メインウィンドウと揃えるToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles メインウィンドウと揃えるToolStripMenuItem.Click
        Dim ACamY As Integer = Form2.ClientSize.Height
        Dim ACamX As Integer = Form2.ClientSize.Width
        Dim mgx, nmgx, mgy, nmgy As Single
        If ACamX / ACamY > MainCamX / MainCamY Then
            Dim wi, ni As Integer
            mgy = MainCamY
            mgx = MainCamY * ACamX / ACamY
            If mgx > mgy Then
                nmgx = 65535 : nmgy = nmgx * mgy / mgx
            Else
                nmgy = 65535 : nmgx = nmgy * mgx / mgy
            End If
            For wi = 0 To WindowCount
                CstWnLoc(wi, 0) += (mgx - MainCamX) / 2
                For ni = 0 To 3
                    CstWnLoc(wi, ni) = CstWnLoc(wi, ni) * nmgx / mgx
                Next
            Next
        Else
            Dim wi, ni As Integer
            mgx = MainCamX
            mgy = MainCamX * ACamY / ACamX
            If mgx > mgy Then
                nmgx = 65535 : nmgy = nmgx * mgy / mgx
            Else
                nmgy = 65535 : nmgx = nmgy * mgx / mgy
            End If
            For wi = 0 To WindowCount
                CstWnLoc(wi, 1) += (mgy - MainCamY) / 2
                For ni = 0 To 3
                    CstWnLoc(wi, ni) = CstWnLoc(wi, ni) * nmgy / mgy
                Next
            Next
        End If

        MainCamX = CInt(nmgx)
        MainCamY = CInt(nmgy)
        Form9_Resize(sender, e)
    End Sub

    ''' <summary>
    ''' Takes the bounding box of the shown windows, moves every window so the box starts at 0,0,
    ''' and scales so the box's longer side is 65535. Example: box x 100 to 500 and y 50 to 250
    ''' gives 65535 by 32768 (CInt rounds 32767.5 to even) at rate 163.84.
    ''' </summary>
    Public Sub ピッタリサイズToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ピッタリサイズToolStripMenuItem.Click
        Dim ACamX, ACamY As Integer
        Dim rate As Single

        Dim NeWinXMin As Single = 65535
        Dim i As Integer
        For i = 0 To WnCount
            If NeWinXMin > CstWnLoc(i, 0) And HideWin(i) = 1 Then
                NeWinXMin = CstWnLoc(i, 0)
            End If
        Next
        Dim NeWinYMin As Single = 65535
        For i = 0 To WnCount
            If NeWinYMin > CstWnLoc(i, 1) And HideWin(i) = 1 Then
                NeWinYMin = CstWnLoc(i, 1)
            End If
        Next

        Dim NeWinXMax As Single = 0
        For i = 0 To WnCount
            If NeWinXMax < CstWnLoc(i, 0) + CstWnLoc(i, 2) And HideWin(i) = 1 Then
                NeWinXMax = CstWnLoc(i, 0) + CstWnLoc(i, 2)
            End If
        Next
        Dim NeWinYMax As Single = 0
        For i = 0 To WnCount
            If NeWinYMax < CstWnLoc(i, 1) + CstWnLoc(i, 3) And HideWin(i) = 1 Then
                NeWinYMax = CstWnLoc(i, 1) + CstWnLoc(i, 3)
            End If
        Next

        ' Shifts all rows up to WindowCount, hidden ones included, while the box was measured over
        ' shown windows only.
        For i = 0 To WindowCount
            CstWnLoc(i, 0) -= NeWinXMin
            CstWnLoc(i, 1) -= NeWinYMin
        Next

        ACamX = CInt(NeWinXMax - NeWinXMin)
        ACamY = CInt(NeWinYMax - NeWinYMin)

        If NeWinXMax - NeWinXMin > NeWinYMax - NeWinYMin Then
            ACamY = CInt(65535 * (NeWinYMax - NeWinYMin) / (NeWinXMax - NeWinXMin))
            ACamX = 65535
        Else
            ACamX = CInt(65535 * (NeWinXMax - NeWinXMin) / (NeWinYMax - NeWinYMin))
            ACamY = 65535
        End If

        ' The rate is taken from the X side only. ACamY was derived with the same ratio, so Y
        ' scales by the same factor apart from rounding.
        rate = ACamX / (NeWinXMax - NeWinXMin)
        Dim j As Integer
        For i = 0 To WindowCount
            For j = 0 To 3
                CstWnLoc(i, j) *= rate
            Next
        Next

        MainCamX = ACamX
        MainCamY = ACamY
        Form9_Resize(sender, e)

    End Sub

    ''' <summary>
    ''' A second menu entry that forwards to the fit-to-current-view handler.
    ''' </summary>
    Private Sub このウィンドウに合わせるToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles このウィンドウに合わせるToolStripMenuItem.Click
        現在の表示に合わせるToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' A second menu entry that forwards to the fit-to-screen-size handler.
    ''' </summary>
    Private Sub デスクトップサイズに合わせるToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles デスクトップサイズに合わせるToolStripMenuItem.Click
        画面サイズに合わせるToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' A second menu entry that forwards to the Form2 alignment handler.
    ''' </summary>
    Private Sub メインウィンドウに合わせるToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles メインウィンドウに合わせるToolStripMenuItem.Click
        メインウィンドウと揃えるToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' A second menu entry that forwards to the tight-fit handler.
    ''' </summary>
    Private Sub ピッタリサイズToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ピッタリサイズToolStripMenuItem1.Click
        ピッタリサイズToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Moves the right-clicked window to the canvas's top edge and relays out.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        CstWnLoc(CamOldSe, 1) = 0
        Form9_Resize(sender, e)
    End Sub

    ''' <summary>
    ''' Moves the right-clicked window so its bottom touches the canvas's bottom edge.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        CstWnLoc(CamOldSe, 1) = MainCamY - CstWnLoc(CamOldSe, 3)
        Form9_Resize(sender, e)
    End Sub

    ''' <summary>
    ''' Moves the right-clicked window so its right edge touches the canvas's right edge.
    ''' </summary>
    Private Sub 右端へToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 右端へToolStripMenuItem.Click
        CstWnLoc(CamOldSe, 0) = MainCamX - CstWnLoc(CamOldSe, 2)
        Form9_Resize(sender, e)
    End Sub

    ''' <summary>
    ''' Moves the right-clicked window to the canvas's left edge.
    ''' </summary>
    Private Sub 左端へ移動ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 左端へ移動ToolStripMenuItem.Click
        CstWnLoc(CamOldSe, 0) = 0
        Form9_Resize(sender, e)
    End Sub

    ''' <summary>
    ''' Output of FitLine. Callers read these right after the call.
    ''' </summary>
    Public FitX, FitY As Single

    ''' <summary>
    ''' Snaps a candidate top-left point for the panel sel and writes it to FitX and FitY, or passes
    ''' it through when CheckBox1 is off. A snap happens when the distance is strictly under 3
    ''' pixels. During a stretch the pointer is passed as the point, so the same rules apply to it.
    ''' </summary>
    Sub FitLine(ByVal Endx As Single, ByVal Endy As Single, ByVal sel As Integer)
        If CheckBox1.Checked Then
            Dim FitMode As Single = 3

            ' The canvas edge targets are 1 and width - 1 - panel size. Example: Endx 2.5 becomes
            ' 1. With Panel19 711 wide and a panel 200 wide, Endx 509 becomes 510.
            If Endx > 1 - FitMode And Endx < 1 + FitMode Then
                Endx = 1
            End If
            If Endy > 1 - FitMode And Endy < 1 + FitMode Then
                Endy = 1
            End If
            If Endx + CamPanel(sel).Width > Panel19.Width - 1 - FitMode And Endx + CamPanel(sel).Width < Panel19.Width - 1 + FitMode Then
                Endx = Panel19.Width - 1 - CamPanel(sel).Width
            End If
            If Endy + CamPanel(sel).Height > Panel19.Height - 1 - FitMode And Endy + CamPanel(sel).Height < Panel19.Height - 1 + FitMode Then
                Endy = Panel19.Height - 1 - CamPanel(sel).Height
            End If

            Dim si As Integer
            ' Only shown windows of the grid other than sel are snap targets. Later checks and later
            ' windows overwrite earlier matches, so the order of the checks decides ties.
            For si = 0 To WnCount
                If HideWin(si) = 1 And si <> sel Then
                    ' Each shown window gives eight targets: the same left, the same top, the same
                    ' right, the same bottom, butting against its right or bottom edge, and
                    ' butting against its left or top edge. Example: Endx 98 near a left of 100
                    ' becomes 100.
                    If Endx > CamPanel(si).Left - FitMode And Endx < CamPanel(si).Left + FitMode Then
                        Endx = CamPanel(si).Left
                    End If
                    If Endy > CamPanel(si).Top - FitMode And Endy < CamPanel(si).Top + FitMode Then
                        Endy = CamPanel(si).Top
                    End If

                    If Endx + CamPanel(sel).Width > CamPanel(si).Left + CamPanel(si).Width - FitMode And Endx + CamPanel(sel).Width < CamPanel(si).Left + CamPanel(si).Width + FitMode Then
                        Endx = CamPanel(si).Left + CamPanel(si).Width - CamPanel(sel).Width
                    End If
                    If Endy + CamPanel(sel).Height > CamPanel(si).Top + CamPanel(si).Height - FitMode And Endy + CamPanel(sel).Height < CamPanel(si).Top + CamPanel(si).Height + FitMode Then
                        Endy = CamPanel(si).Top + CamPanel(si).Height - CamPanel(sel).Height
                    End If

                    If Endx > CamPanel(si).Left + CamPanel(si).Width - FitMode And Endx < CamPanel(si).Left + CamPanel(si).Width + FitMode Then
                        Endx = CamPanel(si).Left + CamPanel(si).Width
                    End If
                    If Endy > CamPanel(si).Top + CamPanel(si).Height - FitMode And Endy < CamPanel(si).Top + CamPanel(si).Height + FitMode Then
                        Endy = CamPanel(si).Top + CamPanel(si).Height
                    End If
                    If Endx + CamPanel(sel).Width > CamPanel(si).Left - FitMode And Endx + CamPanel(sel).Width < CamPanel(si).Left + FitMode Then
                        Endx = CamPanel(si).Left - CamPanel(sel).Width
                    End If
                    If Endy + CamPanel(sel).Height > CamPanel(si).Top - FitMode And Endy + CamPanel(sel).Height < CamPanel(si).Top + FitMode Then
                        Endy = CamPanel(si).Top - CamPanel(sel).Height
                    End If
                End If
            Next
        End If
        ' Both outputs are always written, snapped or not.
        FitX = Endx : FitY = Endy
    End Sub


    Private Sub Panel19_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel19.Paint
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Stored as -1 or 0 so the next Load can restore the checkbox.
        FitModeSel = CInt(CheckBox1.Checked)
    End Sub

    ''' <summary>
    ''' Uses StrechSel, the panel last pressed with either button, as the window for Form2's trim
    ''' command.
    ''' </summary>
    Private Sub トリミングToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles トリミングToolStripMenuItem.Click
        SelWn = StrechSel
        Form2.Trimun_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Saves SetSizeMode, runs SetSize in mode 1, sets every window's position to -1, then runs
    ''' SetSize in mode 2, so the second call sees the -1 positions. It then restores the saved mode
    ''' and relays out the canvas.
    ''' </summary>
    Private Sub ウィンドウ位置の自動整列ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ウィンドウ位置の自動整列ToolStripMenuItem.Click
        Dim DistSetKeep As Integer = SetSizeMode

        SetSizeMode = 1
        SetSize()

        Dim i As Integer
        For i = 0 To WindowCount
            CstWnLoc(i, 0) = -1
            CstWnLoc(i, 1) = -1
        Next

        SetSizeMode = 2
        SetSize()

        SetSizeMode = DistSetKeep

        Form9_Resize(sender, e)

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
