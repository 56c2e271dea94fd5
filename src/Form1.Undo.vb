' Records and restores undo snapshots of the multi-window media layout. Timer13_Tick compares the
' window grid, checkboxes, points, size mode and per-window player settings against the RollBackA
' arrays. While any of them differs, it calls ChangeFR(1) and keeps ticking; once all match, it
' pushes the RollBack history up one slot, writes the current state into slot 20 and stops itself.
' The undo menu handler reads slot 21 back into the live fields, reloads media whose URL changed,
' refreshes the view, shifts the history down one slot and clears slot 40. Both handlers share
' RollBack and RollBack2 to RollBack5, indexed by slot 0 to 40, window 0 to 18 and field 0 to 29.
Imports System.Web
Imports Ionic.Zip

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Timer13_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer13.Tick

        ' Counts ticks spent in this check; it is reset to 0 only when a snapshot is stored.
        tstTimer13 = tstTimer13 + 1

        ' Ends as the number of the last mismatching check, so only whether it is above 0 matters
        ' here.
        Dim ChangeCnt As Integer = 0

        If RollBackA2(1) <> WnCountX Then ChangeCnt = 1
        If RollBackA2(2) <> WnCountY Then ChangeCnt = 2
        If RollBackA2(3) <> CheckBox3.Checked Then ChangeCnt = 3
        If RollBackA2(4) <> CheckBox2.Checked Then ChangeCnt = 4
        If RollBackA2(5) <> CheckBox4.Checked Then ChangeCnt = 5
        If RollBackA2(6) <> StPoint Then ChangeCnt = 6
        If RollBackA2(7) <> EnPoint Then ChangeCnt = 7
        If RollBackA2(8) <> SetPoint Then ChangeCnt = 8
        If RollBackA2(9) <> SetSizeMode Then ChangeCnt = 9

        ' Fields 0 and 7 are compared with the constant 0, because snapshots always store 0 in
        ' those positions.
        For i = 0 To WnCount
            If RollBackA(i, 0) <> 0 Then ChangeCnt = 9
            If RollBackA(i, 1) <> MediaWn(i).settings.volume Then ChangeCnt = 10
            If RollBackA(i, 2) <> MediaWn(i).settings.mute Then ChangeCnt = 11
            If RollBackA(i, 3) <> MediaStEn(i, 0) Then ChangeCnt = 12
            If RollBackA(i, 4) <> MediaStEn(i, 1) Then ChangeCnt = 13
            If RollBackA(i, 5) <> MediaStEn(i, 2) Then ChangeCnt = 14
            If RollBackA(i, 6) <> ShiftPoint(i) Then ChangeCnt = 15
            If RollBackA(i, 7) <> 0 Then ChangeCnt = 16
            If RollBackA(i, 8) <> HideWin(i) Then ChangeCnt = 17
            If RollBackA(i, 9) <> PlayCtl(i, 3) Then ChangeCnt = 18
            If RollBackA(i, 10) <> PlayCtl(i, 4) Then ChangeCnt = 19
            If RollBackA(i, 11) <> PlayCtl(i, 5) Then ChangeCnt = 20
            If RollBackA(i, 12) <> PlayCtl(i, 6) Then ChangeCnt = 21
            If RollBackA(i, 13) <> PlayCtl(i, 7) Then ChangeCnt = 22
            If RollBackA(i, 14) <> PlayCtl(i, 8) Then ChangeCnt = 23
            If RollBackA(i, 15) <> PlayCtl(i, 9) Then ChangeCnt = 24
            If RollBackA(i, 16) <> PlayCtl(i, 10) Then ChangeCnt = 25
            If RollBackA(i, 17) <> PlayCtl(i, 11) Then ChangeCnt = 26
            If RollBackA(i, 18) <> PlayCtl(i, 12) Then ChangeCnt = 27
            If RollBackA(i, 19) <> PlayCtl(i, 13) Then ChangeCnt = 28
            If RollBackA(i, 20) <> CstWnLoc(i, 0) Then ChangeCnt = 29
            If RollBackA(i, 21) <> CstWnLoc(i, 1) Then ChangeCnt = 30
            If RollBackA(i, 22) <> CstWnLoc(i, 2) Then ChangeCnt = 31
            If RollBackA(i, 23) <> CstWnLoc(i, 3) Then ChangeCnt = 32
            If RollBackA(i, 24) <> CstWnTopMost(i) Then ChangeCnt = 33
            If RollBackA(i, 25) <> MediaWn(i).settings.balance Then ChangeCnt = 34
            If RollBackA3(i) <> MediaWn(i).URL Then ChangeCnt = 35

        Next

        ' Any mismatch leaves the timer enabled, so the comparison repeats on the next tick until
        ' the state matches.
        If ChangeCnt > 0 Then
            ChangeFR(1)
        Else
            If LoadPmpFrag = 1 Then
                上書き保存ToolStripMenuItem.Enabled = True
                Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = True
            End If

            Dim RB3Chk As Integer = 0
            Dim Cci As Integer
            For Cci = 0 To WindowCount
                If RollBack3(20, Cci) <> "" Then
                    RB3Chk = RB3Chk + 1
                End If
            Next Cci

            RB3Chk = 1
            ' RB3Chk is forced to 1 just above, so the shift below runs on every tick that reaches
            ' this branch.
            If RB3Chk > 0 Then
                ' Copies from the top down, slot 39 to 40 first and slot 0 to 1 last, so no slot
                ' is overwritten before it is read. The old slot 40 is dropped, and slot 21 now
                ' holds what slot 20 held.
                For Cci = 0 To 39
                    For Ccj = 0 To 18
                        For Cck = 0 To 29
                            RollBack(39 - Cci + 1, Ccj, Cck) = RollBack(39 - Cci, Ccj, Cck)
                        Next Cck
                        RollBack3(39 - Cci + 1, Ccj) = RollBack3(39 - Cci, Ccj)
                        RollBack4(39 - Cci + 1, Ccj) = RollBack4(39 - Cci, Ccj)
                        RollBack5(39 - Cci + 1, Ccj, 0) = RollBack5(39 - Cci, Ccj, 0)
                        RollBack5(39 - Cci + 1, Ccj, 1) = RollBack5(39 - Cci, Ccj, 1)
                    Next Ccj
                    For Ccj = 0 To 29
                        RollBack2(39 - Cci + 1, Ccj) = RollBack2(39 - Cci, Ccj)
                    Next Ccj
                Next Cci

            End If


            ' Index 0 is set to 1 in every snapshot; undo reads back only indices 1 to 11.
            RollBackAA2(0) = 1
            RollBackAA2(1) = WnCountX
            RollBackAA2(2) = WnCountY
            RollBackAA2(3) = CheckBox3.Checked
            RollBackAA2(4) = CheckBox2.Checked
            RollBackAA2(5) = CheckBox4.Checked
            RollBackAA2(6) = StPoint
            RollBackAA2(7) = EnPoint
            RollBackAA2(8) = SetPoint
            RollBackAA2(9) = SetSizeMode
            RollBackAA2(10) = MainCamX
            RollBackAA2(11) = MainCamY

            For i = 0 To WnCount
                RollBackAA(i, 0) = 0
                RollBackAA(i, 1) = MediaWn(i).settings.volume   'Volume
                RollBackAA(i, 2) = MediaWn(i).settings.mute     'Mute
                RollBackAA(i, 3) = MediaStEn(i, 0)
                RollBackAA(i, 4) = MediaStEn(i, 1)
                RollBackAA(i, 5) = MediaStEn(i, 2)
                RollBackAA(i, 6) = ShiftPoint(i)                'シフト開始位置
                RollBackAA(i, 7) = 0
                RollBackAA(i, 8) = HideWin(i)                   '各ウィンドウ表示状況
                RollBackAA(i, 9) = PlayCtl(i, 3)
                RollBackAA(i, 10) = PlayCtl(i, 4)
                RollBackAA(i, 11) = PlayCtl(i, 5)
                RollBackAA(i, 12) = PlayCtl(i, 6)
                RollBackAA(i, 13) = PlayCtl(i, 7)
                RollBackAA(i, 14) = PlayCtl(i, 8)
                RollBackAA(i, 15) = PlayCtl(i, 9)
                RollBackAA(i, 16) = PlayCtl(i, 10)
                RollBackAA(i, 17) = PlayCtl(i, 11)
                RollBackAA(i, 18) = PlayCtl(i, 12)
                RollBackAA(i, 19) = PlayCtl(i, 13)
                RollBackAA(i, 20) = CstWnLoc(i, 0)
                RollBackAA(i, 21) = CstWnLoc(i, 1)
                RollBackAA(i, 22) = CstWnLoc(i, 2)
                RollBackAA(i, 23) = CstWnLoc(i, 3)
                RollBackAA(i, 24) = CstWnTopMost(i)             '最前面表示
                RollBackAA(i, 25) = MediaWn(i).settings.balance

                RollBackAA3(i) = MediaWn(i).URL

                Dim WkTmp As String
                WkTmp = ""

                Dim Tj As Integer
                ' Stores the 20 start/end pairs as text, each value followed by a comma. For
                ' example, (5,10),(20,30) followed by zero pairs gives "5,10,20,30,0,0,..."; undo
                ' parses this string back.
                For Tj = 0 To 19
                    WkTmp = WkTmp & PlayE(i, Tj, 0) & "," & PlayE(i, Tj, 1) & ","
                Next

                RollBackAA4(i) = WkTmp

                RollBackAA5(i, 0) = ZipPath(i, 0)
                RollBackAA5(i, 1) = ZipPath(i, 1)

            Next


            ' All 30 entries are copied, but only indices 0 to 11 were written above, so higher
            ' entries carry whatever RollBackAA2 already held.
            For i = 0 To 29
                RollBack2(20, i) = RollBackAA2(i)
            Next

            ' Only windows 0 to WnCount are written. Higher windows in slot 20 keep the values the
            ' shift copied, which match slot 21.
            For Ccj = 0 To WnCount
                For Cck = 0 To 29
                    RollBack(20, Ccj, Cck) = RollBackAA(Ccj, Cck)
                Next Cck
                RollBack3(20, Ccj) = RollBackAA3(Ccj)
                RollBack4(20, Ccj) = RollBackAA4(Ccj)

                RollBack5(20, Ccj, 0) = RollBackAA5(Ccj, 0)
                RollBack5(20, Ccj, 1) = RollBackAA5(Ccj, 1)
            Next Ccj

            ' Once the snapshot is stored, ChangeNow is reset and the timer stops itself.
            Call EnableOnOff()
            ChangeNow = 0
            Timer13.Enabled = False
            tstTimer13 = 0
        End If

    End Sub

    ''' <summary>
    ''' Undo restores the snapshot in slot 21, the one taken before the current slot 20, then moves
    ''' every slot down one.
    ''' </summary>
    Private Sub 戻すToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 戻すToolStripMenuItem.Click
        Dim WCnt As Integer
        ' Clears all 18 copy pictures and their indices before the layout changes.
        For WCnt = 0 To 17
            CopyIndex(WCnt) = 0
            If AddCopyPic(WCnt).Visible = True Then AddCopyPic(WCnt).Visible = False
        Next WCnt

        ' BFFrag stays at 1 for the whole restore and is set back to 0 at the end.
        BFFrag = 1

        WnCountX = RollBack2(21, 1)
        WnCountY = RollBack2(21, 2)
        ' The grid size is derived from the stored counts. For example, WnCountX 2 and WnCountY 1
        ' give 3*2-1 = 5, so windows 0 to 5 are restored. A cleared slot gives 0 and 0, so only
        ' window 0 is touched.
        WnCount = (WnCountX + 1) * (WnCountY + 1) - 1
        CheckBox3.Checked = RollBack2(21, 3)
        CheckBox2.Checked = RollBack2(21, 4)
        CheckBox4.Checked = RollBack2(21, 5)
        StPoint = RollBack2(21, 6)
        EnPoint = RollBack2(21, 7)
        SetPoint = RollBack2(21, 8)
        SetSizeMode = RollBack2(21, 9)
        MainCamX = RollBack2(21, 10)
        MainCamY = RollBack2(21, 11)

        Dim i As Integer
        For i = 0 To WnCount
            ' Fields 0 and 7 are never read back, since snapshots always store 0 there.
            MediaWn(i).settings.volume = RollBack(21, i, 1)
            MediaWn(i).settings.mute = RollBack(21, i, 2)
            MediaStEn(i, 0) = RollBack(21, i, 3)
            MediaStEn(i, 1) = RollBack(21, i, 4)
            MediaStEn(i, 2) = RollBack(21, i, 5)
            ShiftPoint(i) = RollBack(21, i, 6)
            HideWin(i) = RollBack(21, i, 8)
            PlayCtl(i, 3) = RollBack(21, i, 9)
            PlayCtl(i, 4) = RollBack(21, i, 10)
            PlayCtl(i, 5) = RollBack(21, i, 11)
            PlayCtl(i, 6) = RollBack(21, i, 12)
            PlayCtl(i, 7) = RollBack(21, i, 13)
            PlayCtl(i, 8) = RollBack(21, i, 14)
            PlayCtl(i, 9) = RollBack(21, i, 15)
            PlayCtl(i, 10) = RollBack(21, i, 16)
            PlayCtl(i, 11) = RollBack(21, i, 17)
            PlayCtl(i, 12) = RollBack(21, i, 18)
            PlayCtl(i, 13) = RollBack(21, i, 19)
            CstWnLoc(i, 0) = RollBack(21, i, 20)
            CstWnLoc(i, 1) = RollBack(21, i, 21)
            CstWnLoc(i, 2) = RollBack(21, i, 22)
            CstWnLoc(i, 3) = RollBack(21, i, 23)
            CstWnTopMost(i) = RollBack(21, i, 24)
            MediaWn(i).settings.balance = RollBack(21, i, 25)

            ' Gives a default for PlayCtl(i,2); the segment loop below overwrites it whenever any
            ' PlayE pair is nonzero.
            PlayCtl(i, 2) = (PlayCtl(i, 12) - PlayCtl(i, 11)) * PlayCtl(i, 13)

            Dim PlayEWk As String
            PlayEWk = RollBack4(21, i)

            ZipPath(i, 0) = RollBack5(21, i, 0)
            ZipPath(i, 1) = RollBack5(21, i, 1)

            Dim SCnt As Integer
            Dim VCnt As Integer
            Dim VNo As Integer
            Dim PECnt As Integer

            SCnt = 1
            VCnt = 0
            VNo = 0

            ' Parses the comma string back into PlayE. Each comma closes a value, VNo alternates
            ' between start and end, and VCnt advances after each end. For example, "5,10,20,30,"
            ' sets pair 0 to (5,10) and pair 1 to (20,30). An empty string leaves PlayE unchanged.
            For PECnt = 1 To Len(PlayEWk)
                If Mid(PlayEWk, PECnt, 1) = "," Then
                    PlayE(i, VCnt, VNo) = Val(Mid(PlayEWk, SCnt, PECnt - SCnt))
                    VNo = 1 - VNo
                    If VNo = 0 Then VCnt = VCnt + 1
                    SCnt = PECnt + 1
                End If
            Next PECnt

            Dim ii As Integer
            ' Builds running totals of segment lengths, with -1 for an all-zero pair. For example,
            ' (5,10),(20,30) give 5, then 5+10 = 15, so PlayCtl(i,2) = 15*PlayCtl(i,13).
            For ii = 0 To 20
                If PlayE(i, ii, 0) = 0 And PlayE(i, ii, 1) = 0 Then
                    PlayESum(i, ii) = -1
                ElseIf ii = 0 Then
                    PlayESum(i, ii) = PlayE(i, ii, 1) - PlayE(i, ii, 0)
                    PlayCtl(i, 2) = PlayESum(i, ii) * PlayCtl(i, 13)
                Else
                    PlayESum(i, ii) = PlayESum(i, ii - 1) + PlayE(i, ii, 1) - PlayE(i, ii, 0)
                    PlayCtl(i, 2) = PlayESum(i, ii) * PlayCtl(i, 13)
                End If
            Next ii

            ' Media is reloaded only when the stored URL differs from the current one. An empty
            ' URL resets the window to the default size and clears its play controls.
            If MediaWn(i).URL <> RollBack3(21, i) Then
                MediaWn(i).URL = RollBack3(21, i)

                Call LoadMov(i, RollBack3(21, i), 0, 0)
                If MediaWn(i).URL = "" Then
                    MediaWn(i).Width = WnDefX
                    MediaWn(i).Height = WnDefY
                    Call PlayCtlCls(i)
                End If

            End If

        Next i

        ' Maps mode 0 to RadioButton2, 1 to RadioButton1 and 2 to RadioButton3; any other value
        ' leaves the radio buttons as they are.
        Select Case SetSizeMode
            Case 0
                RadioButton2.Checked = True
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton3.Checked = True
        End Select

        ' The display is redrawn and resized only after every window's fields are restored.
        Call RollView()
        Call LinePaint()
        Call SetSize()
        Call WnChange()

        Dim wkj As Integer
        ' Shifts every slot down one, slot 1 to 0 first and slot 40 to 39 last. Slot 21 receives
        ' the older snapshot for the next undo, and the state just replaced moves to slot 19.
        For wkj = 0 To 39
            Dim k As Integer
            For k = 0 To 18
                Dim m As Integer
                For m = 0 To 29
                    RollBack(wkj, k, m) = RollBack(wkj + 1, k, m)
                Next m
                RollBack3(wkj, k) = RollBack3(wkj + 1, k)
                RollBack4(wkj, k) = RollBack4(wkj + 1, k)
                RollBack5(wkj, k, 0) = RollBack5(wkj + 1, k, 0)
                RollBack5(wkj, k, 1) = RollBack5(wkj + 1, k, 1)
            Next k
            Dim ki As Integer
            For ki = 0 To 29
                RollBack2(wkj, ki) = RollBack2(wkj + 1, ki)
            Next ki
        Next wkj
        ' Empties the top slot so that repeated undos do not reuse a duplicated entry.
        Dim ci As Integer
        For ci = 0 To 18
            Dim ck As Integer
            For ck = 0 To 29
                RollBack(40, ci, ck) = 0
            Next ck
            RollBack3(40, ci) = ""
            RollBack4(40, ci) = ""
            RollBack5(40, ci, 0) = ""
            RollBack5(40, ci, 1) = ""
        Next ci
        Dim cj As Integer
        For cj = 0 To 29
            RollBack2(40, cj) = 0
        Next cj

        ' Menu states are refreshed before BFFrag is cleared.
        Call EnableOnOff()
        BFFrag = 0

    End Sub

End Class
