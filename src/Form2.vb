' Gives a second window onto the eighteen panes (players with picture boxes over them) that Form1
' also drives, and most of its menu items and buttons just call the Form1 handler that does the
' same job. Both forms work on the same per-pane tables, such as MediaWn, PictureBoxPic, PlayCtl
' and ZipPath, through the selected index SelWn, so the handlers here keep almost no state of
' their own. Key presses on the panes go to KeyCtl, and pane focus sets TopForm, so the shared
' code knows which form is in front. Its own work is hiding the pop-up bars, starting a trim
' through Timer3, copying window setups to the clipboard, showing a pane's file details and
' centring the progress bar.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 動画を登録ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 動画を削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 非表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 登録済みのみ表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Second menu carrying its own show-all and registered-only items; their Click events are
    ''' wired to the same handlers as the first menu's items, so both menus act alike.
    ''' </summary>
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 全表示ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 登録済みのみ表示ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PMPファイルを開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PMPファイルを保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再生ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 停止ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 最初から再生ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents この動画を他のアプリケーションで再生ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents プロジェクトを上書き保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents セット位置にシフトToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 全画面モード切換えToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Second full-screen item; it shares one handler with the first item and with Button3.
    ''' </summary>
    Friend WithEvents 全画面モード切換えToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Hides the bars again once the mouse has left them; moving onto the strips at the top and
    ''' bottom edges shows them.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' A tick with Panel1 unset does nothing, so the lines below never touch a missing panel.
        If Panel1 Is Nothing Then Exit Sub
        ' Cursor.Position is in screen coordinates and Bounds is in the coordinates of the panel's
        ' parent, so the cursor is first converted to this form's client coordinates.
        Dim p As Point = PointToClient(Cursor.Position)
        If Panel1.Bounds.Contains(p) = False Then Panel1.Visible = False
        If Panel2.Bounds.Contains(p) = False Then Panel2.Visible = False
        ' The timer stops itself once both bars are hidden, so whatever shows a bar must enable it
        ' again.
        If Panel1.Visible = False And Panel2.Visible = False Then Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Starts the trimming of the selected pane: Timer3 enlarges and captures it, then opens
    ''' Form6. Form6's Cancel puts back the values kept here.
    ''' </summary>
    Public Sub Trimun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trimun.Click
        ' A pane with neither a video nor a picture has nothing to trim; ZipPath is not checked
        ' here.
        If MediaWn(SelWn).URL = "" And PictureBoxPic(SelWn).ImageLocation = "" Then Exit Sub
        ' PlayCtl slots 3 to 7 of the selected pane are kept before Timer3 starts changing the
        ' pane.
        TrimKeepAA3 = PlayCtl(SelWn, 3)
        TrimKeepAA4 = PlayCtl(SelWn, 4)
        TrimKeepAA5 = PlayCtl(SelWn, 5)
        TrimKeepAA6 = PlayCtl(SelWn, 6)
        TrimKeepAA7 = PlayCtl(SelWn, 7)
        ' Form6's closing enables both forms again.
        If TrimInTo = 0 Then
            ' The forms are disabled only when TrimInTo is 0.
            Form1.Enabled = False
            Me.Enabled = False
        End If
        ' MovOpenProc is set to 0 before Timer3 is enabled, so the timer begins its run with it at
        ' 0.
        MovOpenProc = 0
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies window setups to the clipboard in the form ToolStripMenuItem6_Click pastes: each
    ''' window's fields bracketed by CopySpace, then "-add@add-". With CopyCountAdd = 1 every
    ''' marked window is copied (the selected one when none is), otherwise the selected one.
    ''' </summary>
    Public Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Dim CopyText As New System.Text.StringBuilder
        ' Marked stays 0 unless CopyCountAdd is 1, and then only SelWn is copied. For example,
        ' with CopyCountAdd 1 and windows 3 and 5 marked, Marked is 2 and only windows 3 and 5 are
        ' copied, even if the selected window is another one.
        Dim Marked As Integer = 0
        For i As Integer = 0 To 17
            If CopyCountAdd = 1 And CopyIndex(i) = 1 Then Marked += 1
        Next
        For w As Integer = 0 To 17
            ' A window with nothing in it has nothing to paste.
            Dim Filled As Boolean = MediaWn(w).URL <> "" Or PictureBoxPic(w).ImageLocation <> "" Or ZipPath(w, 0) <> ""
            If Filled And ((Marked = 0 And w = SelWn) Or (Marked > 0 And CopyIndex(w) = 1)) Then
                ' Position is all the paste side has to go by, so the order of these fields must
                ' not change. Each record has 80 fields: 7 here, 4 start and end values,
                ' SetSubShit, 21 PlayCtl, 42 PlayE and 5 archive and location values.
                Dim Fields As New List(Of String) From {
                    MediaWn(w).URL, CStr(MuteSw(w) = 1), PictureBoxPic(w).ImageLocation, CStr(ShiftPoint(w)),
                    CStr(MediaWn(w).Width), CStr(MediaWn(w).Height), CStr(MediaWn(w).settings.volume)}
                For j As Integer = 0 To 3
                    Fields.Add(CStr(MediaStEn(w, j)))
                Next
                ' SetSubShit is not indexed by window, so every record in one copy carries the
                ' same value.
                Fields.Add(CStr(SetSubShit))
                For j As Integer = 0 To 20
                    Fields.Add(CStr(PlayCtl(w, j)))
                Next
                For j As Integer = 0 To 20
                    ' Each of the 21 PlayE rows adds its two columns side by side, column 0 first.
                    Fields.Add(CStr(PlayE(w, j, 0)))
                    Fields.Add(CStr(PlayE(w, j, 1)))
                Next
                Fields.Add(ZipPath(w, 0))
                Fields.Add(ZipPath(w, 1))
                Fields.Add(CStr(ZipPoint(w)))
                Fields.Add(CStr(CstWnLoc(w, 2)))
                Fields.Add(CStr(CstWnLoc(w, 3)))
                ' Each record opens and closes with CopySpace, and CopySpace also separates its
                ' fields, so an empty field still keeps its place.
                CopyText.Append(CopySpace & String.Join(CopySpace, Fields) & CopySpace & "-add@add-")
            End If
        Next
        ' The multi-window mode lasts for one copy only, and the next copy takes just the selected
        ' window unless CopyCountAdd is set again.
        CopyCountAdd = 0
        ' If no window qualified, the clipboard is left as it was, since Clipboard.SetText throws
        ' on an empty string.
        If CopyText.Length > 0 Then Clipboard.SetText(CopyText.ToString())
    End Sub

    ''' <summary>
    ''' Opens the selected pane's media file with the program the system gives for it.
    ''' </summary>
    Public Sub この動画を他のアプリケーションで再生ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles この動画を他のアプリケーションで再生ToolStripMenuItem.Click
        ' Only a video file can be handed on; a picture-only pane does nothing here.
        If MediaWn(SelWn).URL = "" Then Exit Sub
        OpenWithShell(MediaWn(SelWn).URL)
    End Sub

    ' The menus and bars do what Form1's items and buttons of the same job do.
    Private Sub 動画を登録ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 動画を登録ToolStripMenuItem.Click
        Form1.動画を登録ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub 動画を削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 動画を削除ToolStripMenuItem.Click
        Form1.動画を削除ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub 動画を変更ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 動画を変更ToolStripMenuItem.Click
        Form1.動画を変更ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Form1.ToolStripMenuItem1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Form1.Button12_Click(sender, e)
    End Sub

    Private Sub セット位置にシフトToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles セット位置にシフトToolStripMenuItem.Click
        Form1.Button2_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Form1.Button13_Click_1(sender, e)
    End Sub

    Private Sub 非表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 非表示ToolStripMenuItem.Click
        Form1.選択ウィンドウを表示非表示ToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The items of both context menus share this handler, as does the show-all pair below.
    ''' </summary>
    Private Sub 登録済みのみ表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 登録済みのみ表示ToolStripMenuItem.Click, 登録済みのみ表示ToolStripMenuItem1.Click
        Form1.未登録ウィンドウを非表示ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub 全表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全表示ToolStripMenuItem.Click, 全表示ToolStripMenuItem1.Click
        Form1.全ウィンドウを表示ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub PMPファイルを開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PMPファイルを開くToolStripMenuItem.Click
        Form1.開くToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub プロジェクトを上書き保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プロジェクトを上書き保存ToolStripMenuItem.Click
        Form1.上書き保存ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub PMPファイルを保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PMPファイルを保存ToolStripMenuItem.Click
        Form1.保存ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub 再生ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生ToolStripMenuItem.Click, Button1.Click
        Form1.Button1_Click(sender, e)
    End Sub

    Private Sub 停止ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 停止ToolStripMenuItem.Click, Button2.Click
        Form1.Button4_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Plays all panes from the start again; the KeyReroad key does the same.
    ''' </summary>
    Public Sub 最初から再生ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最初から再生ToolStripMenuItem.Click
        ' The slide flags and SlideValue are set after StStart and before SlideAllowOn, so
        ' SlideAllowOn runs with the position already at 0.
        StStart()
        GotSlide = 1
        GotSlideNow = 1
        SlideValue = 0
        SlideAllowOn()
    End Sub

    Private Sub 全画面モード切換えToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全画面モード切換えToolStripMenuItem.Click, 全画面モード切換えToolStripMenuItem1.Click, Button3.Click
        SwitchWindow()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Form1.Button11_Click(sender, e)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Form1.Button10_Click_1(sender, e)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Form1.Button7_Click(sender, e)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Form1.Button8_Click_1(sender, e)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Form1.Button9_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Seeks the shared timeline as Form1's HScrollBar2 does.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        ' Stopping and restarting Form1.Timer3 restarts its interval, so its next tick comes a
        ' full interval after the seek.
        Form1.Timer3.Enabled = False
        ' The highest value a user can scroll to is Maximum - LargeChange + 1, so the fraction
        ' runs from 0 to 1 and AllNowPoint from 0 to AllEn - AllSt. With Maximum 1009, LargeChange
        ' 10, Value 500, AllSt 0 and AllEn 120, that gives 120 * 500 / 1000 = 60.
        AllNowPoint = (AllEn - AllSt) * HScrollBar1.Value / (HScrollBar1.Maximum - HScrollBar1.LargeChange + 1)
        GotSlide = 1
        Form1.Timer3.Enabled = True
        SlideAllowOn()
    End Sub

    ''' <summary>
    ''' Opens the folder that holds the selected pane's file.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim FilePath As String = MediaWn(SelWn).URL
        ' The video comes first, then the archive, then the picture location, so a picture taken
        ' from an archive opens the archive's folder rather than the folder in ImageLocation.
        If FilePath = "" Then FilePath = ZipPath(SelWn, 0)
        If FilePath = "" Then FilePath = PictureBoxPic(SelWn).ImageLocation
        If FilePath = "" Then Exit Sub
        OpenWithShell(IO.Path.GetDirectoryName(FilePath))
    End Sub

    ''' <summary>
    ''' Shows what the player reports of the selected pane's media: its file, length and picture
    ''' size.
    ''' </summary>
    Private Sub プロパティToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プロパティToolStripMenuItem.Click
        Dim Info As String
        ' A video takes precedence over a picture in the same pane.
        If MediaWn(SelWn).URL <> "" Then
            With MediaWn(SelWn).currentMedia
                ' Length and size are read from the player's current media, and the length is
                ' rounded to two decimals.
                Info = "ファイル：" & MediaWn(SelWn).URL & vbCrLf & "長さ：" & Math.Round(.duration, 2) & "秒" & vbCrLf & "サイズ：" & .imageSourceWidth & "×" & .imageSourceHeight
            End With
        ElseIf PictureBoxPic(SelWn).ImageLocation <> "" Then
            ' For a picture taken from an archive, the archive path and the entry name are shown
            ' joined by " : ". The size comes from PlayCtl slots 8 and 9 as stored for the pane.
            Info = "ファイル：" & If(ZipPath(SelWn, 0) <> "", ZipPath(SelWn, 0) & " : " & ZipPath(SelWn, 1), PictureBoxPic(SelWn).ImageLocation) & vbCrLf & "サイズ：" & PlayCtl(SelWn, 8) & "×" & PlayCtl(SelWn, 9)
        Else
            ' An empty pane shows no box.
            Exit Sub
        End If
        MessageBox.Show(Info, "プロパティ")
    End Sub

    ' Keys pressed on the panes go to the same control as on Form1, and a pane that takes the
    ' focus makes this the front form.
    Private Sub AxWindowsMediaPlayer01_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles AxWindowsMediaPlayer01.PreviewKeyDown, AxWindowsMediaPlayer02.PreviewKeyDown, AxWindowsMediaPlayer03.PreviewKeyDown, AxWindowsMediaPlayer04.PreviewKeyDown, AxWindowsMediaPlayer05.PreviewKeyDown, AxWindowsMediaPlayer06.PreviewKeyDown, AxWindowsMediaPlayer07.PreviewKeyDown, AxWindowsMediaPlayer08.PreviewKeyDown, AxWindowsMediaPlayer09.PreviewKeyDown, AxWindowsMediaPlayer10.PreviewKeyDown, AxWindowsMediaPlayer11.PreviewKeyDown, AxWindowsMediaPlayer12.PreviewKeyDown, AxWindowsMediaPlayer13.PreviewKeyDown, AxWindowsMediaPlayer14.PreviewKeyDown, AxWindowsMediaPlayer15.PreviewKeyDown, AxWindowsMediaPlayer16.PreviewKeyDown, AxWindowsMediaPlayer17.PreviewKeyDown, AxWindowsMediaPlayer18.PreviewKeyDown, PictureBox1.PreviewKeyDown
        KeyCtl(e.KeyCode, sender, e)
    End Sub

    Private Sub AxWindowsMediaPlayer01_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWindowsMediaPlayer01.GotFocus, AxWindowsMediaPlayer02.GotFocus, AxWindowsMediaPlayer03.GotFocus, AxWindowsMediaPlayer04.GotFocus, AxWindowsMediaPlayer05.GotFocus, AxWindowsMediaPlayer06.GotFocus, AxWindowsMediaPlayer07.GotFocus, AxWindowsMediaPlayer08.GotFocus, AxWindowsMediaPlayer09.GotFocus, AxWindowsMediaPlayer10.GotFocus, AxWindowsMediaPlayer11.GotFocus, AxWindowsMediaPlayer12.GotFocus, AxWindowsMediaPlayer13.GotFocus, AxWindowsMediaPlayer14.GotFocus, AxWindowsMediaPlayer15.GotFocus, AxWindowsMediaPlayer16.GotFocus, AxWindowsMediaPlayer17.GotFocus, AxWindowsMediaPlayer18.GotFocus, AxWindowsMediaPlayer01.Enter
        ' Of the Enter events, only the first player's is wired here besides the GotFocus events.
        TopForm = 2
    End Sub

    ''' <summary>
    ''' A picture covers its pane's player, so a press on it selects the pane as a press on the
    ''' player does.
    ''' </summary>
    Private Sub PictureBoxPic_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBoxPic0.MouseDown, PictureBoxPic1.MouseDown, PictureBoxPic2.MouseDown, PictureBoxPic3.MouseDown, PictureBoxPic4.MouseDown, PictureBoxPic5.MouseDown, PictureBoxPic6.MouseDown, PictureBoxPic7.MouseDown, PictureBoxPic8.MouseDown, PictureBoxPic9.MouseDown, PictureBoxPic10.MouseDown, PictureBoxPic11.MouseDown, PictureBoxPic12.MouseDown, PictureBoxPic13.MouseDown, PictureBoxPic14.MouseDown, PictureBoxPic15.MouseDown, PictureBoxPic16.MouseDown, PictureBoxPic17.MouseDown
        Dim Button As Short = 1
        ' Right is passed to the player handler as 2; left, middle and any other button all become
        ' 1. The shift state is always passed as 0.
        If e.Button = MouseButtons.Right Then Button = 2
        ' Each picture box's Tag must hold its pane number, 0 to 17, which picks the player passed
        ' to the shared handler. The coordinates are passed on relative to the picture box.
        AxWindowsMediaPlayer1_MouseDownEvent(MediaWn(CInt(sender.Tag)), New AxWMPLib._WMPOCXEvents_MouseDownEvent(Button, 0, e.X, e.Y))
    End Sub

    ''' <summary>
    ''' A click on the selection frame gives the keys to the selected pane.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        MediaWn(SelWn).Focus()
    End Sub

    ''' <summary>
    ''' Shows ProgressBar1 empty in the middle of the client area. The bar is 46 high, or the
    ''' client height if that is smaller. It is half the client width and centred, or full width
    ''' below 300. For an 800x600 client that gives width 400, left 200 and top 277.
    ''' </summary>
    Public Sub CentreProgressBar()
        With ProgressBar1
            .Height = 46
            If ClientSize.Height < 46 Then
                .Height = ClientSize.Height
            End If
            ' CInt rounds halves to even, so an 801 wide client gives a width of 400.
            .Width = CInt(ClientSize.Width / 2)
            .Left = CInt(ClientSize.Width / 2 - .Width / 2)
            ' The narrow-client case overwrites the centred values. At width 250 the bar would
            ' first get width 125 and left 62, then it is set to width 250 and left 0.
            If ClientSize.Width < 300 Then
                .Width = ClientSize.Width
                .Left = 0
            End If
            ' The bar is emptied each time it is shown.
            .Value = 0
            .Visible = True
            ' The top is set last so it uses the clamped height. A 30 high client gives height 30
            ' and top 0.
            .Top = CInt(ClientSize.Height / 2 - .Height / 2)
        End With
    End Sub
End Class
