Partial Module Module1

    Public KeyLock As Integer
    Public SetSizeMode As Integer
    Public MuteSw() As Integer
    Public strReg() As String
    Public HideKeep() As Integer
    Public PlayE(,,) As Single 'プレイリスト保存用 'x:窓番号 y:プレイリストNo z:再生位置の記憶
    Public CstWnTopMost() As Integer 'z順序

    Public Sub SavePMP(ByVal Path As String)
        Dim i As Integer
        Dim EachWn As Integer
        Dim wx As Integer
        Dim wy As Integer
        If KeyLock = 1 Then
            ' Only the 2×1 layout (WnCountX = 1, WnCountY = 0) passes here.
            If WnCountX = 1 And WnCountY = 0 Then
            Else
                Form2.TopMost = True
                Form2.TopMost = False
                TopForm = 2
                MsgBox("無償版では画面数２×１以外のプロジェクトファイルは保存できません")
                Exit Sub
            End If
        End If
        ' The file is written in code page 932 and replaces any existing file.
        Dim fs As New System.IO.StreamWriter(Path, False, System.Text.Encoding.GetEncoding(932))
        fs.WriteLine("!Root")
        fs.WriteLine("Version=" & AppVersion)
        ' Counts are held zero-based and written one-based.
        fs.WriteLine("WnCountX=" & WnCountX + 1)
        '5_20以降
        fs.WriteLine("WnCountY=" & WnCountY + 1)
        fs.WriteLine("STPoint=" & StPoint)
        fs.WriteLine("EnPoint=" & EnPoint)
        fs.WriteLine("RepeatMode=" & Form1.CheckBox3.Checked)
        fs.WriteLine("AutoHideMode=" & Form1.CheckBox4.Checked)
        If Form1.CheckBox4.Checked = True Then
            ' With auto-hide on, HideWin is overwritten from HideKeep, so saving also changes the
            ' live state.
            For EachWn = 0 To WindowCount
                HideWin(EachWn) = HideKeep(EachWn)
            Next
        End If
        Dim strHide As String = ""
        For i = 0 To WindowCount
            ' Str gives a leading sign position, so only one digit per pane is kept.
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
        ' The parity must be written before the pane sections, so this first pass only sums
        ' ParityA. The second pass below adds to it again, but that total is never written.
        ParityA = 0
        paritystr = ""
        For wy = 0 To WnCountY
            For wx = 0 To WnCountX
                'URL
                EachWn = wy * (WnCountX + 1) + wx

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
        ' This is the rounded absolute sum of every encoded code across all panes, divided by 13.
        ' For example, a sum of 130 is written as 10.
        fs.WriteLine("Parity=" & Math.Round((Math.Abs(ParityA) / 13), 0))
        fs.WriteLine("")
        fs.WriteLine("")
        For wy = 0 To WnCountY
            For wx = 0 To WnCountX
                'URL
                EachWn = wy * (WnCountX + 1) + wx

                Dim Point As Integer
                Dim SamePath As String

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
                Point = 0
                SamePath = ""
                Dim ii As Integer
                ' SamePath is the longest folder prefix, ending at a backslash, that the media URL
                ' shares with the project path. For C:\a\b\m.mp4 and C:\a\p.pmp it is "C:\a\", so
                ' SamePathNo is 5.
                For ii = 0 To Len(MediaWn(EachWn).URL) - 1
                    If (Mid(MediaWn(EachWn).URL, ii + 1, 1) = "\") Then
                        If Mid(MediaWn(EachWn).URL, 1, ii + 1) = Mid(Path, 1, ii + 1) Then
                            SamePath = Mid(Path, 1, ii + 1)
                        Else
                            Exit For
                        End If
                    End If
                Next
                fs.WriteLine("SamePathNo=" & Len(SamePath))
                For ii = 0 To Len(Path) - 1
                    If Mid(Path, Len(Path) - ii, 1) = "\" Then
                        Exit For
                    End If
                Next

                ' ii is the length of the file name after the last backslash. The result is the
                ' length of the project's folder part below SamePath, which is 0 in the example.
                fs.WriteLine("SamePmpPathLast=" & Len(Mid(Path, Len(SamePath) + 1, Len(Path) - Len(SamePath))) - ii)
                For ii = 0 To Len(MediaWn(EachWn).URL) - 1
                    If Mid(MediaWn(EachWn).URL, Len(MediaWn(EachWn).URL) - ii, 1) = "\" Then
                        Exit For
                    End If
                Next

                ' In the same example this gives 2, the length of "b\".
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
                Do
                    ' This writes 21 slots of two values each, ending with a comma.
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
        For ii2 = 0 To Len(Path) - 1
            If Mid(Path, Len(Path) - ii2, 1) = "\" Then
                cutbacklen = ii2
                ' Setting the loop variable to its end value stops the loop at the last backslash.
                ' For C:\a\p.pmp the name is p.pmp, and with no backslash it is empty.
                ii2 = Len(Path) - 1
            End If
        Next
        NowFileName = Mid(Path, Len(Path) - cutbacklen + 1, cutbacklen)
        Form2.Text = AppName & AppNameBut & " [" & NowFileName & "]"
        ChangeFrag = 0
        LoadPmpFrag = 1
        Form1.上書き保存ToolStripMenuItem.Enabled = False
        Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = False
        Form1.保存ToolStripMenuItem.Enabled = True
        Form2.PMPファイルを保存ToolStripMenuItem.Enabled = True
        NowFileRoot = Path
    End Sub


    Public Sub UrlExt(ByVal strUrl As String)

        AnsUrl = ""
        Dim sl As Integer
        For sl = 0 To Len(strUrl) - 1
            ' Mod binds tighter than +, so each code is Asc(char) + (position Mod 10), and & joins
            ' last. For example, "C:" gives "67,59,", always with a trailing comma.
            AnsUrl = AnsUrl & Asc(Mid(strUrl, sl + 1, 1)) + sl Mod 10 & ","
            ParityA = ParityA + Asc(Mid(strUrl, sl + 1, 1)) + sl Mod 10
            paritystr = paritystr & Asc(Mid(strUrl, sl + 1, 1)) + sl & ","
        Next
    End Sub
    Public Sub UrlWide(ByVal strurl As String)
        AnsUrl = ""
        Dim sl As Integer = 0
        Dim stt As Integer
        Dim kk2 As String

        For stt = 0 To Len(strurl) - 1
            kk2 = ""
            Dim sls As Integer
            For sls = stt To Len(strurl) - 1
                If Mid(strurl, sls + 1, 1) = "," Then
                    kk2 = Mid(strurl, stt + 1, sls - stt)
                    ' Moving stt onto the comma lets Next step past it to the next value.
                    stt = sls
                    Exit For
                End If
            Next

            ' This undoes UrlExt, where sl counts values rather than characters. Every value must
            ' be followed by a comma, as UrlExt writes them, or kk2 stays empty.
            AnsUrl = AnsUrl & Chr(Int(kk2) - sl Mod 10)
            ParityA = ParityA + Val(kk2)
            paritystr = paritystr & kk2 & ","
            sl = sl + 1
        Next
    End Sub

    ''' <summary>
    ''' The first entry of strReg(0..200) that starts with Pal and is longer than it wins. "-1"
    ''' means no match, and because matching is by prefix, pass the key with its "=".
    ''' </summary>
    Public Sub LoadPal(ByVal Pal As String)
        AnserPal = "-1"
        Dim reg As Integer
        For reg = 0 To 200
            If Len(strReg(reg)) > Len(Pal) Then
                If Pal = Mid(strReg(reg), 1, Len(Pal)) Then
                    AnserPal = Mid(strReg(reg), Len(Pal) + 1, Len(strReg(reg)) - Len(Pal))
                    Exit For
                End If
            End If
        Next
    End Sub
End Module
