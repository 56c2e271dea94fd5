' Restores editor state from a rollback history, runs a timer-driven sequence that moves loaded
' media files into the PathMovSend folder, and handles the controls that set and snap the
' timeline's start and repeat points. The redo handler reads slot 19 of the RollBack to RollBack5
' arrays into the per-window arrays (MediaWn, PlayCtl, ShiftPoint, PlayE and others). It then
' shifts the whole history by one slot. Timer14 moves through SendMode 0 to 3 over successive
' ticks and hands off to Timer11 at the end. The point handlers share StPoint, EnPoint,
' AllNowPoint and each window's span, ShiftPoint to ShiftPoint + PlayCtl(…, 2), and redraw through
' LinePaint and the scroll bars after changing them.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the copy selection, restores every value from history slot 19, refreshes the layout,
    ''' and then moves the history one slot along.
    ''' </summary>
    Private Sub 進めるToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 進めるToolStripMenuItem.Click
        ' Resets CopyIndex and hides AddCopyPic for indexes 0 to 17 before anything is restored.
        For Index = 0 To 17
            CopyIndex(Index) = 0
            If AddCopyPic(Index).Visible = True Then
                AddCopyPic(Index).Visible = False
            End If
        Next Index


        ' BFFrag stays 1 for the whole restore and returns to 0 only at the end of this handler.
        BFFrag = 1
        WnCountX = RollBack2(19, 1)
        WnCountY = RollBack2(19, 2)
        ' WnCount is the last window index of a grid of (WnCountX + 1) by (WnCountY + 1) windows;
        ' with 1 and 2 it is 2*3-1 = 5.
        WnCount = (WnCountX + 1) * (WnCountY + 1) - 1
        CheckBox3.Checked = RollBack2(19, 3)
        CheckBox2.Checked = RollBack2(19, 4)
        CheckBox4.Checked = RollBack2(19, 5)
        StPoint = RollBack2(19, 6)
        EnPoint = RollBack2(19, 7)
        SetPoint = RollBack2(19, 8)
        SetSizeMode = RollBack2(19, 9)
        MainCamX = RollBack2(19, 10)
        MainCamY = RollBack2(19, 11)

        For WinCount = 0 To WnCount
            ' Each field number of RollBack(19, window, n) is tied to one fixed target, so any
            ' code that fills RollBack has to use the same numbering.
            MediaWn(WinCount).settings.volume = RollBack(19, WinCount, 1)
            MediaWn(WinCount).settings.mute = RollBack(19, WinCount, 2)
            MediaStEn(WinCount, 0) = RollBack(19, WinCount, 3)
            MediaStEn(WinCount, 1) = RollBack(19, WinCount, 4)
            MediaStEn(WinCount, 2) = RollBack(19, WinCount, 5)
            ShiftPoint(WinCount) = RollBack(19, WinCount, 6)
            HideWin(WinCount) = RollBack(19, WinCount, 8)
            PlayCtl(WinCount, 3) = RollBack(19, WinCount, 9)
            PlayCtl(WinCount, 4) = RollBack(19, WinCount, 10)
            PlayCtl(WinCount, 5) = RollBack(19, WinCount, 11)
            PlayCtl(WinCount, 6) = RollBack(19, WinCount, 12)
            PlayCtl(WinCount, 7) = RollBack(19, WinCount, 13)
            PlayCtl(WinCount, 8) = RollBack(19, WinCount, 14)
            PlayCtl(WinCount, 9) = RollBack(19, WinCount, 15)
            PlayCtl(WinCount, 10) = RollBack(19, WinCount, 16)
            PlayCtl(WinCount, 11) = RollBack(19, WinCount, 17)
            PlayCtl(WinCount, 12) = RollBack(19, WinCount, 18)
            PlayCtl(WinCount, 13) = RollBack(19, WinCount, 19)
            CstWnLoc(WinCount, 0) = RollBack(19, WinCount, 20)
            CstWnLoc(WinCount, 1) = RollBack(19, WinCount, 21)
            CstWnLoc(WinCount, 2) = RollBack(19, WinCount, 22)
            CstWnLoc(WinCount, 3) = RollBack(19, WinCount, 23)
            CstWnTopMost(WinCount) = RollBack(19, WinCount, 24)
            MediaWn(WinCount).settings.balance = RollBack(19, WinCount, 25)

            ' The play length is the span from PlayCtl 11 to 12 times the factor in PlayCtl 13; 2
            ' to 12 with a factor of 0.5 gives 5. The PlayE loop below overwrites it when any pair
            ' is non-empty.
            PlayCtl(WinCount, 2) = (PlayCtl(WinCount, 12) - PlayCtl(WinCount, 11)) * PlayCtl(WinCount, 13)

            ' CopyStr holds comma-terminated numbers that are read as start/end pairs into
            ' PlayE(window, pair, 0 or 1); "1,3,5,8," fills the pairs (1,3) and (5,8). Text after
            ' the last comma is never read, and PlayE is not cleared beforehand.
            Dim CopyStr As String = RollBack4(19, WinCount)
            ZipPath(WinCount, 0) = RollBack5(19, WinCount, 0)
            ZipPath(WinCount, 1) = RollBack5(19, WinCount, 1)

            Dim piPrePosition = 1
            Dim piCount = 0
            Dim FrontEnd As Integer = 0
            For piPosition = 1 To Len(CopyStr)

                If Mid(CopyStr, piPosition, 1) = "," Then
                    PlayE(WinCount, piCount, FrontEnd) = Val(Mid(CopyStr, piPrePosition, piPosition - piPrePosition))
                    ' FrontEnd alternates between 0 and 1, so every second value closes a pair and
                    ' advances piCount.
                    FrontEnd = 1 - FrontEnd
                    If FrontEnd = 0 Then piCount = piCount + 1
                    piPrePosition = piPosition + 1
                End If

            Next

            ' For pairs 0 to 20, two zeros mark an empty slot with -1; any other pair adds (end -
            ' start) to a running total. With pairs (1,3) and (5,8) the sums are 2 and 5, and
            ' PlayCtl(…, 2) ends as 5 times PlayCtl 13, taken from the last non-empty pair.
            For Index = 0 To 20
                If PlayE(WinCount, Index, 0) = 0 And PlayE(WinCount, Index, 1) = 0 Then
                    PlayESum(WinCount, Index) = -1
                Else
                    If Index = 0 Then
                        PlayESum(WinCount, Index) = PlayE(WinCount, Index, 1) - PlayE(WinCount, Index, 0)
                        PlayCtl(WinCount, 2) = PlayESum(WinCount, Index) * PlayCtl(WinCount, 13)
                    Else
                        PlayESum(WinCount, Index) = PlayESum(WinCount, Index - 1) + PlayE(WinCount, Index, 1) - PlayE(WinCount, Index, 0)
                        PlayCtl(WinCount, 2) = PlayESum(WinCount, Index) * PlayCtl(WinCount, 13)
                    End If

                End If
            Next

            ' Media is reloaded only when the stored URL differs, so an unchanged window keeps its
            ' current player. If the URL is empty afterwards, PlayCtlCls clears that window's play
            ' controls.
            If MediaWn(WinCount).URL <> RollBack3(19, WinCount) Then
                MediaWn(WinCount).URL = RollBack3(19, WinCount)
                LoadMov(WinCount, RollBack3(19, WinCount), 0, 0)
                If MediaWn(WinCount).URL = "" Then PlayCtlCls(WinCount)
            End If

        Next WinCount

        ' Maps SetSizeMode to a radio button; any value other than 0, 1 or 2 leaves the buttons
        ' unchanged.
        Select Case SetSizeMode
            Case 0
                RadioButton2.Checked = True
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton3.Checked = True
        End Select
        ' Redraw and relayout run only after all per-window values are restored, so they see the
        ' complete state.
        RollView()
        LinePaint()
        SetSize()
        WnChange()

        ' Shifts the history up one slot, copying from the top down (40 from 39, down to 1 from 0)
        ' so that no slot is overwritten before it is read. Slot 19 then holds what was in slot
        ' 18, ready for the next redo.
        For FIndex = 0 To 39
            For WinCount = 0 To 18
                For PlayCtlCount = 0 To 29
                    RollBack(40 - FIndex, WinCount, PlayCtlCount) = RollBack(40 - FIndex - 1, WinCount, PlayCtlCount)
                Next
                RollBack3(40 - FIndex, WinCount) = RollBack3(40 - FIndex - 1, WinCount)
                RollBack4(40 - FIndex, WinCount) = RollBack4(40 - FIndex - 1, WinCount)
                RollBack5(40 - FIndex, WinCount, 0) = RollBack5(40 - FIndex - 1, WinCount, 0)
                RollBack5(40 - FIndex, WinCount, 1) = RollBack5(40 - FIndex - 1, WinCount, 1)
            Next

            For PlayCtlCount = 0 To 29
                RollBack2(40 - FIndex, PlayCtlCount) = RollBack2(40 - FIndex - 1, PlayCtlCount)
            Next
        Next FIndex

        ' Slot 0 is emptied after the shift: numeric fields are set to 0 and string fields are
        ' cleared.
        For WinCount = 0 To 18
            For PlayCtlCount = 0 To 29
                RollBack(0, WinCount, PlayCtlCount) = 0
            Next
            RollBack3(0, WinCount) = ""
            RollBack4(0, WinCount) = ""
            RollBack5(0, WinCount, 0) = ""
            RollBack5(0, WinCount, 1) = ""
        Next WinCount

        For PlayCtlCount = 0 To 29
            RollBack2(0, PlayCtlCount) = 0
        Next PlayCtlCount

        EnableOnOff()


        BFFrag = 0
    End Sub

    ''' <summary>
    ''' Advances a file-send sequence by one step per tick, with SendMode as the state: 0 waits, 1
    ''' moves files, 2 records the new path for each window, 3 finishes.
    ''' </summary>
    Private Sub Timer14_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer14.Tick
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Form2.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Select Case SendMode
            Case 0
                ' Stays in mode 0 while any window from 0 to WindowCount still has a media URL, a
                ' picture location or a ZipPath. Only when all of them are empty does it go on to
                ' mode 1.
                Dim SendCk As Integer = 0
                For WinCount = 0 To WindowCount
                    If MediaWn(WinCount).URL <> "" Or PictureBoxPic(WinCount).ImageLocation <> "" Or ZipPath(WinCount, 0) <> "" Then
                        SendCk = 1
                    End If
                Next
                If SendCk = 1 Then

                Else
                    SendMode = 1

                End If
            Case 1

                ' Moves each PulFileA entry into PathMovSend under the same file name and stops at
                ' the first empty entry. PulFileAAA receives the path the window should use
                ' afterwards.
                For WinCount = 0 To WindowCount
                    If PulFileA(WinCount) <> "" Then
                        Dim LastStr As String = ""
                        Dim LastStr2 As String = ""
                        ' Scans from the end for the last \ or / and keeps only the file name,
                        ' so "C:\a\b.mp4" gives "b.mp4". Without a \ or / LastStr stays empty.
                        For piPos = 0 To Len(PulFileA(WinCount)) - 1
                            If Mid(PulFileA(WinCount), Len(PulFileA(WinCount)) - piPos, 1) Like "[\/]" Then
                                LastStr = Mid(PulFileA(WinCount), Len(PulFileA(WinCount)) - piPos + 1, piPos + 1)
                                Exit For
                            End If
                        Next
                        LastStr2 = IO.Path.Combine(PathMovSend, LastStr)
                        ' When the source and destination are already the same path, only a notice
                        ' is shown, and PulFileAAA for this window is not assigned.
                        If PulFileA(WinCount) = LastStr2 Then
                            ' The timer is stopped while a dialog is open so that further ticks
                            ' cannot rerun this step. Switching TopMost on and off brings the form
                            ' to the front without keeping it on top.
                            Timer14.Enabled = False
                            TopMost = True
                            TopMost = False
                            TopForm = 1
                            MsgBox(LastStr & "は同じ場所に保存されています。")
                            Timer14.Enabled = True
                        Else
                            ' If the destination already exists, Yes deletes it and moves the
                            ' source in. No asks a second question: whether to point the window at
                            ' the existing destination file or keep the source path.
                            If System.IO.File.Exists(LastStr2) = True Then
                                Timer14.Enabled = False
                                TopMost = True
                                TopMost = False
                                TopForm = 1
                                Dim btn As DialogResult = MessageBox.Show("「" & LastStr & "」が送り先にすでに存在します。" & vbCrLf & "上書きしますか？", "確認",
                                                                          MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                                If btn = DialogResult.Yes Then
                                    System.IO.File.Delete(LastStr2)
                                    ' DoEvents lets pending window messages run between the delete
                                    ' and the move.
                                    Application.DoEvents()
                                    System.IO.File.Move(PulFileA(WinCount), LastStr2)
                                    PulFileAAA(WinCount) = LastStr2
                                Else
                                    TopMost = True
                                    TopMost = False
                                    TopForm = 1
                                    Dim btn3 As DialogResult = MessageBox.Show("送り先のファイルに登録先を変更しますか？", "確認",
                                                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                                    If btn3 = DialogResult.Yes Then
                                        PulFileAAA(WinCount) = LastStr2
                                    Else
                                        PulFileAAA(WinCount) = PulFileA(WinCount)
                                    End If

                                End If
                                Timer14.Enabled = True

                            Else
                                System.IO.File.Move(PulFileA(WinCount), LastStr2)
                                PulFileAAA(WinCount) = LastStr2
                            End If

                        End If


                    Else
                        Exit For
                    End If
                Next WinCount

                ' Mode 1 handles all windows within a single tick.
                SendMode = 2

            ' Handles one index, NowMovFrag, per tick from 0 to 17. Before recording a new path it
            ' waits until the previous window, LastMovFrag, is stopped or ready.
            Case 2
                Dim ShowMode As Integer = 0
                If PulFileAA(NowMovFrag) <> "" Then
                    If LastMovFrag = -1 Then
                        ShowMode = 1
                    Else
                        If MediaWn(LastMovFrag).URL <> "" Then
                            If MediaWn(LastMovFrag).playState = WMPLib.WMPPlayState.wmppsStopped Or MediaWn(LastMovFrag).playState = WMPLib.WMPPlayState.wmppsReady Then
                                ShowMode = 1
                            Else
                                ' If that window is still playing, it is stopped. ShowMode stays
                                ' 0, so the Exit Select below skips the increment and the same
                                ' index is retried on the next tick.
                                MediaWn(LastMovFrag).Ctlcontrols.stop()
                            End If
                        Else
                            ' A previous window with no media has its panel hidden and does not
                            ' hold up the sequence.
                            ShowMode = 1
                            PanelPic(LastMovFrag).Visible = False
                        End If
                    End If

                    If ShowMode = 1 Then
                        Dim LastStr As String = ""
                        Dim LastStr2 As String = ""
                        For piPos = 0 To Len(PulFileAA(NowMovFrag)) - 1
                            If Mid(PulFileAA(NowMovFrag), Len(PulFileAA(NowMovFrag)) - piPos, 1) Like "[\/]" Then
                                LastStr = Mid(PulFileAA(NowMovFrag), Len(PulFileAA(NowMovFrag)) - piPos + 1, piPos + 1)
                                Exit For
                            End If
                        Next
                        ' URLKeep receives the destination path, PathMovSend plus the file name,
                        ' and LastMovFrag moves to this index.
                        LastStr2 = IO.Path.Combine(PathMovSend, LastStr)
                        URLKeep(NowMovFrag) = LastStr2
                        LastMovFrag = NowMovFrag
                    Else
                        Exit Select
                    End If


                End If

                ' Progress is NowMovFrag as a percentage of SendStackCount; 3 of 12 gives 25. The
                ' zero check prevents a division by zero.
                If NowMovFrag <= SendStackCount Then
                    If SendStackCount > 0 Then
                        With Form2.ProgressBar1
                            .Value = CInt(NowMovFrag * 100 / SendStackCount)
                        End With
                    End If

                End If


                ' After index 17 the state becomes 3, which runs on the next tick.
                NowMovFrag = NowMovFrag + 1
                If NowMovFrag > 17 Then

                    SendMode = 3
                End If


            ' Stops this timer and hands over: ProgCount and RoteMov are reset, Timer11 starts at
            ' 50 ms, Timer2 is stopped and ChangeFrag is set to 1.
            Case 3
                Timer14.Enabled = False
                Form2.ProgressBar1.Visible = False

                'Form2に移動ゲージある。
                TopForm = 1

                    Form2.CentreProgressBar()

                ProgCount = 0
                RoteMov = 0
                Timer11.Interval = 50
                Timer11.Enabled = True
                Timer2.Enabled = False
                ChangeFrag = 1

                ' The overwrite-save menus on both forms are enabled only when the project name
                ' differs from DefaultFileName.
                If NowFileName <> DefaultFileName Then
                    上書き保存ToolStripMenuItem.Enabled = True
                    Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = True
                End If

                TopMost = True
                TopMost = False
        End Select
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub


    Private Sub Button8_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Button8.PreviewKeyDown

    End Sub

    Private Sub Button9_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Button9.PreviewKeyDown

    End Sub

    Private Sub Button7_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Button7.PreviewKeyDown

    End Sub

    ''' <summary>
    ''' Moves the start point to the playhead, but only when the selected window has media and
    ''' HideWin = 1. With exactly one loaded window, StPoint simply takes AllNowPoint.
    ''' </summary>
    Public Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If MediaWn(SelWn).URL <> "" And HideWin(SelWn) = 1 Then
            Dim piWindow = 0
            For WinCount = 0 To WindowCount
                If MediaWn(WinCount).URL <> "" Then
                    piWindow = piWindow + 1
                End If
            Next WinCount

            If piWindow = 1 Then
                StPoint = AllNowPoint
            Else
                ' Acts only when the playhead lies strictly inside the selected window's span. The
                ' argument is StPoint minus the playhead's offset into the clip: StPoint 10,
                ' ShiftPoint 4 and AllNowPoint 7 give an offset of 3 and an argument of 7, the
                ' shift at which that offset falls on StPoint.
                If ShiftPoint(SelWn) < AllNowPoint And PlayCtl(SelWn, 2) + ShiftPoint(SelWn) > AllNowPoint Then
                    GotSlide = 1
                    SlideMov(StPoint - (AllNowPoint - ShiftPoint(SelWn)))
                End If

            End If
            LinePaint()
            ScrollbarView()
            ChangeFR(0)
            ' TimeShift is 0 when CheckBox5 is checked; in that case the playhead jumps to the new
            ' start, and otherwise it stays where it was.
            If TimeShift = 0 Then
                AllNowPoint = StPoint
            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows a hint for the button in Label3; the matching MouseLeave handler resets the label to
    ''' "-".
    ''' </summary>
    Private Sub Button12_MouseEnter(sender As Object, e As EventArgs) Handles Button12.MouseEnter
        Label3.Text = "今の位置をスタートに移動します。"
    End Sub

    Private Sub Button12_MouseLeave(sender As Object, e As EventArgs) Handles Button12.MouseLeave
        Label3.Text = "-"
    End Sub

    ''' <summary>
    ''' Mirrors Button12_Click for EnPoint. With one loaded window, EnPoint takes the playhead
    ''' directly; otherwise the selected window is slid so that the playhead's offset lands on
    ''' EnPoint.
    ''' </summary>
    Public Sub Button13_Click_1(sender As Object, e As EventArgs) Handles Button13.Click
        If MediaWn(SelWn).URL <> "" And HideWin(SelWn) = 1 Then
            Dim piWindow = 0
            For WinCount = 0 To WindowCount
                If MediaWn(WinCount).URL <> "" Then
                    piWindow = piWindow + 1
                End If
            Next WinCount

            If piWindow = 1 Then
                EnPoint = AllNowPoint
            Else
                If ShiftPoint(SelWn) < AllNowPoint And PlayCtl(SelWn, 2) + ShiftPoint(SelWn) > AllNowPoint Then
                    GotSlide = 1
                    SlideMov(EnPoint - (AllNowPoint - ShiftPoint(SelWn)))
                End If


            End If
            LinePaint()
            ScrollbarView()
            ChangeFR(0)
            If TimeShift = 0 Then
                AllNowPoint = EnPoint
            End If

        End If

    End Sub

    Private Sub Button13_MouseEnter(sender As Object, e As EventArgs) Handles Button13.MouseEnter
        Label3.Text = "今の位置をリピートに移動します。"
    End Sub

    Private Sub Button13_MouseLeave(sender As Object, e As EventArgs) Handles Button13.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub Button12_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Button12.PreviewKeyDown

    End Sub

    Private Sub Button13_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Button13.PreviewKeyDown

    End Sub


    ''' <summary>
    ''' Snaps one marker to the nearest clip edge. A click (CntxLocX) in the right half of
    ''' PictureBox5 moves EnPoint, and one in the left half moves StPoint.
    ''' </summary>
    Private Sub PictureBox5_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox5.DoubleClick
        Dim MoveJump As Integer = 1
        If MoveJump = 1 Then
            SelCotX = 0


            If CntxLocX > PictureBox5.Width / 2 Then
                SelCotX = 1
            End If

            Dim CompPoint(1) As Single
            If SelCotX = 1 Then

                ' CompPoint(0) becomes the smallest clip end (ShiftPoint + PlayCtl(…, 2)) at or
                ' above EnPoint, starting from AllEn. An exact match ends the search at once.
                Dim SellCount = AllEn
                For WinCount = 0 To WindowCount
                    If MediaWn(WinCount).URL <> "" Then
                        If EnPoint = (ShiftPoint(WinCount) + PlayCtl(WinCount, 2)) Then
                            SellCount = ShiftPoint(WinCount) + PlayCtl(WinCount, 2)
                            Exit For
                        ElseIf EnPoint < (ShiftPoint(WinCount) + PlayCtl(WinCount, 2)) Then
                            If SellCount >= (ShiftPoint(WinCount) + PlayCtl(WinCount, 2)) Then
                                SellCount = ShiftPoint(WinCount) + PlayCtl(WinCount, 2)
                            End If
                        End If
                    End If
                Next
                CompPoint(0) = SellCount


                ' CompPoint(1) becomes the largest clip end below EnPoint, starting from StPoint.
                SellCount = StPoint
                For WinCount = 0 To WindowCount
                    If MediaWn(WinCount).URL <> "" Then
                        If EnPoint = (ShiftPoint(WinCount) + PlayCtl(WinCount, 2)) Then
                            SellCount = ShiftPoint(WinCount) + PlayCtl(WinCount, 2)
                            Exit For
                        ElseIf EnPoint > (ShiftPoint(WinCount) + PlayCtl(WinCount, 2)) Then

                            If SellCount <= (ShiftPoint(WinCount) + PlayCtl(WinCount, 2)) Then
                                SellCount = ShiftPoint(WinCount) + PlayCtl(WinCount, 2)
                            End If
                        End If
                    End If
                Next

                CompPoint(1) = SellCount

                ' EnPoint takes the closer candidate, and a tie goes to CompPoint(0). With clip
                ' ends at 20 and 50 and EnPoint at 30, the candidates are 50 and 20; the distances
                ' are 20 and 10, so EnPoint becomes 20.
                If Math.Abs(CompPoint(0) - EnPoint) > Math.Abs(CompPoint(1) - EnPoint) Then
                    EnPoint = CompPoint(1)
                Else
                    EnPoint = CompPoint(0)
                End If

            Else
                ' The left half mirrors this with clip starts. CompPoint(0) is the largest
                ' ShiftPoint at or below StPoint, starting from 0; CompPoint(1) is the smallest
                ' above it, starting from EnPoint. StPoint takes the nearer one.
                Dim SellCount As Single = 0
                For WinCount = 0 To WindowCount
                    If MediaWn(WinCount).URL <> "" Then
                        If StPoint = (ShiftPoint(WinCount)) Then
                            SellCount = ShiftPoint(WinCount)
                            Exit For
                        ElseIf StPoint > (ShiftPoint(WinCount)) Then
                            If SellCount <= (ShiftPoint(WinCount)) Then
                                SellCount = ShiftPoint(WinCount)
                            End If
                        End If
                    End If
                Next
                CompPoint(0) = SellCount


                SellCount = EnPoint
                For WinCount = 0 To WindowCount
                    If MediaWn(WinCount).URL <> "" Then

                        If StPoint = (ShiftPoint(WinCount)) Then
                            SellCount = ShiftPoint(WinCount)
                            Exit For
                        ElseIf StPoint < (ShiftPoint(WinCount)) Then
                            If SellCount >= (ShiftPoint(WinCount)) Then
                                SellCount = ShiftPoint(WinCount)
                            End If
                        End If


                    End If
                Next
                CompPoint(1) = SellCount
                If Math.Abs(CompPoint(0) - StPoint) > Math.Abs(CompPoint(1) - StPoint) Then
                    StPoint = CompPoint(1)
                Else
                    StPoint = CompPoint(0)
                End If

            End If

            ' The scroll value scales EnPoint by (Maximum - LargeChange + 1) / (AllEn - AllSt);
            ' with 1000, 10, a range of 200 and EnPoint 50 it is 247.75, rounded on assignment.
            ' The update is skipped when the result is not below Maximum. PictureBox4 is placed 31
            ' pixels in plus EnPoint's share of ClientSize.Width - 69, and PictureBox5 is resized
            ' to span the two markers.
            If HScrollBar6.Maximum > EnPoint * (HScrollBar6.Maximum - HScrollBar6.LargeChange + 1) / (AllEn - AllSt) Then
                HScrollBar6.Value = EnPoint * (HScrollBar6.Maximum - HScrollBar6.LargeChange + 1) / (AllEn - AllSt)
                PictureBox4.Left = 31 + (ClientSize.Width - 69) * EnPoint / (AllEn - AllSt)
                PictureBox5.Width = PictureBox4.Left - PictureBox2.Left + 1
            End If

            ' Does the same for StPoint with HScrollBar3 and PictureBox2, and moves the left edge
            ' of PictureBox5 to PictureBox2.
            If HScrollBar3.Maximum > StPoint * (HScrollBar3.Maximum - HScrollBar3.LargeChange + 1) / (AllEn - AllSt) Then
                HScrollBar3.Value = StPoint * (HScrollBar3.Maximum - HScrollBar3.LargeChange + 1) / (AllEn - AllSt)
                PictureBox2.Left = 31 + (ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
                PictureBox5.Left = PictureBox2.Left
                PictureBox5.Width = PictureBox4.Left - PictureBox2.Left + 1
            End If
        Else
            Form2.TopMost = True
            Form2.TopMost = False
            TopForm = 2
        End If

    End Sub

    ''' <summary>
    ''' Checked gives TimeShift 0, which Button12_Click and Button13_Click_1 read when deciding
    ''' whether to move the playhead to the new point.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            TimeShift = 0
        Else
            TimeShift = 1
        End If
    End Sub

    ''' <summary>
    ''' Shows a hint for CheckBox5 in Label3.
    ''' </summary>
    Private Sub CheckBox5_MouseEnter(sender As Object, e As EventArgs) Handles CheckBox5.MouseEnter

        Label3.Text = "チェックを入れるとコントロールへシフトした際にシフトした動画の再生位置を保持します。"


    End Sub


    ''' <summary>
    ''' Focus on GroupBox2 sets TopForm to 1, the same value the handlers above set when they bring
    ''' this form to the front.
    ''' </summary>
    Private Sub GroupBox2_GotFocus(sender As Object, e As EventArgs) Handles GroupBox2.GotFocus
        TopForm = 1
    End Sub

End Class
