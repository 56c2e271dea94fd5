' Menu and control handlers for the main form. Saving derives a default project name from the
' loaded media paths, shows the save dialog, calls SavePMP and records the chosen folder and file.
' Registering or removing media works on the selected window SelWn and keeps the Form2 menu items
' in step with this form's. Batch move and copy gather each window's source file into PulFileA and
' PulFileAA, empty the windows, then enable Timer14. Most handlers share the window arrays MediaWn
' and PictureBoxPic and the flags ChangeFrag, LoadPmpFrag and MovOnFrag.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub 保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存ToolStripMenuItem.Click
        Dim DefaultName As String
        Dim ORCount As Integer
        Dim maxNameLeng As Integer
        
        ' When KeyLock is 1, saving is refused unless WnCountX is 1 and WnCountY is 0, which is
        ' the 2×1 layout named in the message.
        If KeyLock = 1 Then
            If WnCountX <> 1 Or WnCountY <> 0 Then
                ' Setting TopMost on and then off brings the form in front of other windows so the
                ' message box that follows is seen; the same pair appears before each message in
                ' this file.
                TopMost = True
                TopMost = False
                TopForm = 1
                MsgBox("無償版では画面数２×１以外のプロジェクトファイルは保存できません")
                Exit Sub
            End If
        End If


        ' At least one window must hold a media URL or an image path, or there is nothing to save.
        ORCount = 0
        For a As Integer = 0 To WnCount
            If MediaWn(a).URL <> "" Or PictureBoxPic(a).ImageLocation <> "" Then
                ORCount = ORCount + 1
            End If
        Next

        If ORCount = 0 Then
            TopMost = True
            TopMost = False
            TopForm = 1
            MsgBox("画像が一つも登録されていません")
            Exit Sub
        End If

        DefaultName = ""
        maxNameLeng = 0
        ' The name is seeded from the longest media URL, and the first one wins a tie. Image-only
        ' windows are not considered, so with no media DefaultName stays empty and the dialog gets
        ' an empty name.
        For a As Integer = 0 To WnCount
            If MediaWn(a).URL <> "" Then
                If maxNameLeng < Len(MediaWn(a).URL) Then
                    DefaultName = MediaWn(a).URL
                    maxNameLeng = Len(MediaWn(a).URL)
                End If
            End If
        Next

        ' Scanning from the end cuts the text after the last "." but keeps the dot itself:
        ' "C:\v\clip.mp4" becomes "C:\v\clip.". A name with no dot is left unchanged.
        For a As Integer = 0 To Len(DefaultName) - 1
            If Mid(DefaultName, Len(DefaultName) - a, 1) = "." Then
                DefaultName = Mid(DefaultName, 1, Len(DefaultName) - a)
                Exit For
            End If
        Next

        ' The folder is dropped by keeping the a characters after the last "\": "C:\v\clip."
        ' becomes "clip.". A name with no "\" or "/" is left unchanged.
        For a As Integer = 0 To Len(DefaultName) - 1
            If Mid(DefaultName, Len(DefaultName) - a, 1) Like "[\/]" Then
                DefaultName = Mid(DefaultName, Len(DefaultName) - a + 1, a)
                Exit For
            End If
        Next

        ' Each media URL, including the one that seeded the name, is reduced to its bare name in s
        ' in the same two steps. DefaultName is then narrowed against s, so the result keeps only
        ' text that all the media names share.
        For a As Integer = 0 To WnCount
            If MediaWn(a).URL <> "" Then
                Dim s As String
                Dim m As String
                s = MediaWn(a).URL
                For c As Integer = 0 To Len(s) - 1
                    If Mid(s, Len(s) - c, 1) = "." Then
                        s = Mid(s, 1, Len(s) - c)
                        Exit For
                    End If
                Next

                For c As Integer = 0 To Len(s) - 1
                    If Mid(s, Len(s) - c, 1) Like "[\/]" Then
                        s = Mid(s, Len(s) - c + 1, c)
                        Exit For
                    End If
                Next

                m = ""
                ' A character of DefaultName after the first is kept when its three-character
                ' window (itself and one neighbour each side) matches some window of s in at least
                ' two positions. Example: "clip." against itself gives "lip". The trailing dot is
                ' lost because its window runs past the end and n2 stops at Len(s)-1.
                For i1 As Integer = 2 To Len(DefaultName)
                    Dim r As Integer = 0
                    ' When s has fewer than three characters this loop never runs, so m can only
                    ' end up as the shared first character.
                    For n2 As Integer = 2 To Len(s) - 1
                        Dim so As Integer = 0
                        For n1 As Integer = 0 To 2
                            If Mid(DefaultName, i1 - 1 + n1, 1) = Mid(s, n2 - 1 + n1, 1) Then
                                so = so + 1
                            End If
                        Next
                        If so >= 2 Then
                            r = 1
                        End If
                    Next
                    If r = 1 Then
                        m = m + Mid(DefaultName, i1, 1)
                    End If
                Next

                ' The first character has no left neighbour, so it is judged alone: it is kept
                ' only when both names start with it. This completes "clip" in the example above.
                If Mid(DefaultName, 1, 1) = Mid(s, 1, 1) Then
                    m = Mid(DefaultName, 1, 1) + m
                End If
                DefaultName = m
            End If
        Next

        ' Timer3 is paused while the modal dialog is open and set back to its earlier state
        ' afterwards, whether or not the user confirms.
        Dim bb As Boolean
        bb = Timer3.Enabled
        Timer3.Enabled = False

        With SaveFileDialog1
            .Title = "pmpファイルの保存"
            .AddExtension = True
            .DefaultExt = "pmp"
            .Filter = "pmpファイル|*.pmp"
            If PathPmp <> "" Then
                .InitialDirectory = PathPmp
            End If
            .Title = PathPmp

            ' The current project name takes precedence over the derived one.
            If NowFileName <> "" Then
                .FileName = NowFileName
            Else
                .FileName = DefaultName
            End If
        End With
        ' The folder kept in PathPmp includes its trailing separator: "C:\p\a.pmp" gives "C:\p\".
        ' LoadPmpFrag is set and ChangeFrag cleared only after SavePMP has been called.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SavePMP(SaveFileDialog1.FileName)
            LoadPath = SaveFileDialog1.FileName
            ChangeFrag = 0

            For a3 As Integer = 0 To Len(SaveFileDialog1.FileName) - 1
                If Mid(SaveFileDialog1.FileName, Len(SaveFileDialog1.FileName) - a3, 1) Like "[\/]" Then
                    PathPmp = Mid(SaveFileDialog1.FileName, 1, Len(SaveFileDialog1.FileName) - a3)
                    Exit For
                End If
            Next
            LoadPmpFrag = 1
        End If
        Timer3.Enabled = bb
    End Sub
    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' An empty selected window gets a file chosen through the dialog. A window that already has
    ''' media is passed to the change handler instead.
    ''' </summary>
    Public Sub 動画を登録ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 動画を登録ToolStripMenuItem.Click
        If MediaWn(SelWn).URL = "" Then
            Form2.AllowDrop = False
            With OpenFileDialog1
                .Title = "メディアの読み込み"
                .FileName = ""
                If PathMov <> "" Then
                    .InitialDirectory = PathMov
                End If
                ' The TextBox9 text becomes a wildcard match: "abc" gives "*abc*", so only names
                ' containing it are listed. Empty text clears the filter.
                If TextBox9.Text = "" Then
                    .Filter = ""
                Else
                    .Filter = "フィルタリング有効|*" + TextBox9.Text + "*"
                End If
            End With

            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' DontClick is raised before LoadMov. WnChange and ChangeFR(0) then refresh the
                ' windows for the new media.
                DontClick = 1
                LoadMov(SelWn, OpenFileDialog1.FileName, 0, 0)
                WnChange()
                ChangeFR(0)
                PathMov = OpenFileDialog1.InitialDirectory

                ' This overwrites the InitialDirectory value set above with the chosen file's
                ' folder, including the trailing separator.
                For a As Integer = 0 To Len(OpenFileDialog1.FileName) - 1
                    If Mid(OpenFileDialog1.FileName, Len(OpenFileDialog1.FileName) - a, 1) Like "[\/]" Then
                        PathMov = Mid(OpenFileDialog1.FileName, 1, Len(OpenFileDialog1.FileName) - a)
                        Exit For
                    End If
                Next
                EnableStop()
                Form2.AllowDrop = False
            End If
            ' These two lines run whatever the dialog result, so drag and drop on Form2 always
            ' ends up enabled again.
            EnableStop()
            Form2.AllowDrop = True
        Else
            動画を変更ToolStripMenuItem_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' A window with media is emptied through RemoveMov. A window with only a picture takes the
    ''' else branch, which resets the player to its default size and hides the picture panel.
    ''' </summary>
    Public Sub 動画を削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 動画を削除ToolStripMenuItem.Click
        If MediaWn(SelWn).URL <> "" Then
            ChangeFR(0)
            RemoveMov(SelWn)
            WnChange()

            ' Overwrite-save is enabled unless the project still has the default file name.
            ' Form2's item then mirrors this form's item.
            If NowFileName <> DefaultFileName Then
                上書き保存ToolStripMenuItem.Enabled = True
                Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = True
            End If
            Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = 上書き保存ToolStripMenuItem.Enabled

            ' Windows are indexed row by row as cc*(WnCountX+1)+dc; with WnCountX 1, row 1 column
            ' 0 is index 2. Only media URLs are counted here, not pictures.
            Dim bc As Integer = 0
            For cc As Integer = 0 To WnCountY
                For dc As Integer = 0 To WnCountX
                    Dim ddc As Integer = cc * (WnCountX + 1) + dc
                    If MediaWn(ddc).URL <> "" Then
                        bc = bc + 1
                    End If
                Next
            Next
            ' With no media left, the timeline position, all scrollbars and the load state are
            ' reset, and both save commands are disabled on both forms.
            If bc = 0 Then
                StPoint = 0
                NumericUpDown2.Value = 0
                AllNowPoint = -1
                HScrollBar1.Value = 0
                HScrollBar2.Value = 0
                Form2.HScrollBar1.Value = 0
                HScrollBar3.Value = 0
                HScrollBar6.Value = 0
                HScrollBar5.Value = 0

                上書き保存ToolStripMenuItem.Enabled = False
                Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = False
                保存ToolStripMenuItem.Enabled = False
                Form2.PMPファイルを保存ToolStripMenuItem.Enabled = False

                LoadPath = ""
                UnViewWn()
                LoadPmpFrag = 0
                ChangeFrag = 0
                MovOnFrag = 0
            Else
                MovOnFrag = 0
            End If

            RoteClear()
            Timer13.Enabled = False
        Else
            ' Here only the player settings are reset. The panel height follows the default
            ' aspect: width 320 with WnDefX 640 and WnDefY 360 gives 180.
            If PictureBoxPic(SelWn).ImageLocation <> "" Then
                With MediaWn(SelWn)
                    .URL = ""
                    .Width = WnDefX
                    .Height = WnDefY
                    PanelPic(SelWn).Height = CInt(PanelPic(SelWn).Width * .Height / .Width)
                End With
                PlayCtlCls(SelWn)
                PanelPic(SelWn).Visible = False
                WnChange()

                If NowFileName <> DefaultFileName Then
                    上書き保存ToolStripMenuItem.Enabled = True
                    Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = True
                End If
                Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = 上書き保存ToolStripMenuItem.Enabled

                Dim bc As Integer = 0
                For cc As Integer = 0 To WnCountY
                    For dc As Integer = 0 To WnCountX
                        Dim ddc As Integer = cc * (WnCountX + 1) + dc
                        If MediaWn(ddc).URL <> "" Then
                            bc = bc + 1
                        End If
                    Next
                Next

                ' This is the same no-media reset as above. This branch ends with SetSize, where
                ' the media branch disables Timer13.
                If bc = 0 Then
                    StPoint = 0
                    NumericUpDown2.Value = 0
                    AllNowPoint = -1
                    HScrollBar1.Value = 0
                    HScrollBar2.Value = 0
                    Form2.HScrollBar1.Value = 0
                    HScrollBar3.Value = 0
                    HScrollBar6.Value = 0
                    HScrollBar5.Value = 0

                    上書き保存ToolStripMenuItem.Enabled = False
                    Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = False
                    保存ToolStripMenuItem.Enabled = False
                    Form2.PMPファイルを保存ToolStripMenuItem.Enabled = False

                    LoadPath = ""
                    UnViewWn()
                    LoadPmpFrag = 0
                    ChangeFrag = 0
                    MovOnFrag = 0
                Else
                    MovOnFrag = 0
                End If

                RoteClear()
                SetSize()
            End If
        End If
    End Sub
    ''' <summary>
    ''' All 18 copy slots, indices 0 to 17, are cleared and their markers hidden before the layout
    ''' dialog opens.
    ''' </summary>
    Private Sub ウィンドウ数の設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ウィンドウ数の設定ToolStripMenuItem.Click
        For i As Integer = 0 To 17
            CopyIndex(i) = 0
            If AddCopyPic(i).Visible = True Then
                AddCopyPic(i).Visible = False
            End If
        Next

        If KeyLock = 1 Then
            TopMost = True
            TopMost = False
            TopForm = 1
        End If
        ' WnCountX and WnCountY hold the highest zero-based column and row, so the dialog shows
        ' them plus one: a stored 1 and 0 appear as 2 and 1.
        With Form3
            .NumericUpDown1.Value = CDec(WnCountX + 1)
            .NumericUpDown2.Value = CDec(WnCountY + 1)
            .ShowDialog()
        End With
    End Sub
    Private Sub HScrollBar4_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar4.Scroll
        ' The volume is scaled to 0–200 over the scrollbar's reachable range,
        ' Maximum-LargeChange+1. With Maximum 109 and LargeChange 10 the range is 100, so a value
        ' of 50 gives volume 100.
        MediaWn(SelWn).settings.volume = CInt(200 * HScrollBar4.Value / (HScrollBar4.Maximum - HScrollBar4.LargeChange + 1))
        ChangeFR(1)
    End Sub
    ''' <summary>
    ''' Batch move, also reached from the copy command through MovMovFrag. Windows with a media URL,
    ''' an image or a zip path are counted first, and nothing runs without at least one.
    ''' </summary>
    Public Sub 動画の一括移動ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 動画の一括移動ToolStripMenuItem.Click
        Dim ORCount As Integer

        For a As Integer = 0 To WindowCount
            If MediaWn(a).URL <> "" Or PictureBoxPic(a).ImageLocation <> "" Or ZipPath(a, 0) <> "" Then
                ORCount = ORCount + 1
            End If
        Next

        If ORCount > 0 Then
            Dim ChkCpIndex As Integer = 0

            ' PulFileA is cleared and then filled with each distinct source path in window order,
            ' with ChkCpIndex as the next free slot. A file open in two windows is listed once.
            For f As Integer = 0 To WindowCount
                PulFileA(f) = ""
            Next

            For a As Integer = 0 To WindowCount
                If MediaWn(a).URL <> "" Or PictureBoxPic(a).ImageLocation <> "" Or ZipPath(a, 0) <> "" Then
                    Dim gHogest As String
                    Dim ChkGCount As Integer = 0

                    If MediaWn(a).URL <> "" Then
                        gHogest = MediaWn(a).URL
                    Else
                        ' chkZip is called for its effect on ChkZipFlag, which decides whether the
                        ' zip path or the image path stands for this window.
                        chkZip(ZipPath(a, 0))
                        If ChkZipFlag > 0 Then
                            gHogest = ZipPath(a, 0)
                        Else
                            gHogest = PictureBoxPic(a).ImageLocation
                        End If
                    End If
                    For b As Integer = 0 To WindowCount
                        If gHogest = PulFileA(b) Then
                            ChkGCount = 1
                            Exit For
                        End If
                    Next
                    If ChkGCount = 0 Then
                        PulFileA(ChkCpIndex) = gHogest
                        ChkCpIndex = ChkCpIndex + 1
                    End If
                End If
            Next

            FolderBrowserDialog1.Description = "ファイルの一括移動"
            If PathMovSend <> "" Then
                FolderBrowserDialog1.SelectedPath = PathMovSend
            End If
            ' Once a folder is confirmed, each window's source is moved into PulFileAA at the same
            ' index and cleared from the window. SendStackCount counts only the media URLs.
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PathMovSend = FolderBrowserDialog1.SelectedPath

                SendStackCount = 0
                For a As Integer = 0 To WindowCount
                    If MediaWn(a).URL <> "" Then
                        PulFileAA(a) = MediaWn(a).URL
                        MediaWn(a).URL = ""
                        SendStackCount = SendStackCount + 1
                    ElseIf PictureBoxPic(a).ImageLocation <> "" Then
                        chkZip(ZipPath(a, 0))
                        If ChkZipFlag > 0 Then
                            PulFileAA(a) = ZipPath(a, 0)
                            ZipPath(a, 0) = ""
                            PictureBoxPic(a).ImageLocation = ""
                            PictureBoxPic(a).Image = Nothing
                        Else
                            PulFileAA(a) = PictureBoxPic(a).ImageLocation
                            PictureBoxPic(a).ImageLocation = ""
                            PictureBoxPic(a).Image = Nothing
                        End If
                    End If
                Next

                ' The progress counters are reset before Timer14 is enabled, and the progress bar
                ' on Form2 is brought forward and centred.
                SendMode = 0
                LastMovFrag = -1
                NowMovFrag = 0
                Timer14.Enabled = True

                Form2.ProgressBar1.BringToFront()
                Form2.CentreProgressBar()

                For i As Integer = 0 To WindowCount
                    URLKeep(i) = ""
                Next
            End If
        Else
            TopMost = True
            TopMost = False
            TopForm = 1
            MsgBox("メディアが開かれてません")
        End If
    End Sub
    ''' <summary>
    ''' Copy differs from move only by raising MovMovFrag before reusing the move handler. The flag
    ''' is not cleared here.
    ''' </summary>
    Private Sub 動画の一括コピーToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 動画の一括コピーToolStripMenuItem.Click
        MovMovFrag = 1
        動画の一括移動ToolStripMenuItem_Click(sender, e)
    End Sub
    Private Sub オプションToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles オプションToolStripMenuItem.Click
        ' FormProp opens modally with its first numeric box seeded from ZR.
        With FormProp
            .NumericUpDown1.Value = CDec(ZR)
            .ShowDialog(Me)
        End With
    End Sub
    ''' <summary>
    ''' The value held when the box gains focus is kept in ChageCel slot 1; NumericUpDown2 uses slot
    ''' 2.
    ''' </summary>
    Private Sub NumericUpDown1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.GotFocus
        ChageCel(1) = CSng(NumericUpDown1.Value)
    End Sub
    Private Sub NumericUpDown1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown1.MouseDown
        ' Clicking selects the text from its start so the user can type over the value.
        NumericUpDown1.Select(0, Len(NumericUpDown1.ToString) + 1)
    End Sub
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' A shift is accepted only when the selected window has media and its HideWin entry is 1.
        ' Otherwise the value is forced back to 0, which raises ValueChanged once more, with the
        ' same outcome.
        If MediaWn(SelWn).URL <> "" And HideWin(SelWn) = 1 Then
            ShiftPoint(SelWn) = CSng(NumericUpDown1.Value)
            LinePaint()
            PlayMov()

            ' After PlayMov the shared timeline positions are moved back by SetShift.
            AllNowPoint = AllNowPoint - SetShift
            StPoint = StPoint - SetShift

            ' The marker maps StPoint onto a track that starts at x 31 and is ClientSize.Width-69
            ' wide. Width 869 gives 800 pixels, so StPoint 25 in a range of 100 puts the marker at
            ' 231.
            If AllEn - AllSt = 0 Then
                StPoint = 0
                PictureBox2.Left = 31
            Else
                PictureBox2.Left = CInt(31 + (ClientSize.Width - 69) * StPoint / (AllEn - AllSt))
            End If
        Else
            NumericUpDown1.Value = 0
        End If
    End Sub
    Private Sub NumericUpDown2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown2.GotFocus
        ChageCel(2) = CSng(NumericUpDown2.Value)
    End Sub
    Private Sub NumericUpDown2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown2.MouseDown
        NumericUpDown2.Select(0, Len(NumericUpDown2.ToString) + 1)
    End Sub
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        ' The same mapping is used here, but any range that is not positive, not just zero, parks
        ' the marker at 31. The scrollbars and timeline are redrawn afterwards.
        StPoint = CSng(NumericUpDown2.Value)

        If AllEn - AllSt > 0 Then
            PictureBox2.Left = CInt(31 + (ClientSize.Width - 69) * StPoint / (AllEn - AllSt))

        Else
            PictureBox2.Left = 31
        End If

        ScrollbarView()
        LinePaint()
    End Sub
    Private Sub キーコンフィグToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles キーコンフィグToolStripMenuItem.Click
        ' KeyWrite runs before the key configuration dialog opens, and the dialog's first box is
        ' seeded from PitchRoll.
        KeyWrite()
        With FormKeyConfig
            .NumericUpDown1.Value = PitchRoll
            .ShowDialog(Me)
        End With
    End Sub

#Region "Form1デザイナーで生成されたコード"
#Region "Windows フォーム デザイナーで生成されたコード"
#End Region
#End Region
End Class
