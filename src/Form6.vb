' Lets the user pick a crop rectangle on a scaled frame for the window chosen by SelWn, and writes
' it into PlayCtl(SelWn, 3) to (SelWn, 7). PictureBox1 shows the whole frame fitted to the form,
' Panel1 marks the crop, and PictureBox2 sits inside Panel1 shifted by the panel's offset so that
' its image lines up with the frame beneath. Dragging on the form draws a new rectangle, dragging
' inside the panel moves it, and dragging within three pixels of a panel edge resizes it. Every
' path converts panel pixels to crop units with PlayCtl(SelWn, 8) or (SelWn, 9) over the
' PictureBox1 size, then passes the result on through SetSize, or through Form9_Resize when
' TrimInTo is nonzero. OK keeps the values, Cancel restores the TrimKeepAA and TrimDef copies, and
' Form4 is opened and closed together with this form through Form4CloseFrag and Form6CloseFrag.
Imports System.ComponentModel

Public Class Form6

    Public CapPositionTime As Single

    ''' <summary>
    ''' Runs on every close, whether from OK, Cancel or the title bar. When TrimInTo is 0, Form1 and
    ''' Form2 are enabled again and raised. Switching TopMost on and then off brings a form to the
    ''' front without leaving it pinned above other windows.
    ''' </summary>
    Public Sub Form6_closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Call ZSort()

        If TrimInTo = 0 Then
            Form2.Enabled = True
            Form1.Enabled = True
            Form1.TopMost = True
            Form1.TopMost = False
            Form2.TopMost = True
            Form2.TopMost = False
        End If

        ' Size and position go into shared fields, so the next Form6_Load reopens the window where
        ' it was left.
        TrimFormX = Me.Width
        TrimFormY = Me.Height

        TrimFormLocX = Me.Left
        TrimFormLocY = Me.Top

        ' Form6CloseFrag is raised before Form4 is handled. Form4.Close is called only while
        ' Form4CloseFrag is 0; otherwise that flag is just cleared.
        Form6CloseFrag = 1

        If Form4CloseFrag = 0 Then
            Form4.Close()
        Else
            Form4CloseFrag = 0
        End If
    End Sub
    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            ' Crop units become pixels as value * PictureBox1 size / full-frame size. For example,
            ' PlayCtl 3 = 960, PlayCtl 8 = 1920 and a PictureBox1 width of 640 give a panel width
            ' of 320.
            .Panel1.Width = PlayCtl(SelWn, 3) * .PictureBox1.Width / PlayCtl(SelWn, 8)
            .Panel1.Height = PlayCtl(SelWn, 4) * .PictureBox1.Height / PlayCtl(SelWn, 9)
            .Panel1.Left = PlayCtl(SelWn, 5) * .PictureBox1.Width / PlayCtl(SelWn, 8)
            .Panel1.Top = PlayCtl(SelWn, 6) * .PictureBox1.Height / PlayCtl(SelWn, 9)
            ' PictureBox2 is shifted by minus the panel position, plus 2 more pixels, so the image
            ' inside the panel matches the PictureBox1 pixels under it.
            .PictureBox2.Left = -.Panel1.Left - 2
            .PictureBox2.Top = -.Panel1.Top - 2
            .PictureBox1.Left = 0
            .PictureBox1.Top = 0
            .PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

            .Panel1.Enabled = True
            .PictureBox1.Visible = True
            .PictureBox2.Visible = True
            .PictureBox2.Enabled = True
        End With

        ' The stored CstWnLoc size at opening time is kept here. Cancel writes it back, and
        ' MouseUp uses it as the base when SetSizeMode is 2.
        TrimDefX = CstWnLoc(SelWn, 2)
        TrimDefY = CstWnLoc(SelWn, 3)

        Dim c As Rectangle = Screen.PrimaryScreen.Bounds

        ' Keeps the restored window on the primary screen. On a 1920-wide screen, an 800-wide form
        ' saved at X 1500 is pulled back to 1120, and negative positions become 0.
        If TrimFormLocX > c.Width - TrimFormX Then TrimFormLocX = c.Width - TrimFormX
        If TrimFormLocX < 0 Then TrimFormLocX = 0
        If TrimFormLocY > c.Height - TrimFormY Then TrimFormLocY = c.Height - TrimFormY
        If TrimFormLocY < 0 Then TrimFormLocY = 0
        With Me
            .Top = TrimFormLocY
            .Left = TrimFormLocX
            .Width = TrimFormX
            .Height = TrimFormY
        End With
        ' Fits PictureBox1 to the restored client size and recomputes the panel, replacing the
        ' provisional layout above.
        Call Form6_Resize(sender, e)


        With Me
            ' A crop equal to the full frame hides the panel; Form6_MouseDown shows it again when
            ' a new rectangle is started.
            If PlayCtl(SelWn, 3) = PlayCtl(SelWn, 8) And PlayCtl(SelWn, 4) = PlayCtl(SelWn, 9) Then
                .Panel1.Visible = False
            Else
                .Panel1.Visible = True
            End If
        End With

        PictureBox2.Cursor = Cursors.Hand

        Form4CloseFrag = 0
        Form6CloseFrag = 0

        Me.TopMost = True
        Me.TopMost = False

        ' Form4 is shown from the modal loop: Mono disables every form that is up when it starts.
        BeginInvoke(New MethodInvoker(AddressOf ShowForm4))

        Me.Focus()

    End Sub

    ''' <summary>
    ''' Reached through BeginInvoke from Form6_Load, so it runs only after loading has finished.
    ''' </summary>
    Private Sub ShowForm4()
        Form4.Show()
        Form4.TopMost = True
        Form4.TopMost = False
    End Sub

    ''' <summary>
    ''' A press on the form itself, outside the panel, starts a new rectangle (TrimFrag 1) anchored
    ''' at the press point.
    ''' </summary>
    Private Sub Form6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then ' 左クリックされたか調べる
            Trim1X = e.X
            Trim1Y = e.Y
            TrimFrag = 1

            Panel1.Visible = True
            Form4.TopMost = True
            Form4.TopMost = False
        End If
    End Sub

    Private Sub Form6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Form4.TopMost = True
        Form4.TopMost = False
    End Sub

    ''' <summary>
    ''' With TrimFrag 1, the panel spans the anchor and the pointer in whichever direction the drag
    ''' goes. It is not clamped here; Form6_MouseUp clamps it to PictureBox1.
    ''' </summary>
    Private Sub Form6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Dim TrimX1 As Integer
        Dim TrimY1 As Integer
        Dim TrimX2 As Integer
        Dim TrimY2 As Integer
        ' TrimDRRFrag is set by PictureBox2_MouseDown. The first form move after a press inside
        ' the panel records the reference point TrimDRRX/TrimDRRY used by edge resizing. It also
        ' copies the hover cursor to the form, so the resize or hand cursor stays while the panel
        ' is disabled.
        If TrimDRRFrag = 1 Then
            TrimDRRFrag = 0
            TrimDRRX = e.X
            TrimDRRY = e.Y
            Me.Cursor = PictureBox2.Cursor
        End If
        Select Case TrimFrag
            Case 0
            Case 1
                Trim2X = e.X
                Trim2Y = e.Y
                With Panel1
                    If Trim1X < Trim2X Then
                        TrimX1 = Trim1X
                        TrimX2 = Trim2X
                    Else
                        TrimX1 = Trim2X
                        TrimX2 = Trim1X
                    End If
                    .Left = TrimX1
                    .Width = TrimX2 - TrimX1

                    If Trim1Y < Trim2Y Then
                        TrimY1 = Trim1Y
                        TrimY2 = Trim2Y
                    Else
                        TrimY1 = Trim2Y
                        TrimY2 = Trim1Y
                    End If
                    .Top = TrimY1
                    .Height = TrimY2 - TrimY1
                End With
                With PictureBox2
                    .Left = -TrimX1 - 2
                    .Top = -TrimY1 - 2
                End With
            ' TrimFrag 2 means the press was inside the panel. SizeDragFrag still holds what
            ' PictureBox2_MouseMove found at that moment, because the disabled PictureBox2 gets no
            ' further moves; both values at 0 mean a plain move.
            Case 2
                If SizeDragFrag(0) = 0 And SizeDragFrag(1) = 0 Then

                    ' Clamping changes the grab offset rather than the position. With an offset of
                    ' 30 and the pointer at X 20, the offset becomes 20 and Left becomes 0, so the
                    ' panel stays at the edge until the pointer comes back.
                    If e.X - TrimDrugX < 0 Then TrimDrugX = e.X
                    If e.Y - TrimDrugY < 0 Then TrimDrugY = e.Y

                    If e.X - TrimDrugX + Panel1.Width > PictureBox1.Width Then
                        TrimDrugX = e.X + Panel1.Width - PictureBox1.Width
                    End If
                    Panel1.Left = e.X - TrimDrugX
                    If e.Y - TrimDrugY + Panel1.Height > PictureBox1.Height Then
                        TrimDrugY = e.Y + Panel1.Height - PictureBox1.Height
                    End If
                    Panel1.Top = e.Y - TrimDrugY
                    PictureBox2.Left = -Panel1.Left - 2
                    PictureBox2.Top = -Panel1.Top - 2

                    ' Only when a media URL is loaded is the crop written and passed on during the
                    ' drag, so the picture follows the pointer.
                    If MediaWn(SelWn).URL <> "" Then
                        PlayCtl(SelWn, 3) = (Panel1.Width * PlayCtl(SelWn, 8)) / PictureBox1.Width
                        PlayCtl(SelWn, 4) = (Panel1.Height * PlayCtl(SelWn, 9)) / PictureBox1.Height
                        PlayCtl(SelWn, 5) = (Panel1.Left * PlayCtl(SelWn, 8)) / PictureBox1.Width
                        PlayCtl(SelWn, 6) = (Panel1.Top * PlayCtl(SelWn, 9)) / PictureBox1.Height
                        PlayCtl(SelWn, 7) = PlayCtl(SelWn, 3)

                        If TrimInTo = 0 Then
                            Call SetSize()
                        Else
                            Form9.Form9_Resize(sender, e)
                        End If

                    End If
                Else
                    ' Edge resizing takes the panel size at the start of the drag from PlayCtl and
                    ' adds how far the pointer has travelled from TrimDRRX/TrimDRRY.
                    Dim TrimX, TrimY As Integer

                    TrimX = e.X
                    TrimY = e.Y

                    If TrimX - TrimDrugX < 0 Then TrimDrugX = TrimX
                    If TrimY - TrimDrugY < 0 Then TrimDrugY = TrimY

                    Me.Text = TrimX - TrimDrugX & "/" & PictureBox1.Width & " , " & TrimX & "/" & TrimDrugX
                    Select Case SizeDragFrag(0)
                        Case 1
                            ' Dragging the left edge keeps at least 10 pixels of width. The right
                            ' edge stays in place because the width grows by exactly as much as
                            ' Left moves back.
                            If TrimX - TrimDrugX >= Panel1.Left + Panel1.Width - 10 Then _
                                TrimX = Panel1.Left + Panel1.Width + TrimDrugX - 10
                            Panel1.Left = TrimX - TrimDrugX
                            Panel1.Width = (PlayCtl(SelWn, 3) * PictureBox1.Width) / PlayCtl(SelWn, 8) + (TrimDRRX - TrimX)
                            PictureBox2.Left = -Panel1.Left - 2

                        Case 2
                            ' Dragging the right edge is limited to 4 pixels inside PictureBox1
                            ' and at least 10 pixels right of Left. For example, a start width of
                            ' 200, TrimDRRX 300 and the pointer at 320 give 220.
                            If TrimX >= PictureBox1.Width - 4 Then TrimX = PictureBox1.Width - 4
                            If TrimX < Panel1.Left + 10 Then TrimX = Panel1.Left + 10
                            Panel1.Width = (PlayCtl(SelWn, 3) * PictureBox1.Width) / PlayCtl(SelWn, 8) - (TrimDRRX - TrimX)
                            PictureBox2.Left = -Panel1.Left - 2
                    End Select
                    Select Case SizeDragFrag(1)
                        Case 1
                            If TrimY - TrimDrugY >= Panel1.Top + Panel1.Height - 10 Then _
                                TrimY = Panel1.Top + Panel1.Height + TrimDrugY - 10
                            Panel1.Top = TrimY - TrimDrugY
                            Panel1.Height = (PlayCtl(SelWn, 4) * PictureBox1.Height) / PlayCtl(SelWn, 9) + (TrimDRRY - TrimY)
                            PictureBox2.Top = -Panel1.Top - 2
                        Case 2
                            If TrimY >= PictureBox1.Height - 4 Then TrimY = PictureBox1.Height - 4
                            If TrimY < Panel1.Top + 10 Then TrimY = Panel1.Top + 10
                            Panel1.Height = (PlayCtl(SelWn, 4) * PictureBox1.Height) / PlayCtl(SelWn, 9) - (TrimDRRY - TrimY)
                            PictureBox2.Top = -Panel1.Top - 2
                    End Select

                    If MediaWn(SelWn).URL <> "" Then
                        ' PlayCtl is copied into CtlK and put back after the change is passed on,
                        ' because the formulas above read the start-of-drag size from
                        ' PlayCtl(SelWn, 3) and (4). Keeping the new values would compound on
                        ' every move. The final values are written by Form6_MouseUp Case 2.
                        Dim CtlK(20) As Integer
                        For i8 As Integer = 0 To 20
                            CtlK(i8) = PlayCtl(SelWn, i8)
                        Next

                        PlayCtl(SelWn, 3) = (Panel1.Width * PlayCtl(SelWn, 8)) / PictureBox1.Width
                        PlayCtl(SelWn, 4) = (Panel1.Height * PlayCtl(SelWn, 9)) / PictureBox1.Height
                        PlayCtl(SelWn, 5) = (Panel1.Left * PlayCtl(SelWn, 8)) / PictureBox1.Width
                        PlayCtl(SelWn, 6) = (Panel1.Top * PlayCtl(SelWn, 9)) / PictureBox1.Height
                        PlayCtl(SelWn, 7) = PlayCtl(SelWn, 3)

                        ' With SetSizeMode 2, the stored size in CstWnLoc is reshaped to the
                        ' temporary crop and SetSize is not called during the drag. CstWnLoc is
                        ' not part of the CtlK restore.
                        If SetSizeMode = 2 Then
                            If CstWnLoc(SelWn, 2) / CstWnLoc(SelWn, 3) < PlayCtl(SelWn, 3) / PlayCtl(SelWn, 4) Then
                                CstWnLoc(SelWn, 3) = CstWnLoc(SelWn, 2) * PlayCtl(SelWn, 3) / PlayCtl(SelWn, 4)
                            Else
                                CstWnLoc(SelWn, 2) = CstWnLoc(SelWn, 3) * PlayCtl(SelWn, 3) / PlayCtl(SelWn, 4)
                            End If
                        End If

                        If TrimInTo = 0 Then
                            If SetSizeMode <> 2 Then Call SetSize()
                        End If

                        For i8 As Integer = 0 To 20
                            PlayCtl(SelWn, i8) = CtlK(i8)
                        Next

                    End If

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Releasing the left button ends either kind of drag, writes the final crop and passes it on.
    ''' </summary>
    Private Sub Form6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Dim TrimX1 As Integer
        Dim TrimY1 As Integer
        Dim TrimX2 As Integer
        Dim TrimY2 As Integer

        If e.Button = System.Windows.Forms.MouseButtons.Left Then ' 左クリックされたか調べる
            Select Case TrimFrag
                Case 1
                    Trim2X = e.X
                    Trim2Y = e.Y
                    With Panel1
                        If Trim1X < Trim2X Then
                            TrimX1 = Trim1X
                            TrimX2 = Trim2X
                        Else
                            TrimX1 = Trim2X
                            TrimX2 = Trim1X
                        End If
                        ' Only the outer bounds are clamped: the left and top to 0, the right and
                        ' bottom to the PictureBox1 size.
                        If TrimX1 < 0 Then TrimX1 = 0
                        If TrimX2 > PictureBox1.Width Then TrimX2 = PictureBox1.Width
                        .Left = TrimX1
                        .Width = TrimX2 - TrimX1
                        If Trim1Y < Trim2Y Then
                            TrimY1 = Trim1Y
                            TrimY2 = Trim2Y
                        Else
                            TrimY1 = Trim2Y
                            TrimY2 = Trim1Y
                        End If
                        If TrimY1 < 0 Then TrimY1 = 0
                        If TrimY2 > PictureBox1.Height Then TrimY2 = PictureBox1.Height
                        .Top = TrimY1
                        .Height = TrimY2 - TrimY1
                    End With
                    ' A rectangle with no width or height, such as a click without a drag, becomes
                    ' the full frame and hides the panel.
                    If TrimX1 = TrimX2 Or TrimY1 = TrimY2 Then
                        TrimX1 = 0
                        TrimX2 = Me.PictureBox1.Width
                        TrimY1 = 0
                        TrimY2 = Me.PictureBox1.Height
                        Panel1.Visible = False
                        Form4.TopMost = True
                        Form4.TopMost = False
                    End If
                    With PictureBox2
                        .Left = -TrimX1 - 2
                        .Top = -TrimY1 - 2
                    End With

                    ' For example, with PictureBox1 640 wide and PlayCtl 8 = 1920, a rectangle
                    ' from X 100 to 420 gives a width of 960 and PlayCtl 5 = 300.
                    PlayCtl(SelWn, 3) = ((TrimX2 - TrimX1) * PlayCtl(SelWn, 8)) / PictureBox1.Width
                    PlayCtl(SelWn, 4) = ((TrimY2 - TrimY1) * PlayCtl(SelWn, 9)) / PictureBox1.Height
                    PlayCtl(SelWn, 5) = (TrimX1 * PlayCtl(SelWn, 8)) / PictureBox1.Width
                    PlayCtl(SelWn, 6) = (TrimY1 * PlayCtl(SelWn, 9)) / PictureBox1.Height
                    PlayCtl(SelWn, 7) = ((TrimX2 - TrimX1) * PlayCtl(SelWn, 8)) / PictureBox1.Width

                Case 2
                    ' Final values come from the panel geometry and replace the start-of-drag
                    ' values that the MouseMove restore left in PlayCtl.
                    PlayCtl(SelWn, 3) = (Panel1.Width * PlayCtl(SelWn, 8)) / PictureBox1.Width
                    PlayCtl(SelWn, 4) = (Panel1.Height * PlayCtl(SelWn, 9)) / PictureBox1.Height
                    PlayCtl(SelWn, 5) = (Panel1.Left * PlayCtl(SelWn, 8)) / PictureBox1.Width
                    PlayCtl(SelWn, 6) = (Panel1.Top * PlayCtl(SelWn, 9)) / PictureBox1.Height
                    PlayCtl(SelWn, 7) = (PlayCtl(SelWn, 3))

            End Select

            If SetSizeMode = 2 Then
                ' The stored size keeps the default width or height and takes the crop's aspect
                ' ratio. For example, a 640x480 default and a 320x120 crop compare 1.33 < 2.67,
                ' giving a height of 640*120/320 = 240 and a width of 640.
                If TrimDefX / TrimDefY < PlayCtl(SelWn, 3) / PlayCtl(SelWn, 4) Then
                    CstWnLoc(SelWn, 3) = TrimDefX * PlayCtl(SelWn, 4) / PlayCtl(SelWn, 3)
                    CstWnLoc(SelWn, 2) = CstWnLoc(SelWn, 3) * PlayCtl(SelWn, 3) / PlayCtl(SelWn, 4)
                Else
                    CstWnLoc(SelWn, 2) = TrimDefY * PlayCtl(SelWn, 3) / PlayCtl(SelWn, 4)
                    CstWnLoc(SelWn, 3) = CstWnLoc(SelWn, 2) * PlayCtl(SelWn, 4) / PlayCtl(SelWn, 3)
                End If
            End If

            ' Enables Panel1 and PictureBox2 again after PictureBox2_MouseDown disabled them.
            TrimFrag = 0
            Panel1.Enabled = True
            PictureBox2.Enabled = True
            If TrimInTo = 0 Then
                Call SetSize()
            Else
                Form9.Form9_Resize(sender, e)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Puts the buttons at the bottom right, then fits PictureBox1 into the client area above them,
    ''' keeping the aspect ratio of PlayCtl(SelWn, 8) to (SelWn, 9).
    ''' </summary>
    Public Sub Form6_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim g As String
        Dim h As Single
        With Button1
            .Top = Me.ClientSize.Height - .Height
        End With
        With Button2
            .Top = Button1.Top
            .Left = Me.ClientSize.Width - .Width - 15
        End With

        Button1.Left = Button2.Left - Button1.Width - 0

        ' For a 1920x1080 frame, g is about 1.78. With an 800-wide client and Button1.Top at 400,
        ' h is 2, so the height is bounded: 400 high and about 711 wide.
        g = PlayCtl(SelWn, 8) / PlayCtl(SelWn, 9)
        h = Me.ClientSize.Width / Button1.Top

        With PictureBox1
            If g > h Then
                .Width = Me.ClientSize.Width
                .Height = Me.ClientSize.Width / g
            Else
                .Height = Button1.Top
                .Width = Button1.Top * g
            End If
        End With

        With Me
            .Panel1.Width = PlayCtl(SelWn, 3) * .PictureBox1.Width / PlayCtl(SelWn, 8)
            .Panel1.Height = PlayCtl(SelWn, 4) * .PictureBox1.Height / PlayCtl(SelWn, 9)
            .Panel1.Left = PlayCtl(SelWn, 5) * .PictureBox1.Width / PlayCtl(SelWn, 8)
            .Panel1.Top = PlayCtl(SelWn, 6) * .PictureBox1.Height / PlayCtl(SelWn, 9)
            .PictureBox2.Left = -.Panel1.Left - 2
            .PictureBox2.Top = -.Panel1.Top - 2
        End With

        ' PictureBox2 matches PictureBox1 in size, so any part of the frame can show through the
        ' panel.
        With PictureBox2
            .Width = PictureBox1.Width
            .Height = PictureBox1.Height
        End With

    End Sub

    ''' <summary>
    ''' A press inside the panel stores the grab offset and disables PictureBox2 and Panel1, so the
    ''' rest of the drag arrives at the form's MouseMove and MouseUp.
    ''' </summary>
    Public Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown

        If e.Button = System.Windows.Forms.MouseButtons.Left Then ' 左クリックされたか調べる
            TrimFrag = 2
            TrimDrugX = e.X - Panel1.Left
            TrimDrugY = e.Y - Panel1.Top
            PictureBox2.Enabled = False
            Panel1.Enabled = False
            TrimDRRFrag = 1
        End If
    End Sub

    Public Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TrimInTo = 0 Then
            Form1.TopMost = True
            Form1.TopMost = False
            Form2.TopMost = True
            Form2.TopMost = False
            Call ChangeFR(0)
        Else
            Form9.Form9_Resize(sender, e)
        End If
        ' The crop values were already written while dragging, so OK only has to apply the change
        ' and close. Closing first runs Form6_closing, which enables Form1 and Form2 again and
        ' closes Form4; disposing gives the next trimming a fresh window.
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Cancel puts back the TrimKeepAA crop values and the size saved at load, and passes that
    ''' state on before closing.
    ''' </summary>
    Public Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PlayCtl(SelWn, 3) = TrimKeepAA3
        PlayCtl(SelWn, 4) = TrimKeepAA4
        PlayCtl(SelWn, 5) = TrimKeepAA5
        PlayCtl(SelWn, 6) = TrimKeepAA6
        PlayCtl(SelWn, 7) = TrimKeepAA7

        CstWnLoc(SelWn, 2) = TrimDefX
        CstWnLoc(SelWn, 3) = TrimDefY
        If TrimInTo = 0 Then
            Call SetSize()
            Form1.TopMost = True
            Form1.TopMost = False
            Form2.TopMost = True
            Form2.TopMost = False
        Else
            Form9.Form9_Resize(sender, e)
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Raises Form4 again after a release inside the panel, keeping it in front of this form.
    ''' </summary>
    Private Sub PictureBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseUp
        Form4.TopMost = True
        Form4.TopMost = False
    End Sub

    ''' <summary>
    ''' Hit-tests the pointer against a 3-pixel band along the panel edges. TrimX and TrimY are in
    ''' panel client coordinates, so with a panel width of 200 the right band starts past 196. The
    ''' result feeds both the cursor and the next press.
    ''' </summary>
    Private Sub PictureBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseMove
        Dim TrimX As Integer = e.X + PictureBox2.Left
        Dim TrimY As Integer = e.Y + PictureBox2.Top
        Dim Trimhi As Integer = 3
        SizeDragFrag(0) = 0
        SizeDragFrag(1) = 0

        If TrimX < Trimhi Then SizeDragFrag(0) = 1
        If TrimX > Panel1.ClientSize.Width - Trimhi - 1 Then SizeDragFrag(0) = 2
        If TrimY < Trimhi Then SizeDragFrag(1) = 1
        If TrimY > Panel1.ClientSize.Height - Trimhi - 1 Then SizeDragFrag(1) = 2


        ' A top or bottom edge alone shows SizeNS, a side alone shows SizeWE, and corners get the
        ' matching diagonal cursor.
        Select Case SizeDragFrag(0)
            Case 0
                Select Case SizeDragFrag(1)
                    Case 0
                        PictureBox2.Cursor = Cursors.Hand
                    Case 1
                        PictureBox2.Cursor = Cursors.SizeNS
                    Case 2
                        PictureBox2.Cursor = Cursors.SizeNS
                End Select
            Case 1
                Select Case SizeDragFrag(1)
                    Case 0
                        PictureBox2.Cursor = Cursors.SizeWE
                    Case 1
                        PictureBox2.Cursor = Cursors.SizeNWSE
                    Case 2
                        PictureBox2.Cursor = Cursors.SizeNESW
                End Select
            Case 2
                Select Case SizeDragFrag(1)
                    Case 0
                        PictureBox2.Cursor = Cursors.SizeWE
                    Case 1
                        PictureBox2.Cursor = Cursors.SizeNESW
                    Case 2
                        PictureBox2.Cursor = Cursors.SizeNWSE
                End Select
        End Select

    End Sub

End Class
