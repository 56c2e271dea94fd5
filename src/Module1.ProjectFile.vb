' Saves and opens project (.pmp) files: Shift-JIS text with a "!Root" block of Key=value lines,
' then one "!n" block per pane whose first line is its encoded path. SavePMP encodes each pane's
' path through UrlExt and writes a parity made from those codes. LoadPMP re-sums the codes through
' UrlWide, rejects a file whose parity differs, restores the root and pane values, then starts the
' Timer11 loader. UrlExt and UrlWide add to the shared ParityA and leave their result in AnsUrl,
' so callers reset ParityA first. FillReg must load a block into the shared strReg before LoadPal
' can search it.
Partial Module Module1

    ''' <summary>
    ''' When 1, SavePMP only saves a layout of two columns by one row.
    ''' </summary>
    Public KeyLock As Integer
    ''' <summary>
    ''' Layout mode written as SetSizeMode: 0 columns, 1 rows, 2 free canvas.
    ''' </summary>
    Public SetSizeMode As Integer
    ''' <summary>
    ''' Per-pane mute value, saved and restored as Mute=.
    ''' </summary>
    Public MuteSw() As Integer
    ''' <summary>
    ''' Lines of the current block that LoadPal searches; it reads indexes 0 to 200, so the array
    ''' needs at least 201 entries.
    ''' </summary>
    Public strReg() As String
    ''' <summary>
    ''' Hide state kept per window; with auto-hide on, SavePMP writes it in place of HideWin.
    ''' </summary>
    Public HideKeep() As Integer
    ''' <summary>
    ''' Its third index is 0 or 1 and its second runs 0 to 20, so each pane stores 21 pairs.
    ''' </summary>
    Public PlayE(,,) As Single 'プレイリスト保存用 'x:窓番号 y:プレイリストNo z:再生位置の記憶
    ''' <summary>
    ''' Written as a comma-terminated list such as "2,0,1,", one value per window.
    ''' </summary>
    Public CstWnTopMost() As Integer 'z順序

    Public Sub SavePMP(ByVal Path As String)
        Dim i As Integer
        Dim EachWn As Integer
        Dim wx As Integer
        Dim wy As Integer
        ' Raising and lowering TopMost brings Form2 to the front so the message shows over it.
        If KeyLock = 1 Then
            If WnCountX = 1 And WnCountY = 0 Then
            Else
                Form2.TopMost = True
                Form2.TopMost = False
                TopForm = 2
                MsgBox("無償版では画面数２×１以外のプロジェクトファイルは保存できません")
                Exit Sub
            End If
        End If
        ' Code page 932 is Shift-JIS, which LoadPMP also reads; False overwrites any existing
        ' file.
        Dim fs As New System.IO.StreamWriter(Path, False, System.Text.Encoding.GetEncoding(932))
        fs.WriteLine("!Root")
        fs.WriteLine("Version=" & AppVersion)
        ' Counts are held zero-based and written one-based, so two columns are written as 2;
        ' LoadPMP subtracts 1.
        fs.WriteLine("WnCountX=" & WnCountX + 1)
        '5_20以降
        fs.WriteLine("WnCountY=" & WnCountY + 1)
        fs.WriteLine("STPoint=" & StPoint)
        fs.WriteLine("EnPoint=" & EnPoint)
        fs.WriteLine("RepeatMode=" & Form1.CheckBox3.Checked)
        fs.WriteLine("AutoHideMode=" & Form1.CheckBox4.Checked)
        ' With auto-hide on, HideWin is first replaced by the saved HideKeep values.
        If Form1.CheckBox4.Checked = True Then
            For EachWn = 0 To WindowCount
                HideWin(EachWn) = HideKeep(EachWn)
            Next
        End If
        Dim strHide As String = ""
        For i = 0 To WindowCount
            ' Str gives a leading space for non-negative values, so Mid takes the first digit and
            ' each window adds one character, e.g. 0 and 1 give "01".
            strHide = strHide & Mid(Str(HideWin(i)), 2, 1)
        Next
        fs.WriteLine("HideWin=" & strHide)
        fs.WriteLine("SetPoint=" & SetPoint)
        fs.WriteLine("SoundMode=" & Form1.CheckBox2.Checked)
        fs.WriteLine("SetSizeMode=" & SetSizeMode)

        Dim strz As String = ""
        For i = 0 To WindowCount
            strz = strz & CstWnTopMost(i) & ","
        Next
        fs.WriteLine("WindowTopSort=" & strz)

        fs.WriteLine("FreeCampusX=" & MainCamX)
        fs.WriteLine("FreeCampusY=" & MainCamY)
        ParityA = 0
        paritystr = ""
        ' This first pass only sums ParityA, as the parity has to be written in the root block
        ' before any pane block.
        For wy = 0 To WnCountY
            For wx = 0 To WnCountX
                'URL
                EachWn = wy * (WnCountX + 1) + wx

                ' The path comes from the media player, else from the archive path, else from the
                ' picture box.
                If MediaWn(EachWn).URL <> "" Then
                    UrlExt(MediaWn(EachWn).URL)
                Else
                    If ZipPath(EachWn, 0) = "" Then
                        UrlExt(PictureBoxPic(EachWn).ImageLocation)
                    Else
                        UrlExt(ZipPath(EachWn, 0))
                    End If
                End If
            Next wx
        Next wy
        ' Example: codes summing to 196 give 196 / 13 = 15.08, written as 15.
        fs.WriteLine("Parity=" & Math.Round((Math.Abs(ParityA) / 13), 0))
        fs.WriteLine("")
        fs.WriteLine("")
        For wy = 0 To WnCountY
            For wx = 0 To WnCountX
                'URL
                EachWn = wy * (WnCountX + 1) + wx

                Dim SamePath As String

                ' The header "!n" is how LoadPMP finds where each block starts; Path= must follow
                ' it directly.
                fs.WriteLine("!" & EachWn)

                If MediaWn(EachWn).URL <> "" Then
                    UrlExt(MediaWn(EachWn).URL)
                Else
                    If ZipPath(EachWn, 0) = "" Then
                        UrlExt(PictureBoxPic(EachWn).ImageLocation)
                    Else
                        UrlExt(ZipPath(EachWn, 0))
                    End If
                End If
                fs.WriteLine("Path=" & AnsUrl)
                fs.WriteLine("Width=" & PlayCtl(EachWn, 3))
                fs.WriteLine("Height=" & PlayCtl(EachWn, 4))
                fs.WriteLine("Vol=" & MediaWn(EachWn).settings.volume)
                fs.WriteLine("Mute=" & MuteSw(EachWn))
                fs.WriteLine("Start=" & MediaStEn(EachWn, 0))
                fs.WriteLine("End=" & MediaStEn(EachWn, 1))
                fs.WriteLine("Total=" & MediaStEn(EachWn, 2))
                fs.WriteLine("Shift=" & ShiftPoint(EachWn))
                SamePath = ""
                Dim ii As Integer
                ' Finds the longest leading part, ending at a separator, shared by the media URL
                ' and the project path: for "C:\v\a.mp4" and "C:\v\p.pmp" it is "C:\v\", length 5.
                For ii = 0 To Len(MediaWn(EachWn).URL) - 1
                    If (Mid(MediaWn(EachWn).URL, ii + 1, 1) Like "[\/]") Then
                        If Mid(MediaWn(EachWn).URL, 1, ii + 1) = Mid(Path, 1, ii + 1) Then
                            SamePath = Mid(Path, 1, ii + 1)
                        Else
                            Exit For
                        End If
                    End If
                Next
                fs.WriteLine("SamePathNo=" & Len(SamePath))
                ' After this loop ii is the length of the project's file name, the characters
                ' after its last separator.
                For ii = 0 To Len(Path) - 1
                    If Mid(Path, Len(Path) - ii, 1) Like "[\/]" Then
                        Exit For
                    End If
                Next

                ' Length of the project folder beyond the shared part: for "C:\v\w\p.pmp" with
                ' SamePath "C:\v\" it is 7 - 5 = 2, the "w\" that LoadPMP strips.
                fs.WriteLine("SamePmpPathLast=" & Len(Mid(Path, Len(SamePath) + 1, Len(Path) - Len(SamePath))) - ii)
                For ii = 0 To Len(MediaWn(EachWn).URL) - 1
                    If Mid(MediaWn(EachWn).URL, Len(MediaWn(EachWn).URL) - ii, 1) Like "[\/]" Then
                        Exit For
                    End If
                Next

                ' The same measure for the media URL's folder.
                fs.WriteLine("SameMovPathLast=" & Len(Mid(MediaWn(EachWn).URL, Len(SamePath) + 1, Len(MediaWn(EachWn).URL) - Len(SamePath))) - ii)

                fs.WriteLine("PictureLocX=" & PlayCtl(EachWn, 5))
                fs.WriteLine("PictureLocY=" & PlayCtl(EachWn, 6))
                fs.WriteLine("PictureScale=" & PlayCtl(EachWn, 7))
                fs.WriteLine("PictureWidth=" & PlayCtl(EachWn, 8))
                fs.WriteLine("PictureHeight=" & PlayCtl(EachWn, 9))
                fs.WriteLine("Duration=" & PlayCtl(EachWn, 10))
                fs.WriteLine("PlayStart=" & PlayCtl(EachWn, 11))
                fs.WriteLine("PlayEnd=" & PlayCtl(EachWn, 12))
                fs.WriteLine("PlayTime=" & PlayCtl(EachWn, 13))

                Dim stresd As String = ""
                Dim resd As Integer = 0
                ' Writes 21 pairs, 42 comma-terminated values.
                Do
                    stresd = stresd & PlayE(EachWn, resd, 0) & "," & PlayE(EachWn, resd, 1) & ","
                    resd = resd + 1
                Loop Until resd > 20
                fs.WriteLine("PlayPoint=" & stresd)
                fs.WriteLine("ArciveIntoFileName=" & ZipPath(EachWn, 1))
                fs.WriteLine("ArciveIntoFilePoint=" & ZipPoint(EachWn))

                'キャンパスの自由配置用
                fs.WriteLine("FreeLocateX=" & CstWnLoc(EachWn, 0))
                fs.WriteLine("FreeLocateY=" & CstWnLoc(EachWn, 1))
                fs.WriteLine("FreeWidth=" & CstWnLoc(EachWn, 2))
                fs.WriteLine("FreeHeight=" & CstWnLoc(EachWn, 3))

                'バランスを追加
                fs.WriteLine("VolumeBalance=" & MediaWn(EachWn).settings.balance)

                fs.WriteLine("")
            Next wx
        Next wy

        fs.Close()

        Dim cutbacklen As Integer = 0
        Dim ii2 As Integer
        ' cutbacklen becomes the length of the file name after the last separator; setting ii2 to
        ' the end stops the loop at the first one found.
        For ii2 = 0 To Len(Path) - 1
            If Mid(Path, Len(Path) - ii2, 1) Like "[\/]" Then
                cutbacklen = ii2
                ii2 = Len(Path) - 1
            End If
        Next
        NowFileName = Mid(Path, Len(Path) - cutbacklen + 1, cutbacklen)
        Form2.Text = AppName & AppNameBut & " [" & NowFileName & "]"
        ' The project now counts as saved, so the overwrite-save menu items are turned off.
        ChangeFrag = 0
        LoadPmpFrag = 1
        Form1.上書き保存ToolStripMenuItem.Enabled = False
        Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = False
        Form1.保存ToolStripMenuItem.Enabled = True
        Form2.PMPファイルを保存ToolStripMenuItem.Enabled = True
        NowFileRoot = Path
    End Sub

    ''' <summary>
    ''' Opens a project that SavePMP wrote: checks its parity, clears the current project, sets the
    ''' root block and every window's values, then hands the media to the Timer11 loader.
    ''' </summary>
    Public Sub LoadPMP(ByVal Path As String)
        ' Only paths ending in ".pmp" that exist are opened; anything else returns without a
        ' message.
        If Path = "" Or Right(Path, 4) <> ".pmp" Then Exit Sub
        If System.IO.File.Exists(Path) = False Then Exit Sub

        Dim Lines() As String = System.IO.File.ReadAllLines(Path, System.Text.Encoding.GetEncoding(932))
        ' Block 0 is the root; block n + 1 starts at the line "!n".
        Dim BlockStart(18) As Integer
        Dim Blocks As Integer = 1
        Dim i, n, k As Integer
        For i = 1 To Lines.Length - 1
            If Left(Lines(i), 1) = "!" And Blocks <= 18 Then
                BlockStart(Blocks) = i
                Blocks += 1
            End If
        Next

        ' The parity sums the encoded paths of every window, as SavePMP does.
        Dim Damaged As Boolean = True
        ' Any exception in this check leaves Damaged True, so the file is refused.
        Try
            ParityA = 0
            For n = 1 To Blocks - 1
                ' Takes the line after each header as its Path= line and adds its codes to
                ' ParityA.
                UrlWide(Mid(Lines(BlockStart(n) + 1), Len("Path=") + 1))
            Next
            FillReg(Lines, 0, BlockStart(1))
            LoadPal("Parity=")
            ' A missing Parity key reads as -1, which a rounded absolute value never equals.
            Damaged = (Blocks = 1 Or Math.Round(Math.Abs(ParityA) / 13, 0) <> Val(AnserPal))
        Catch ex As Exception
        End Try
        If Damaged Then
            Form2.TopMost = True
            Form2.TopMost = False
            TopForm = 2
            MsgBox("プロジェクトファイルが破損している為、開くことができませんでした")
            ' The current project is still loaded here, so its panes are shown again if any has
            ' media.
            For n = 0 To WnCount
                If MediaWn(n).URL <> "" Then Damaged = False
            Next
            If Damaged Then UnViewWn() Else ViewWn()
            Form2.AllowDrop = True
            Exit Sub
        End If

        ' Clearing only after the parity check means a refused file leaves the open project
        ' untouched.
        ClearPmp()
        BFFrag = 1
        LoadPmpNow = 1

        FillReg(Lines, 0, BlockStart(1))
        LoadPal("WnCountX=")
        WnCountX = Val(AnserPal) - 1
        LoadPal("WnCountY=")
        ' A missing WnCountY key leaves one row.
        If AnserPal = "-1" Then WnCountY = 0 Else WnCountY = Val(AnserPal) - 1
        WnCount = (WnCountX + 1) * (WnCountY + 1) - 1
        LoadPal("STPoint=")
        StPoint = Val(AnserPal)
        LoadPal("EnPoint=")
        EnPoint = Val(AnserPal)
        LoadPal("SetPoint=")
        SetPoint = Val(AnserPal)
        LoadPal("HideWin=")
        For i = 0 To WindowCount
            HideWin(i) = Val(Mid(AnserPal, i + 1, 1))
        Next
        LoadPal("WindowTopSort=")
        Dim TopSort() As String = Split(AnserPal, ",")
        For i = 0 To WindowCount
            If i < TopSort.Length Then CstWnTopMost(i) = Val(TopSort(i))
        Next
        LoadPal("FreeCampusX=")
        If AnserPal = "-1" Then MainCamX = 0 Else MainCamX = Val(AnserPal)
        LoadPal("FreeCampusY=")
        If AnserPal = "-1" Then MainCamY = 0 Else MainCamY = Val(AnserPal)
        LoadPal("SetSizeMode=")
        SetSizeMode = Val(AnserPal)
        SizeModeRadio()
        ' StPoint and EnPoint are set before CheckBox3, and HideWin before CheckBox4, whose
        ' handlers read them.
        LoadPal("RepeatMode=")
        Form1.CheckBox3.Checked = (AnserPal = "True")
        LoadPal("SoundMode=")
        Form1.CheckBox2.Checked = (AnserPal = "True")
        LoadPal("AutoHideMode=")
        Form1.CheckBox4.Checked = (AnserPal = "True")
        For i = 0 To WindowCount
            HideKeep(i) = HideWin(i)
        Next

        Dim NameStart As Integer = Math.Max(InStrRev(Path, "\"), InStrRev(Path, "/")) + 1
        ' Key k goes to PlayCtl column k + 3: Width to 3, Height to 4, through PlayTime to 13, the
        ' columns SavePMP writes.
        Dim Keys() As String = {"Width=", "Height=", "PictureLocX=", "PictureLocY=", "PictureScale=", "PictureWidth=", "PictureHeight=", "Duration=", "PlayStart=", "PlayEnd=", "PlayTime="}
        ' The Timer11 loader counts the panes it loads; the box waits for media other than pictures.
        LoadMovCountA = 0
        Dim MediaCount As Integer = 0
        For n = 0 To WnCount
            ' Stops when the file has fewer pane blocks than the layout has panes.
            If n + 1 >= Blocks Then Exit For
            ' A block runs from its header to the next header or the end of the file, so strReg(0)
            ' is the header and strReg(1) the Path= line.
            FillReg(Lines, BlockStart(n + 1), If(n + 2 < Blocks, BlockStart(n + 2), Lines.Length))
            UrlWide(Mid(strReg(1), Len("Path=") + 1))
            URLKeep(n) = AnsUrl
            If URLKeep(n) <> "" And System.IO.File.Exists(URLKeep(n)) = False Then
                ' A moved project finds its media by the folders it shares with them; a pane whose
                ' file is gone stays empty, as the loader would wait for it for ever.
                LoadPal("SamePathNo=")
                Dim SamePathNo As Integer = Val(AnserPal)
                LoadPal("SamePmpPathLast=")
                Dim PmpFolder As String = Left(Path, NameStart - 1)
                ' Example: project now at "D:\x\w\p.pmp", SamePmpPathLast 2, URL "C:\v\a.mp4",
                ' SamePathNo 5: "D:\x\w\" minus 2 characters plus "a.mp4" gives "D:\x\a.mp4".
                Dim Moved As String = Left(PmpFolder, Len(PmpFolder) - Val(AnserPal)) & Mid(URLKeep(n), SamePathNo + 1)
                If SamePathNo > 0 And System.IO.File.Exists(Moved) Then URLKeep(n) = Moved Else URLKeep(n) = ""
            End If
            For k = 0 To 10
                LoadPal(Keys(k))
                ' A missing key stores -1, as LoadPal returns "-1".
                PlayCtl(n, k + 3) = Val(AnserPal)
            Next
            LoadPal("Vol=")
            MediaWn(n).settings.volume = Val(AnserPal)
            LoadPal("Mute=")
            MuteSw(n) = Val(AnserPal)
            LoadPal("Start=")
            MediaStEn(n, 0) = Val(AnserPal)
            LoadPal("End=")
            MediaStEn(n, 1) = Val(AnserPal)
            LoadPal("Total=")
            MediaStEn(n, 2) = Val(AnserPal)
            MediaStEn(n, 3) = 0
            LoadPal("Shift=")
            ShiftPoint(n) = Val(AnserPal)
            LoadPal("PlayPoint=")
            Dim Points() As String = Split(AnserPal, ",")
            For k = 0 To 20
                ' Pairs missing from the list leave their PlayE values unchanged.
                If 2 * k + 1 < Points.Length Then
                    PlayE(n, k, 0) = Val(Points(2 * k))
                    PlayE(n, k, 1) = Val(Points(2 * k + 1))
                End If
            Next
            ' Example: PlayStart 4, PlayEnd 10, PlayTime 3 give (10 - 4) * 3 = 18.
            PlayCtl(n, 2) = (PlayCtl(n, 12) - PlayCtl(n, 11)) * PlayCtl(n, 13)
            PlayESumSet(n)
            LoadPal("ArciveIntoFileName=")
            ' An empty value also reads as "-1" in LoadPal, so it becomes an empty name.
            If AnserPal = "-1" Then ZipPath(n, 1) = "" Else ZipPath(n, 1) = AnserPal
            LoadPal("ArciveIntoFilePoint=")
            ZipPoint(n) = Val(AnserPal)
            LoadPal("FreeLocateX=")
            CstWnLoc(n, 0) = Val(AnserPal)
            LoadPal("FreeLocateY=")
            CstWnLoc(n, 1) = Val(AnserPal)
            LoadPal("FreeWidth=")
            CstWnLoc(n, 2) = Val(AnserPal)
            LoadPal("FreeHeight=")
            CstWnLoc(n, 3) = Val(AnserPal)
            LoadPal("VolumeBalance=")
            MediaWn(n).settings.balance = Val(AnserPal)
            If URLKeep(n) <> "" Then
                LoadMovCountA += 1
                chkPic(URLKeep(n))
                chkZip(URLKeep(n))
                ' Only media that are neither picture nor archive count toward showing the wait
                ' box.
                If ChkPicFlag = 0 And ChkZipFlag = 0 Then MediaCount += 1
                ' Form8 and the "[k/N]" display need the archive's list of pictures.
                If ChkZipFlag > 0 Then ZipListUp(URLKeep(n), n)
            End If
        Next

        ' InStrRev gives 0 without a separator, so NameStart is 1 and the whole path becomes the
        ' name.
        NowFileName = Mid(Path, NameStart)
        NowFileRoot = Path
        LoadPath = Path
        Form2.Text = AppName & AppNameBut & " [" & NowFileName & "]"

        ' Starts the Timer11 loader as Timer14's last step does.
        ArrowLoad = 1
        ProgCount = 0
        RoteMov = 0
        LoadPmpStFrag = 0
        Form2.ProgressBar1.BringToFront()
        Form2.CentreProgressBar()
        Form1.Cursor = Cursors.WaitCursor
        Form2.Cursor = Cursors.WaitCursor
        ' Both forms stay disabled with a wait cursor while Timer11 loads the panes.
        Form1.Enabled = False
        Form2.Enabled = False
        Form2.AllowDrop = False
        Form1.Timer2.Enabled = False
        Form1.Timer3.Enabled = False
        LoadPmpNow = 0
        BFFrag = 0
        Form1.Timer11.Interval = 50
        Form1.Timer11.Enabled = True
        ' Timer11 closes the box once a medium has opened.
        If MediaCount > 0 Then
            With FormMsg
                .Label1.Text = "プロジェクトのロード中…"
                ' ShowDialog is modal, so LoadPMP returns only after the box is closed.
                .ShowDialog()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Checks the layout radio button of SetSizeMode (0 columns, 1 rows, 2 free canvas), as undo
    ''' does; its handler lays the panes out.
    ''' </summary>
    Public Sub SizeModeRadio()
        ' Any other value checks no button and leaves the layout as it is.
        Select Case SetSizeMode
            Case 0
                Form1.RadioButton2.Checked = True
            Case 1
                Form1.RadioButton1.Checked = True
            Case 2
                Form1.RadioButton3.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Copies lines From..[To - 1] of a file into strReg, which LoadPal searches, and clears the
    ''' rest.
    ''' </summary>
    Private Sub FillReg(ByVal Lines() As String, ByVal From As Integer, ByVal [To] As Integer)
        ' A block longer than strReg is cut at its length; unused entries are emptied so lines of
        ' an earlier block cannot match.
        For i As Integer = 0 To strReg.Length - 1
            If From + i < [To] Then strReg(i) = Lines(From + i) Else strReg(i) = ""
        Next
    End Sub


    ''' <summary>
    ''' Writes each character as its code plus its position mod 10, comma-terminated, e.g. "ab"
    ''' gives 97 + 0 and 98 + 1, "97,99,", and adds those numbers to ParityA.
    ''' </summary>
    Public Sub UrlExt(ByVal strUrl As String)

        AnsUrl = ""
        Dim sl As Integer
        For sl = 0 To Len(strUrl) - 1
            AnsUrl = AnsUrl & Asc(Mid(strUrl, sl + 1, 1)) + sl Mod 10 & ","
            ParityA = ParityA + Asc(Mid(strUrl, sl + 1, 1)) + sl Mod 10
            paritystr = paritystr & Asc(Mid(strUrl, sl + 1, 1)) + sl & ","
        Next
    End Sub
    ''' <summary>
    ''' Reverses UrlExt: "97,99," gives "ab", and the read numbers are added to ParityA, so both
    ''' sums match for one path.
    ''' </summary>
    Public Sub UrlWide(ByVal strurl As String)
        AnsUrl = ""
        Dim sl As Integer = 0
        Dim stt As Integer
        Dim kk2 As String

        For stt = 0 To Len(strurl) - 1
            kk2 = ""
            Dim sls As Integer
            ' Finds the next comma; moving stt onto it makes the outer loop resume after it.
            For sls = stt To Len(strurl) - 1
                If Mid(strurl, sls + 1, 1) = "," Then
                    kk2 = Mid(strurl, stt + 1, sls - stt)
                    stt = sls
                    Exit For
                End If
            Next

            ' sl counts decoded characters, matching the position offset UrlExt added.
            AnsUrl = AnsUrl & Chr(Int(kk2) - sl Mod 10)
            ParityA = ParityA + Val(kk2)
            paritystr = paritystr & kk2 & ","
            sl = sl + 1
        Next
    End Sub

    ''' <summary>
    ''' Returns the rest of the first strReg line that starts with the key, e.g. "Vol=" on "Vol=50"
    ''' gives "50"; a missing key or an empty value gives "-1".
    ''' </summary>
    Public Sub LoadPal(ByVal Pal As String)
        AnserPal = "-1"
        Dim reg As Integer
        For reg = 0 To 200
            ' Requiring a longer line skips lines holding only the key, which is why an empty
            ' value reads as "-1".
            If Len(strReg(reg)) > Len(Pal) Then
                If Pal = Mid(strReg(reg), 1, Len(Pal)) Then
                    AnserPal = Mid(strReg(reg), Len(Pal) + 1, Len(strReg(reg)) - Len(Pal))
                    Exit For
                End If
            End If
        Next
    End Sub
End Module
