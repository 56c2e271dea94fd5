' When another launch of the program passes its command line to the running instance, this handler
' covers Form2 with Panel21, hides the picture panes and scans the arguments for names ending in
' pmp. For each such name, it stops if ArrowLoad is 1. Otherwise it offers to save unsaved work
' through Form1's save dialog, then records the name and sets LoadPmpFrag. After the scan, LoadPMP
' gets the recorded name when LoadPmpFrag is 1, the cover is removed, and the layout is rebuilt
' while Timer11 is off.
Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance

            Dim LoadPmpFilesCount As Integer
            Dim LoadPmpFile As String
            Dim CmdLine As String
            Dim n As Integer

            'フォームが起動していない場合
            'formload()に任せる
            With Form2
                ' Panel21 is stretched over the whole client area of Form2 so that it hides the
                ' panes while they are switched off.
                .Panel21.Visible = True
                .Panel21.Left = 0
                .Panel21.Top = 0
                .Panel21.Width = Form2.ClientSize.Width
                .Panel21.Height = Form2.ClientSize.Height
                .PictureBox2.Left = 0
                .PictureBox2.Top = 0
                ' Indexes 0 through 17 cover eighteen PanelPic entries.
                For i = 0 To 17 Step 1
                    PanelPic(i).Visible = False
                Next i
                .PictureBox1.Visible = False
                .PictureBox2.Visible = False
            End With
            ' DoEvents lets the cover and the hidden panes repaint before the save prompt or the
            ' load can hold up the thread.
            Application.DoEvents()

            'フォームが起動している場合
            '上書き保存の選択確認
            'プロジェクトファイルの読み込み中でもprocessexit=1にならない限り確認きておく  
            'elseの場合は一度processexit=1でexitしたので、このさい上書き保存をうざいだろうと思い、上書き保存評価しない
            LoadPmpFile = ""
            CmdLine = ""

            For l = 0 To e.CommandLine.Count - 1 Step 1
                CmdLine = e.CommandLine(l)
                ' Only the last three characters are tested, so a name such as "xpmp" without a
                ' dot also passes.
                If Right(CmdLine, 3) = "pmp" Then
                    If ArrowLoad = 1 Then
                        Form1.Label3.Text = "他のpmpファイル読み込み中の為、この処理を継続できません"
                        ' The load under way shows the panes again when it ends.
                        Form2.Panel21.Visible = False
                        Exit Sub
                    End If
                    'シングルインスタンスの為並列処理設計は不要

                    ProgCount = 0
                    LoadPmpFilesCount = 0
                    ' Counts the wave slots that hold a URL over a grid of WnCountY+1 rows by
                    ' WnCountX+1 columns; with no filled slot the save prompt is skipped.
                    For i = 0 To WnCountY Step 1 '端子の数
                        For j = 0 To WnCountX Step 1 '1フレームの数
                            ' The slot index is row-major: with WnCountX = 3, i = 1 and j = 2 give
                            ' n = 1*4+2 = 6.
                            n = i * (WnCountX + 1) + j
                            If MediaWn(n).URL <> "" Then LoadPmpFilesCount = LoadPmpFilesCount + 1
                        Next j
                    Next i
                    If ChangeFrag = 1 And LoadPmpFilesCount > 0 Then
                        'シングルインスタンスの為、doevents判定は不要
                        ' Kept so that a cancelled save can put the name back.
                        Dim keep_NowFileName As String
                        keep_NowFileName = NowFileName
                        If NowFileName = "" Then
                            ' An unnamed project is offered under DefaultFileName so that both the
                            ' prompt and the dialog show a name.
                            NowFileName = DefaultFileName
                        End If
                        ' Setting TopMost on and then off raises Form2 to the front without
                        ' keeping it above other windows.
                        Form2.TopMost = True
                        Form2.TopMost = False
                        TopForm = 2
                        Select Case MessageBox.Show(NowFileName & "の変更を保存しますか？", "確認",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                            Case DialogResult.Yes
                                With Form1.SaveFileDialog1
                                    .Title = "pmpファイルの保存"
                                    .AddExtension = True
                                    .DefaultExt = "pmp"
                                    .Filter = "pmpファイル|*.pmp"
                                    If PathPmp <> "" Then .InitialDirectory = PathPmp
                                    If NowFileName <> "" Then
                                        .FileName = NowFileName
                                    Else
                                        .FileName = DefaultFileName
                                    End If
                                End With

                                '「保存」ボタンがクリックされたとき、選択されたファイル名でファイルを作成する             
                                If Form1.SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                                    SavePMP(Form1.SaveFileDialog1.FileName)
                                    ' Walks back from the end to the last backslash and keeps
                                    ' everything up to it: for "C:\a\b.pmp" (10 characters) the
                                    ' match comes at i = 5, so PathPmp becomes "C:\a\".
                                    For i = 0 To Len(Form1.SaveFileDialog1.FileName) - 1 Step 1
                                        If Mid(Form1.SaveFileDialog1.FileName, Len(Form1.SaveFileDialog1.FileName) - i, 1) _
                                        = "\" Then
                                            PathPmp = Mid(Form1.SaveFileDialog1.FileName, 1,
                                                Len(Form1.SaveFileDialog1.FileName) - i)
                                            Exit For
                                        End If
                                    Next
                                Else
                                    ' Cancelling the save dialog keeps the current project and its
                                    ' name: the new one is not loaded.
                                    NowFileName = keep_NowFileName
                                    ' Exit For leaves the argument loop, so this argument and any
                                    ' after it are skipped.
                                    Exit For
                                End If
                            ' No drops the unsaved changes and goes straight on to record the new
                            ' file.
                            Case DialogResult.No
                        End Select
                    End If
                    ' Only the file and a flag are kept here; loading waits until after the loop.
                    LoadPmpFile = CmdLine
                    ' When several pmp names are passed, each one overwrites LoadPmpFile, so only
                    ' the last one reaches LoadPMP.
                    LoadPmpFrag = 1
                    Form1.上書き保存ToolStripMenuItem.Enabled = False
                    Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = False
                    Form1.保存ToolStripMenuItem.Enabled = True
                    Form2.PMPファイルを保存ToolStripMenuItem.Enabled = True
                End If
            Next l
            '複数ファイルドラッグアンドドロップ時にも対応
            If LoadPmpFrag = 1 Then LoadPMP(LoadPmpFile)

            ' The cover is taken down whether or not a file was loaded.
            Form2.Panel21.Visible = False
            ' Without a project that loads, the panes and the frame hidden under the cover come back.
            If Not Form1.Timer11.Enabled Then
                SetSize()
                WnChange()
            End If

        End Sub

    End Class
End Namespace
