' Keeps the per-window state of a multi-window media player and lays out its windows, from play
' ranges and trim regions to stacking order, undo history and image archives. PlayESumSet turns
' each window's range pairs in PlayE into running totals in PlayESum, which StartPointC then reads
' to map a timeline time into a media position, so it must run after ranges change. ZoomSet and
' PlayCtlCls share the PlayCtl columns (region size 3/4, offset 5/6, extent 8/9, repeat count 13)
' and the window box in CstWnLoc. WnTopMost keeps CstWnTopMost a stacking rank that ZSort and
' ZsortCls read. chkZip and chkPic set flags that ZipListUp and ZipOpen read right after calling
' them, and ClearPmp resets everything before RoteClear records the new baseline.
Option Strict Off
Option Explicit On
Imports System.IO
Partial Module Module1

    ''' <summary>
    ''' One string per window slot; PlayCtlCls empties the slot of the window it resets.
    ''' </summary>
    Public URLKeep() As String
    ''' <summary>
    ''' Per window, 21 running totals of play-range lengths: -1 marks an unused pair, and a used
    ''' total adds that pair's length to the total before it.
    ''' </summary>
    Public PlayESum(,) As Single

    ''' <summary>
    ''' Rebuilds a window's running totals of its play ranges and its length on the timeline, as
    ''' the range editors do: a 0,0 pair is unused (-1), and PlayCtl(Wn, 2) becomes the last total
    ''' times the repeat count.
    ''' </summary>
    Public Sub PlayESumSet(ByVal Wn As Integer)
        For j As Integer = 0 To 20
            ' Example: pairs (10,30), (50,60), then (0,0) give totals 20, 30, -1. A pair that
            ' starts and ends at the same nonzero point still counts, with length 0.
            If PlayE(Wn, j, 0) = 0 And PlayE(Wn, j, 1) = 0 Then
                PlayESum(Wn, j) = -1
            Else
                If j = 0 Then
                    PlayESum(Wn, j) = PlayE(Wn, j, 1) - PlayE(Wn, j, 0)
                Else
                    PlayESum(Wn, j) = PlayESum(Wn, j - 1) + PlayE(Wn, j, 1) - PlayE(Wn, j, 0)
                End If
                ' Rewritten at each used pair, so the last used pair decides it: with repeat count
                ' 2 the example above gives 60. With no used pair the old value stays.
                PlayCtl(Wn, 2) = PlayESum(Wn, j) * PlayCtl(Wn, 13)
            End If
        Next
    End Sub

    Public Sub EnableOnOff()

        Dim RollV As String
        Dim I As Integer
        Dim J As Integer

        ' Column 0 of a RollBack2 row flags a stored snapshot; RoteClear puts the current state in
        ' row 20, so each item follows whether its neighbouring row, 21 or 19, holds one.
        If RollBack2(21, 0) = 1 Then
            Form1.戻すToolStripMenuItem.Enabled = True
        Else
            Form1.戻すToolStripMenuItem.Enabled = False
        End If

        If RollBack2(19, 0) = 1 Then
            Form1.進めるToolStripMenuItem.Enabled = True
        Else
            Form1.進めるToolStripMenuItem.Enabled = False
        End If

        RollV = ""
        For I = 0 To 19
            RollV = RollV & RollBack2(I, 0)
        Next

        RollV = RollV & "(" & RollBack2(20, 0) & ")"

        For J = 21 To 40
            RollV = RollV & RollBack2(J, 0)
        Next

    End Sub

    Public Sub RollView()

        ' A NumericUpDown throws when given a Value outside its Minimum..Maximum, so these points
        ' must already lie in the controls' ranges.
        Form1.NumericUpDown2.Value = StPoint
        Form1.NumericUpDown4.Value = EnPoint
        Form1.NumericUpDown3.Value = SetPoint
        If MediaWn(SelWn).settings.mute = True Then
            Form1.CheckBox1.Checked = True
        Else
            Form1.CheckBox1.Checked = False
        End If

    End Sub

    Public Sub RoteClear()
        Dim A As Integer
        Dim B As Integer
        Dim DD As Integer
        Dim Wn As Integer
        Dim C As Integer


        SlideAllowOn()

        ' Rows 40 down to 1 are wiped (40 - A for A = 0..39); row 0 is left as it is.
        For A = 0 To 39
            For B = 0 To 18
                For C = 0 To 29
                    RollBack(40 - A, B, C) = 0
                Next
                RollBack3(40 - A, B) = ""
                RollBack4(40 - A, B) = ""
                RollBack5(40 - A, B, 0) = ""
                RollBack5(40 - A, B, 1) = ""
            Next
            For C = 0 To 29
                RollBack2(40 - A, C) = 0
            Next
        Next

        ' The current state is gathered first: RollBackAA2 holds the project-wide values with 1 in
        ' column 0 as the used flag, and RollBackAA holds one row per window.
        RollBackAA2(0) = 1
        RollBackAA2(1) = WnCountX
        RollBackAA2(2) = WnCountY
        RollBackAA2(3) = (Form1.CheckBox3.Checked)
        RollBackAA2(4) = (Form1.CheckBox2.Checked)
        RollBackAA2(5) = (Form1.CheckBox4.Checked)
        RollBackAA2(6) = StPoint
        RollBackAA2(7) = EnPoint
        RollBackAA2(8) = SetPoint
        RollBackAA2(9) = SetSizeMode

        For Wn = 0 To WnCount

            RollBackAA(Wn, 0) = 0
            RollBackAA(Wn, 1) = MediaWn(Wn).settings.volume
            RollBackAA(Wn, 2) = (MediaWn(Wn).settings.mute)
            RollBackAA(Wn, 3) = MediaStEn(Wn, 0)
            RollBackAA(Wn, 4) = MediaStEn(Wn, 1)
            RollBackAA(Wn, 5) = MediaStEn(Wn, 2)
            RollBackAA(Wn, 6) = ShiftPoint(Wn)
            RollBackAA(Wn, 7) = 0
            RollBackAA(Wn, 8) = HideWin(Wn)
            RollBackAA(Wn, 9) = PlayCtl(Wn, 3)
            RollBackAA(Wn, 10) = PlayCtl(Wn, 4)
            RollBackAA(Wn, 11) = PlayCtl(Wn, 5)
            RollBackAA(Wn, 12) = PlayCtl(Wn, 6)
            RollBackAA(Wn, 13) = PlayCtl(Wn, 7)
            RollBackAA(Wn, 14) = PlayCtl(Wn, 8)
            RollBackAA(Wn, 15) = PlayCtl(Wn, 9)
            RollBackAA(Wn, 16) = PlayCtl(Wn, 10)
            RollBackAA(Wn, 17) = PlayCtl(Wn, 11)
            RollBackAA(Wn, 18) = PlayCtl(Wn, 12)
            RollBackAA(Wn, 19) = PlayCtl(Wn, 13)
            RollBackAA3(Wn) = MediaWn(Wn).URL
            RollBackAA4(Wn) = ""
            ' Example: with first pairs (10,30) and (0,0) the string starts "10,30,0,0,"; only
            ' pairs 0 to 19 are stored, though PlayE holds 21.
            For DD = 0 To 19
                RollBackAA4(Wn) = RollBackAA4(Wn) & PlayE(Wn, DD, 0) & "," & PlayE(Wn, DD, 1) & ","
            Next
            RollBackAA5(Wn, 0) = ZipPath(Wn, 0)
            RollBackAA5(Wn, 1) = ZipPath(Wn, 1)


        Next

        ' All 30 columns are copied, so columns not set above carry whatever RollBackAA2 and
        ' RollBackAA held before.
        For C = 0 To 29
            RollBack2(20, C) = RollBackAA2(C)
        Next
        For Wn = 0 To WnCount
            For DD = 0 To 29
                RollBack(20, Wn, DD) = RollBackAA(Wn, DD)
            Next
            RollBack3(20, Wn) = RollBackAA3(Wn)
            RollBack4(20, Wn) = RollBackAA4(Wn)
            RollBack5(20, Wn, 0) = RollBackAA5(Wn, 0)
            RollBack5(20, Wn, 1) = RollBackAA5(Wn, 1)
        Next

        ' With only row 20 filled, rows 19 and 21 hold nothing, so both items go off, as
        ' EnableOnOff would also decide.
        Form1.戻すToolStripMenuItem.Enabled = False
        Form1.進めるToolStripMenuItem.Enabled = False

    End Sub

    Public Sub EnableCtl()

        Form1.PictureBox2.Enabled = False
        Form1.PictureBox3.Enabled = False
        Form1.PictureBox4.Enabled = False
        Form1.PictureBox5.Enabled = False

    End Sub

    Public Sub chkPic(ByVal UrlA As String)
        Dim ExtON(10) As String
        Dim ExtD As Integer
        Dim I As Integer
        Dim J As Integer
        Dim hkA As Integer

        ' An empty name leaves ChkPicFlag at its earlier value, as the reset sits inside this
        ' test.
        If UrlA <> "" Then
            ChkPicFlag = 0
            ExtON(0) = "jpg"
            ExtON(1) = "jpeg"
            ExtON(2) = "bmp"
            ExtON(3) = "png"
            ExtON(4) = "-"
            ExtON(5) = "-"
            ExtON(6) = "-"
            ExtON(7) = "-"
            ExtON(8) = "-"
            ExtON(9) = "-"
            ExtON(10) = "-"
            '----------------------------------
            For I = 0 To 10
                ExtD = Len(ExtON(I))
                hkA = 0
                ' An extension longer than the name is passed over, as Mid would get a start
                ' below 1.
                If ExtD > Len(UrlA) Then Continue For
                For J = 0 To ExtD - 1
                    ' This compares the name's tail with each extension, ignoring ASCII letter
                    ' case and not requiring a dot.
                    If Asc(Mid(ExtON(I), J + 1, 1)) = Asc(Mid(UrlA, Len(UrlA) - ExtD + 1 + J, 1)) Or Asc(Mid(ExtON(I), J + 1, 1)) - 32 = Asc(Mid(UrlA, Len(UrlA) - ExtD + 1 + J, 1)) Or Asc(Mid(ExtON(I), J + 1, 1)) = Asc(Mid(UrlA, Len(UrlA) - ExtD + 1 + J, 1)) - 32 Then
                        hkA = hkA + 1
                    End If
                Next
                ' The flag is only ever raised, so one matching extension is enough: "photo.JPG"
                ' matches "jpg" because 'j' (106) minus 32 is 'J' (74).
                If hkA = ExtD Then
                    ChkPicFlag = 1
                End If
            Next
            '------------------------------------
        End If


    End Sub

    Public Sub chkZip(ByVal UrlA As String)
        Dim ExtON(10) As String
        Dim ExtD As Integer
        Dim I As Integer
        Dim J As Integer
        Dim hkA As Integer

        ' Reset before the empty test, so an empty name always gives 0.
        ChkZipFlag = 0

        If UrlA <> "" Then
            ExtON(0) = "-"
            ExtON(1) = "rar"
            ExtON(2) = "zip"
            ExtON(3) = "-"
            ExtON(4) = "-"
            ExtON(5) = "-"
            ExtON(6) = "-"
            ExtON(7) = "-"
            ExtON(8) = "-"
            ExtON(9) = "-"
            ExtON(10) = "-"
            '----------------------------------
            For I = 0 To 10
                ExtD = Len(ExtON(I))
                hkA = 0
                For J = 0 To ExtD - 1
                    If Asc(Mid(ExtON(I), J + 1, 1)) = Asc(Mid(UrlA, Len(UrlA) - ExtD + 1 + J, 1)) Or Asc(Mid(ExtON(I), J + 1, 1)) - 32 = Asc(Mid(UrlA, Len(UrlA) - ExtD + 1 + J, 1)) Or Asc(Mid(ExtON(I), J + 1, 1)) = Asc(Mid(UrlA, Len(UrlA) - ExtD + 1 + J, 1)) - 32 Then
                        hkA = hkA + 1
                    End If
                Next
                If hkA = ExtD Then
                    ' The flag takes the index of the matching entry: 1 for a rar ending, 2 for a
                    ' zip ending, 0 when none matched; ZipListUp and ZipOpen switch on these
                    ' values.
                    ChkZipFlag = I
                End If
            Next
            '------------------------------------
        End If

    End Sub

    Public Sub ZoomSet()

        Dim ZmA As Integer

        With Form6
            ' The region size is first capped at the full extent, then its offset is pulled back
            ' so the region ends at the far edge at most.
            If PlayCtl(SelWn, 3) > PlayCtl(SelWn, 8) Then
                PlayCtl(SelWn, 3) = PlayCtl(SelWn, 8)
                PlayCtl(SelWn, 5) = 0
            End If
            If PlayCtl(SelWn, 4) > PlayCtl(SelWn, 9) Then
                PlayCtl(SelWn, 4) = PlayCtl(SelWn, 9)
                PlayCtl(SelWn, 6) = 0
            End If

            ZmA = 0
            ' ZmA counts the axes where the region reaches the far edge. Example: extent 640x480,
            ' region 640x300 at 0,100: the width reaches 640, giving ZmA = 1, while 300 + 100 =
            ' 400 leaves the height alone.
            If PlayCtl(SelWn, 3) + PlayCtl(SelWn, 5) >= PlayCtl(SelWn, 8) Then
                PlayCtl(SelWn, 5) = PlayCtl(SelWn, 8) - PlayCtl(SelWn, 3)
                ZmA = ZmA + 1
            End If

            If PlayCtl(SelWn, 4) + PlayCtl(SelWn, 6) >= PlayCtl(SelWn, 9) Then
                PlayCtl(SelWn, 6) = PlayCtl(SelWn, 9) - PlayCtl(SelWn, 4)
                ZmA = ZmA + 1
            End If

            If SetSizeMode = 2 Then
                ' In mode 2 the window box is fitted inside TrimDefX by TrimDefY with the region's
                ' aspect. Example: 400x300 against a 640x360 region: 1.33 < 1.78, so the height is
                ' 400 * 360 / 640 = 225 and the width comes back as 400.
                If TrimDefX / TrimDefY < PlayCtl(SelWn, 3) / PlayCtl(SelWn, 4) Then
                    CstWnLoc(SelWn, 3) = TrimDefX * PlayCtl(SelWn, 4) / PlayCtl(SelWn, 3)
                    CstWnLoc(SelWn, 2) = CstWnLoc(SelWn, 3) * PlayCtl(SelWn, 3) / PlayCtl(SelWn, 4)
                Else
                    CstWnLoc(SelWn, 2) = TrimDefY * PlayCtl(SelWn, 3) / PlayCtl(SelWn, 4)
                    CstWnLoc(SelWn, 3) = CstWnLoc(SelWn, 2) * PlayCtl(SelWn, 4) / PlayCtl(SelWn, 3)
                End If
            End If

            PlayCtl(SelWn, 7) = PlayCtl(SelWn, 3)

            ' The region is drawn on PictureBox1 at scale: with extent width 640, PictureBox1 320
            ' wide and a region 320 wide at offset 160, the panel is 160 wide at left 80.
            .Panel1.Width = CInt(PlayCtl(SelWn, 3) * .PictureBox1.Width / PlayCtl(SelWn, 8))
            .Panel1.Height = CInt(PlayCtl(SelWn, 4) * .PictureBox1.Height / PlayCtl(SelWn, 9))
            .Panel1.Left = CInt(PlayCtl(SelWn, 5) * .PictureBox1.Width / PlayCtl(SelWn, 8))
            .Panel1.Top = CInt(PlayCtl(SelWn, 6) * .PictureBox1.Height / PlayCtl(SelWn, 9))

            ' A region touching both far edges, which includes the whole frame, hides the panel.
            If ZmA = 2 Then
                .Panel1.Visible = False
            Else
                .Panel1.Visible = True
            End If
            .PictureBox2.Left = 0 - .Panel1.Left - 2
            .PictureBox2.Top = 0 - .Panel1.Top - 2
            .PictureBox2.Visible = True
            TrimFrag = 0
            .Panel1.Enabled = True
            .PictureBox2.Enabled = True
            SetSize()
            .Cursor = Cursors.Default
            Form4.NumericUpDown1.Value = PlayCtl(SelWn, 3)
            Form4.NumericUpDown2.Value = PlayCtl(SelWn, 4)
        End With

    End Sub

    Public Sub PlayCtlCls(ByVal i As Integer)

        Dim Ab As Integer
        Dim AB1 As Integer
        Dim kv2 As Single
        Dim kv1 As Single

        ' All 21 columns are zeroed first, then the defaults are set: region and extent at the
        ' default window size, and repeat count 1 in column 13, which StartPointC divides by.
        For Ab = 0 To 20
            PlayCtl(i, Ab) = 0
        Next
        PlayCtl(i, 1) = VBTrue
        MediaWn(i).Width = WnDefX
        MediaWn(i).Height = WnDefY
        PlayCtl(i, 3) = WnDefX
        PlayCtl(i, 4) = WnDefY
        PlayCtl(i, 5) = 0
        PlayCtl(i, 6) = 0
        PlayCtl(i, 7) = WnDefX
        PlayCtl(i, 8) = WnDefX
        PlayCtl(i, 9) = WnDefY
        PlayCtl(i, 10) = 0
        PlayCtl(i, 11) = 0
        PlayCtl(i, 12) = 0
        PlayCtl(i, 13) = 1
        URLKeep(i) = ""
        ' Every pair becomes 0,0, which PlayESumSet turns into unused totals.
        For Ab = 0 To 20
            For AB1 = 0 To 1
                PlayE(i, Ab, AB1) = 0
            Next
        Next

        PictureBoxPic(i).ImageLocation = ""
        PictureBoxPic(i).Image = Nothing
        ZipPath(i, 0) = ""
        ZipPath(i, 1) = ""
        CstWnLoc(i, 0) = -1
        CstWnLoc(i, 1) = -1
        kv2 = CstWnLoc(i, 2)
        kv1 = CstWnLoc(i, 3)
        ' The box keeps one side and takes the default aspect on the other. Example: default 4:3
        ' and a box of 400x200: 1.33 < 2, so the height becomes 400 * 3 / 4 = 300.
        If WnDefX / WnDefY < kv2 / kv1 Then
            CstWnLoc(i, 3) = CstWnLoc(i, 2) * WnDefY / WnDefX
        Else
            CstWnLoc(i, 2) = CstWnLoc(i, 3) * WnDefX / WnDefY
        End If

    End Sub

    Public Sub StartPointC(ByVal intInd As Integer, ByVal TimeAt As Single)

        Dim SaSa As Single
        Dim UZ As Integer

        ' With no URL, or no range found, PlayStartTime keeps its previous value.
        If MediaWn(intInd).URL <> "" Then
            ' PlayCtl(intInd, 2) over the repeat count is one pass through all ranges. Mod on
            ' Single values by 0 gives NaN instead of throwing, which the next test replaces with
            ' 0; the result carries the sign of TimeAt - ShiftPoint.
            SaSa = (TimeAt - ShiftPoint(intInd)) Mod (PlayCtl(intInd, 2) / PlayCtl(intInd, 13))
            If PlayCtl(intInd, 2) / PlayCtl(intInd, 13) = 0 Then
                SaSa = 0
            End If
            For UZ = 0 To 20
                ' The first range whose total passes the offset, or the first unused one, holds
                ' it. Example with totals 20, 30 for (10,30),(50,60): offset 15 gives 15 + 10 =
                ' 25, and offset 25 gives 25 - 20 + 50 = 55.
                If PlayESum(intInd, UZ) = -1 Or PlayESum(intInd, UZ) > SaSa Then
                    If UZ = 0 Then
                        PlayStartTime = SaSa + PlayE(intInd, UZ, 0)
                    Else
                        PlayStartTime = SaSa - PlayESum(intInd, UZ - 1) + PlayE(intInd, UZ, 0)
                    End If
                    Exit For
                End If
            Next
        End If

    End Sub

    Public Sub ClearTemp()

    End Sub

    Public Sub WnTopMost(ByVal Sel As Integer)

        Dim SeLA As Integer
        Dim WmA As Integer

        SeLA = Sel

        ' Rank 0 is the front. Windows in front of the chosen one move back one place and those
        ' behind keep theirs, so the ranks stay a permutation: ranks 0,1,2,3 with Sel = 2 become
        ' 1,2,0,3.
        For WmA = 0 To WindowCount
            If WmA <> Sel Then
                If CstWnTopMost(WmA) < CstWnTopMost(SeLA) Then
                    CstWnTopMost(WmA) = CstWnTopMost(WmA) + 1
                End If
            End If
        Next


        CstWnTopMost(Sel) = 0

        SetSize()

    End Sub

    Public Sub ZSort()

        Dim LvA As Integer
        Dim LvB As Integer
        Dim LvC As Integer
        Dim LvD As Integer

        If SetSizeMode = 2 Then
            ' Panels are raised from the highest rank down, so rank 0 ends on top; a window whose
            ' rank is outside 0..WindowCount is never raised.
            For LvA = 0 To WindowCount
                For LvB = 0 To WindowCount
                    If CstWnTopMost(LvB) = WindowCount - LvA Then
                        If LvB = SelWn Then
                            ' PictureBox1 and PictureBox2 are raised just before the selected
                            ' window's panel, so they lie directly under it and above the panels
                            ' behind it.
                            Form2.PictureBox1.BringToFront()
                            Form2.PictureBox2.BringToFront()
                        End If
                        PanelPic(LvB).BringToFront()
                    End If
                Next
            Next
            Form2.Panel1.BringToFront()
            Form2.Panel2.BringToFront()
            Form2.PictureBox4.BringToFront()
            Form2.PictureBox5.BringToFront()
        Else
            ' In the other mode the two picture boxes are raised first, so every window panel
            ' covers them.
            Form2.PictureBox1.BringToFront()
            Form2.PictureBox2.BringToFront()
            For LvC = 0 To WindowCount
                For LvD = 0 To WindowCount
                    If CstWnTopMost(LvD) = WindowCount - LvC Then
                        If LvD = SelWn Then
                        End If
                        PanelPic(LvD).BringToFront()
                    End If
                Next
            Next
            Form2.Panel1.BringToFront()
            Form2.Panel2.BringToFront()
            Form2.PictureBox4.BringToFront()
            Form2.PictureBox5.BringToFront()
        End If

    End Sub

    Public Sub ZsortCls()

        Dim LvA As Integer
        Dim LvB As Integer

        ' Unlike ZSort, PictureBox4 and PictureBox5 also go under the panels here; only Panel1 and
        ' Panel2 end above them.
        Form2.PictureBox1.BringToFront()
        Form2.PictureBox2.BringToFront()
        Form2.PictureBox4.BringToFront()
        Form2.PictureBox5.BringToFront()
        For LvA = 0 To WindowCount
            For LvB = 0 To WindowCount
                If CstWnTopMost(LvB) = WindowCount - LvA Then
                    PanelPic(LvB).BringToFront()
                End If
            Next
        Next

        Form2.Panel1.BringToFront()
        Form2.Panel2.BringToFront()

    End Sub

    Public Sub DefCampas()

        Dim WmA As Integer
        Dim WmB As Integer

        WmA = Screen.PrimaryScreen.Bounds.Height
        WmB = Screen.PrimaryScreen.Bounds.Width

        ' The longer screen side becomes 65535 and the other keeps the screen's aspect: 1920x1080
        ' gives Y = CInt(65535 * 1080 / 1920) = 36863, and a square screen gets 65535 on both.
        If WmB > WmA Then
            MainCamX = 65535
            MainCamY = CInt(MainCamX * WmA / WmB)
        Else
            MainCamY = 65535
            MainCamX = CInt(MainCamY * WmB / WmA)
        End If

    End Sub

    Public Sub ZipListUp(ByVal URL As String, ByVal Sel As Integer)


        ' The message ends empty unless the name ends in rar; any other ending leaves the list
        ' empty without a message.
        ZipZrrMsg = ""

        PicList(Sel).Items.Clear()
        chkZip(URL)
        Select Case ChkZipFlag
            Case 1 'rar
                ZipZrrMsg = "rarファイルへは対応しておりません。"
            Case 2 'zip
                ' Entry names are read as Shift_JIS, and each non-folder entry whose name passes
                ' chkPic is listed by its stored inner path.
                Using myZip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(URL, New Ionic.Zip.ReadOptions With {.Encoding = System.Text.Encoding.GetEncoding("shift_jis")})
                    For Each e As Ionic.Zip.ZipEntry In myZip
                        If e.IsDirectory = False Then

                            chkPic(e.FileName)

                            If ChkPicFlag = 1 Then

                                PicList(Sel).Items.Add(e.FileName)
                            End If

                        End If

                    Next
                End Using
        End Select

    End Sub

    Public Sub ZipOpen(ByVal URL As String, ByVal FileName As String, ByVal Sel As Integer)

        If FileName = "" Then
            MsgBox("Err")
        Else
            chkZip(URL)
            Select Case ChkZipFlag
                Case 1 'rar
                    ZipZrrMsg = "rarファイルへは対応しておりません。"
                Case 2 'zip
                    Using myZip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(URL, New Ionic.Zip.ReadOptions With {.Encoding = System.Text.Encoding.GetEncoding("shift_jis")})
                        Dim e As Ionic.Zip.ZipEntry = myZip(FileName)
                        Dim ExtDir As String = IO.Path.Combine(AppFolder, "exttemp", CStr(Sel))
                        ' The base ends in exactly one separator, so the prefix test cannot accept
                        ' a sibling such as exttemp\10 when Sel is 1.
                        Dim ExtBase As String = Path.GetFullPath(ExtDir).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
                        Dim ExtTarget As String = Path.GetFullPath(Path.Combine(ExtDir, e.FileName))

                        ' GetFullPath resolves any ".." in the entry name, and an entry that would
                        ' land outside the window's folder is not extracted.
                        If ExtTarget.StartsWith(ExtBase, StringComparison.OrdinalIgnoreCase) Then
                            ' An existing file of that name is kept and extraction skipped;
                            ' Extract recreates the entry's inner folders below ExtDir.
                            If System.IO.File.Exists(IO.Path.Combine(AppFolder, "exttemp", CStr(Sel), FileName)) = False Then e.Extract(ExtDir)
                        End If

                    End Using
            End Select
        End If
    End Sub

    Public Sub ClearPmp()

        Dim KsB As Integer
        Dim KsA As Integer
        Dim KsC As Integer
        Dim KsD As Integer
        Dim DD As Integer
        Dim MN As Integer

        Dim Dum1 As Integer

        ' Form2 is hidden, both timers stopped and the windows hidden before their media is
        ' removed, and DoEvents lets pending messages run first.
        Form2.Visible = False

        Form1.Timer3.Enabled = False

        For KsD = 0 To WnCount
            MediaWn(KsD).Visible = False
        Next

        Form1.Timer8.Enabled = False

        Application.DoEvents()

        For KsC = 0 To WnCountY
            For KsB = 0 To WnCountX
                ' Windows are numbered row by row: with WnCountX = 2, giving three columns, row 1
                ' column 0 is window 3.
                KsA = KsC * (WnCountX + 1) + KsB

                RemoveMov(KsA)

                PictureBoxPic(KsA).ImageLocation = ""
                ZipPath(KsA, 0) = ""
                ZipPath(KsA, 1) = ""
                Application.DoEvents()

            Next


        Next

        For MN = 0 To WindowCount
            HideWin(MN) = 1
            For DD = 0 To 3
                CstWnLoc(MN, DD) = -1
            Next
            ' Each rank becomes the window's own index, so window 0 is at the front and the ranks
            ' form a permutation again.
            CstWnTopMost(MN) = MN
            PanelPic(MN).Width = WnDefX
            PanelPic(MN).Height = WnDefY

        Next

        MainCamX = 0
        MainCamY = 0

        ' SetSize reads SetSizeMode, so it runs under mode 1, then mode 2, then the saved mode,
        ' leaving the layout in that mode.
        Dum1 = SetSizeMode
        SetSizeMode = 1
        SetSize()
        SetSizeMode = 2
        SetSize()
        SetSizeMode = Dum1
        SetSize()
        WnChange()
        StPoint = 0
        Form1.NumericUpDown2.Value = 0
        AllNowPoint = -1

        Form1.HScrollBar1.Value = 0
        Form1.HScrollBar2.Value = 0
        Form2.HScrollBar1.Value = 0
        Form1.HScrollBar3.Value = 0
        Form1.HScrollBar6.Value = 0
        Form1.HScrollBar5.Value = 0

        UnViewWn()

        NowFileName = ""
        Form2.Text = AppName & AppNameBut

        StPoint = 0
        SelWn = 0
        ChangeFrag = 0

        LoadPmpFrag = 0
        Form1.上書き保存ToolStripMenuItem.Enabled = False
        Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = False
        Form1.保存ToolStripMenuItem.Enabled = False
        Form2.PMPファイルを保存ToolStripMenuItem.Enabled = False
        LoadPath = ""

        Form2.Visible = True

        ' RoteClear reads Form1's check boxes and the cleared values here to form the new history
        ' row 20.
        RoteClear()
        ArrowLoad = 0  '0=通常 1=Pmp読込中
        EnableStop()
        Form2.AllowDrop = True
        Form1.Enabled = True
        Form2.Enabled = True
        ArrowLoad = 0

        Form1.Cursor = Cursors.Default
        Form2.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens a file, folder or address with the program the system gives for it, and says so when
    ''' it cannot be opened.
    ''' </summary>
    Public Sub OpenWithShell(ByVal target As String)
        Try
            System.Diagnostics.Process.Start(target)
        Catch ex As Exception
            MsgBox("開く事ができませんでした")
        End Try
    End Sub
End Module
