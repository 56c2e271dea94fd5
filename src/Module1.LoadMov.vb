' Loads a file into the window slot Sel, either as media in a Windows Media Player control or as a
' still image, and prepares for a batch load. An image can be a plain file or an entry extracted
' from an archive into AppFolder\exttemp\Sel. chkPic and chkZip must run first because their flags
' choose the branch. TempPathStr is built from ZipPath(Sel, 1) before that entry is replaced, so
' the cleanup near the end removes the previously extracted file. LoadMovSum resets the shared
' counters and logs, then blocks on FormMsg while Timer15 runs.
Option Strict Off
Option Explicit On
Imports System.IO
Partial Module Module1

    '動的コントロール
    Public AddCopyPic() As PictureBox
    ''' <summary>
    ''' Both methods zero entries 0 to 17 and hide the matching AddCopyPic boxes.
    ''' </summary>
    Public CopyIndex() As Integer
    ''' <summary>
    ''' LoadMovSum zeroes entries 0 to 17 before a batch load.
    ''' </summary>
    Public TimerCount() As Integer
    Public MediaWn() As AxWMPLib.AxWindowsMediaPlayer '音源・動画再生ウインドウ
    Public PictureBoxPic() As PictureBox '画像表示ウインドウ
    Public PanelPic() As Panel  'ペイントウインドウ
    Public PicList() As ListBox  'リストウインドウ
    Public CamPanel() As Panel
    Public CamPic() As PictureBox
    Public CamHide() As Integer
    Public DrPic() As PictureBox
    Public MoniWin() As Label
    Public MoniWin2() As Label
    Public ListUpText() As Label
    Public ListUpPmp() As String
    Public DragMov() As String
    Public CompMovOpen() As Integer

    '制御確認配列
    Public MediaStEn(,) As Integer  '音源・動画の開始位置・終了位置・繰返し・残量表示確認フラグ
    Public ShiftPoint() As Single  '移動時間
    ''' <summary>
    ''' Holds 21 integers (0 to 20) per window; for images, entries 3 and 4 get the pixel width and
    ''' height, and 7 to 9 are seeded from them.
    ''' </summary>
    Public PlayCtl(,) As Integer  '各ウインドウの制御状況記録
    Public HideWin() As Integer '最小化ウインドウ記録用配列
    Public HideChk() As Integer
    Public SetPosition() As Single
    Public ChangeMovFrag As Integer

    ''' <summary>
    ''' LoadMov clears history slots 1 to 40 of the first index, 0 to 18 by 0 to 29 within each;
    ''' slot 0 is left as is.
    ''' </summary>
    Public RollBack(,,) As Single
    Public RollBack2(,) As Single
    Public RollBack3(,) As String
    Public RollBack4(,) As String
    Public RollBack5(,,) As String
    ''' <summary>
    ''' Serialized window state read in copy mode: 1 mute, 2 image path, 3 shift, 4 to 5 size, 6
    ''' volume, 7 to 10 MediaStEn, 11 SetSubShit, 12 to 32 PlayCtl, 75 to 77 archive fields, 78 to
    ''' 79 CstWnLoc.
    ''' </summary>
    Public CopyLoadStr() As String

    ''' <summary>
    ''' Column 0 is the archive path and column 1 the selected entry name; both are empty for a
    ''' plain file.
    ''' </summary>
    Public ZipPath(,) As String
    Public ZipPoint() As Integer
    Public CstWnLoc(,) As Single
    Public LostTryFrag(,) As Integer
    Public NoInactiveFrag() As Integer
    ''' <summary>
    ''' Rows 0 to 36 with two text columns, cleared together with ErrMsgLogCount.
    ''' </summary>
    Public ErrMsgLog(,) As String
    Public ErrCloseSel() As Integer

    Public Sub LoadMov(ByVal Sel As Integer, ByVal URL As String, ByVal Mode As Integer, ByVal ZipFilePoint As Integer)

        Dim b, c, d As Integer
        Dim TempPathStr As String
        Dim PlayCount As Integer = 0

        ' These calls set ChkPicFlag and ChkZipFlag, which are read below; if both stay 0 the file
        ' is treated as media.
        chkPic(URL)
        chkZip(URL)
        ' If ZipPath(Sel, 1) is empty this is the folder itself, and File.Exists returns False for
        ' a folder, so nothing is deleted later.
        TempPathStr = IO.Path.Combine(AppFolder, "exttemp", CStr(Sel), ZipPath(Sel, 1))
        For b = 0 To 17
            CopyIndex(b) = 0
            If AddCopyPic(b).Visible = True Then AddCopyPic(b).Visible = False
        Next
        ' PlayCount counts loaded windows before Sel gets its new URL, so it decides StEnPointMax
        ' from the earlier state.
        For b = 0 To WnCount
            If MediaWn(b).URL <> "" Then
                PlayCount += 1
            End If
            ' Other players are paused only when BFFrag is 0.
            If MediaWn(b).playState = WMPLib.WMPPlayState.wmppsPlaying And BFFrag = 0 Then MediaWn(b).Ctlcontrols.pause()
        Next

        Form1.Timer3.Enabled = False
        Form2.AllowDrop = False

        If ChkPicFlag = 0 And ChkZipFlag = 0 Then
            PictureBoxPic(Sel).ImageLocation = ""
            ZipPath(Sel, 0) = ""
            ZipPath(Sel, 1) = ""
            ' A failing URL assignment or play resets the slot and leaves the drop target
            ' re-enabled before returning.
            Try
                MediaWn(Sel).URL = URL
                MediaWn(Sel).settings.mute = True
                MediaWn(Sel).Ctlcontrols.play()
            Catch ex As Exception
                ' Setting TopMost on and then off brings Form2 to the front without keeping it on
                ' top.
                Form2.TopMost = True
                Form2.TopMost = False
                TopForm = 2
                MsgBox("ファイルを開くことができませんでした")
                MediaWn(Sel).URL = ""
                Form2.AllowDrop = True
                DontClick = 0
                Exit Sub
            End Try

            ' A fresh, non-copy load starts at the global StPoint; otherwise the stored ShiftPoint
            ' is kept.
            If Mode = 0 And CopyMode = 0 Then ShiftPoint(Sel) = StPoint
            Form1.NumericUpDown1.Value = ShiftPoint(Sel)

            ' The media branch leaves both group boxes disabled and hands off to Timer1; only the
            ' image branch re-enables them.
            Form1.GroupBox1.Enabled = False
            Form1.GroupBox2.Enabled = False

            For b = 0 To 20
                PlayCtl(Sel, b) = 0
            Next
            LoadSel = Sel
            Form1.Timer3.Enabled = False
            Form1.Timer1.Enabled = True
        Else
            If ChkZipFlag > 0 Then
                ZipPoint(Sel) = 0
                PicList(Sel).Items.Clear()
                ZipPath(Sel, 0) = URL
                ZipPath(Sel, 1) = ""
                ZipListUp(ZipPath(Sel, 0), Sel)
                ' ZipFilePoint indexes the listed entries and must be below Items.Count; a
                ' non-empty ZipZrrMsg aborts even when entries were found.
                If PicList(Sel).Items.Count > 0 And ZipZrrMsg = "" Then
                    ZipPath(Sel, 1) = PicList(Sel).Items.Item(ZipFilePoint)
                    ZipOpen(ZipPath(Sel, 0), ZipPath(Sel, 1), Sel)
                Else
                    If ZipZrrMsg <> "" Then
                        MsgBox(ZipZrrMsg)
                    Else
                        MsgBox("書庫ファイル内に画像ファイルが検出されませんでした。")
                    End If
                    Form1.Cursor = Cursors.Default
                    Form2.Cursor = Cursors.Default
                    Form2.AllowDrop = True
                    DontClick = 0
                    WnChange()
                    With Form2.PictureBox1
                        .Left = PanelPic(SelWn).Left - 1
                        .Width = PanelPic(SelWn).Width + 2
                        .Top = PanelPic(SelWn).Top - 1
                        .Height = PanelPic(SelWn).Height + 2
                    End With
                    CopyMode = 0
                    Exit Sub
                End If
            Else
                ZipPath(Sel, 0) = ""
                ZipPath(Sel, 1) = ""
                ZipPoint(Sel) = 0
            End If

            MediaWn(Sel).URL = ""
            With PictureBoxPic(Sel)
                If ZipPath(Sel, 0) <> "" Then
                    ' For archives the image is the extracted copy under exttemp\Sel, not the
                    ' archive itself.
                    If PicList(Sel).Items.Count > 0 Then .ImageLocation = IO.Path.Combine(AppFolder, "exttemp", CStr(Sel), ZipPath(Sel, 1))
                Else
                    .ImageLocation = URL
                End If
            End With
            PanelPic(Sel).Visible = True
            PanelPic(Sel).Top = MediaWn(Sel).Top
            PanelPic(Sel).Left = MediaWn(Sel).Left
            Dim pic As System.Drawing.Image
            ' Image.FromFile keeps the file open until the Dispose below, and it throws if the
            ' location is empty or not an image.
            pic = System.Drawing.Image.FromFile(PictureBoxPic(Sel).ImageLocation)
            If CopyMode = 0 Then
                PlayCtl(Sel, 2) = 0
                PlayCtl(Sel, 3) = pic.Width
                PlayCtl(Sel, 4) = pic.Height
                PlayCtl(Sel, 5) = 0
                PlayCtl(Sel, 6) = 0

                PlayCtl(Sel, 7) = PlayCtl(Sel, 3)
                PlayCtl(Sel, 8) = PlayCtl(Sel, 3)
                PlayCtl(Sel, 9) = PlayCtl(Sel, 4)
                PlayCtl(Sel, 10) = 0
                PlayCtl(Sel, 11) = 0
                PlayCtl(Sel, 12) = 0
                PlayCtl(Sel, 13) = 1
            Else
                ' Copy mode restores state from CopyLoadStr instead of the fresh image size; the
                ' archive fields are taken from it only when this load did not come from an
                ' archive.
                MediaWn(Sel).settings.mute = CBool(CopyLoadStr(1))
                If ZipPath(Sel, 0) = "" Then
                    PictureBoxPic(Sel).ImageLocation = CopyLoadStr(2)
                    ZipPath(Sel, 0) = CopyLoadStr(75)
                    ZipPath(Sel, 1) = CopyLoadStr(76)
                    ZipPoint(Sel) = CInt(CopyLoadStr(77))
                End If
                ShiftPoint(Sel) = CSng(CopyLoadStr(3))
                MediaWn(Sel).Width = CInt(CopyLoadStr(4))
                MediaWn(Sel).Height = CInt(CopyLoadStr(5))
                MediaWn(Sel).settings.volume = CInt(CopyLoadStr(6))
                MediaStEn(Sel, 0) = CInt(CopyLoadStr(7))
                MediaStEn(Sel, 1) = CInt(CopyLoadStr(8))
                MediaStEn(Sel, 2) = CInt(CopyLoadStr(9))
                MediaStEn(Sel, 3) = CInt(CopyLoadStr(10))
                SetSubShit = CSng(CopyLoadStr(11))
                CstWnLoc(Sel, 2) = CSng(CopyLoadStr(78))
                CstWnLoc(Sel, 3) = CSng(CopyLoadStr(79))
                For b = 0 To 20
                    PlayCtl(Sel, b) = CInt(CopyLoadStr(12 + b))
                Next
            End If
            pic.Dispose()

            ' This shrinks one side of CstWnLoc (2, 3) to match the image aspect in PlayCtl (8,
            ' 9). For example, a 800x800 box with a 1920x1080 image gives 1 < 1.78, so side 3
            ' becomes 800*1080/1920 = 450.
            If CstWnLoc(Sel, 2) / CstWnLoc(Sel, 3) < PlayCtl(Sel, 8) / PlayCtl(Sel, 9) Then
                CstWnLoc(Sel, 3) = CstWnLoc(Sel, 2) * PlayCtl(Sel, 9) / PlayCtl(Sel, 8)
            Else
                CstWnLoc(Sel, 2) = CstWnLoc(Sel, 3) * PlayCtl(Sel, 8) / PlayCtl(Sel, 9)
            End If

            ' The text box shows the archive path for archive loads and the image path otherwise.
            If ChkZipFlag = 0 Then
                Form1.TextBox1.Text = PictureBoxPic(Sel).ImageLocation
            Else
                Form1.TextBox1.Text = ZipPath(Sel, 0)
            End If
            Form1.GroupBox2.Focus()

            TopForm = 1
            If ChangeMovFrag = 0 Then
                Form1.NumericUpDown1.Value = StPoint
            Else
                ChangeMovFrag = 0
            End If
            Form1.GroupBox1.Enabled = True
            Form1.GroupBox2.Enabled = True
            SetSize()
            Form1.保存ToolStripMenuItem.Enabled = True
            Form2.PMPファイルを保存ToolStripMenuItem.Enabled = True
            Form1.Timer1.Enabled = False
            ' Slot 40 - d runs from 40 down to 1, so the undo history is emptied except slot 0.
            For d = 0 To 39
                For b = 0 To 18
                    For c = 0 To 29
                        RollBack(40 - d, b, c) = 0
                    Next
                    RollBack3(40 - d, b) = ""
                    RollBack4(40 - d, b) = ""
                    RollBack5(40 - d, b, 0) = ""
                    RollBack5(40 - d, b, 1) = ""
                Next
                For b = 0 To 29
                    RollBack2(40 - d, b) = 0
                Next
            Next
            MovOnFrag = 1
            ChangeFR(0)
            Form1.Cursor = Cursors.Default
            Form2.Cursor = Cursors.Default
            Form2.AllowDrop = True
            DontClick = 0

            WnChange()
            With Form2.PictureBox1
                .Left = PanelPic(SelWn).Left - 1
                .Width = PanelPic(SelWn).Width + 2
                .Top = PanelPic(SelWn).Top - 1
                .Height = PanelPic(SelWn).Height + 2
            End With
            CopyMode = 0
        End If

        ' StEnPointMax is 1 when no window was loaded beforehand or when the range spans the whole
        ' timeline (StPoint 0 to AllEn).
        StEnPointMax = 0
        If PlayCount = 0 Then
            StEnPointMax = 1
        Else
            If StPoint = 0 And EnPoint = AllEn Then StEnPointMax = 1
        End If

        ' This is an exact equality test against the midpoint of AllSt to AllEn.
        If SetPoint = (AllEn - AllSt) / 2 Then
            SetPointCenter = 1
        Else
            SetPointCenter = 0
        End If

        EnableStop()
        Dim c2, c3, d2 As Integer
        Dim HideSel As Integer
        c2 = 0
        d2 = -1

        ' Counts hidden windows that hold media; when exactly one exists it becomes the selected
        ' window.
        For c3 = 0 To WindowCount
            If HideWin(c3) = 1 And MediaWn(c3).URL <> "" Then
                d2 = c3
                c2 += 1
            End If
        Next

        If c2 = 1 Then
            SelWn = d2
            WnChange()
        End If
        If c2 > 0 Then MovOnFrag = 1

        RoteClear()

        If TempPathStr <> "" Then
            ' Path.Combine returns a rooted later argument on its own, so this prefix test limits
            ' deletion to paths under AppFolder.
            If Left(TempPathStr, Len(AppFolder)) = AppFolder Then
                If File.Exists(TempPathStr) Then
                    Dim fif As New System.IO.FileInfo(TempPathStr)
                    fif.Delete()
                End If
            End If
        End If

        For HideSel = 0 To WindowCount
            LostTryFrag(HideSel, 0) = 0
            LostTryFrag(HideSel, 1) = 0
        Next
        Dim con As Integer = 0
        ' With no media URL in any window, Form1's playback pictures and scroll bars are hidden or
        ' disabled.
        For HideSel = 0 To WnCount
            If MediaWn(HideSel).URL <> "" Then con += 1
        Next
        If con = 0 Then
            With Form1
                .PictureBox2.Visible = False
                .PictureBox3.Visible = False
                .PictureBox4.Visible = False
                .PictureBox5.Visible = False
                .HScrollBar3.Enabled = False
                .HScrollBar5.Enabled = False
                .HScrollBar6.Enabled = False
            End With
        End If


    End Sub

    ''' <summary>
    ''' Counts windows that have both a media URL and an image location into CountMovSum, clears the
    ''' retry, error and inactivity state, and shows the loading message.
    ''' </summary>
    Public Sub LoadMovSum()
        Dim a, b, d As Integer
        For b = 0 To 17
            CopyIndex(b) = 0
            If AddCopyPic(b).Visible = True Then AddCopyPic(b).Visible = False
        Next
        For d = 0 To 17
            TimerCount(d) = 0
        Next
        a = 0
        For b = 0 To WnCount
            If MediaWn(b).URL <> "" And PictureBoxPic(b).ImageLocation <> "" Then a += 1
            If MediaWn(b).playState = WMPLib.WMPPlayState.wmppsPlaying Then MediaWn(b).Ctlcontrols.pause()
        Next
        Form1.Timer3.Enabled = False
        CountMovSum = a

        For b = 0 To WindowCount
            LostTryFrag(b, 0) = 0
            LostTryFrag(b, 1) = 0
            NoInactiveFrag(b) = 0
            ErrCloseSel(b) = 0
        Next

        ' The error log rows 0 to 36 are cleared together with the count so that new entries start
        ' at row 0.
        For d = 0 To 36
            ErrMsgLog(d, 0) = ""
            ErrMsgLog(d, 1) = ""
        Next
        ErrMsgLogCount = 0
        LoadMovSumInt = 50
        OpenCycle = 0
        NoInAcive = 0

        Form1.Cursor = Cursors.WaitCursor
        Form2.Cursor = Cursors.WaitCursor

        Form2.TopMost = True
        Form2.TopMost = False
        Form2.PictureBox1.Visible = False
        Form2.PictureBox2.Visible = False
        ' Timer15 is started before ShowDialog because the modal call blocks here; WinForms timers
        ' still fire during the dialog's message loop.
        Form1.Timer15.Enabled = True
        With FormMsg
            .Label1.Text = "メディアのロード中…"
            ' This centers the label in the dialog's client area before it is shown.
            .Label1.Top = (.ClientSize.Height - .Label1.Height) / 2
            .Label1.Left = (.ClientSize.Width - .Label1.Width) / 2
            .ShowDialog()
        End With
    End Sub
End Module
