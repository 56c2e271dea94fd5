' Handles mouse and drag-and-drop input for a form that holds a grid of up to eighteen media
' player panes. A mouse-down on a pane updates a Ctrl-click copy selection, makes that pane
' current through SelWn and WnChange, and leaves full screen. The CopyIndex flags hold that
' selection and the AddCopyPic markers show it. Dropped files pass through DragEnter, which
' records the mouse button, then DragDrop, which either offers ContextMenuStrip3 for a
' right-dragged .pmp file or hands the paths to PmpDragDrop. Closing this form is cancelled, and
' Form1 is closed instead.
Imports System.ComponentModel

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents AddCopyPic10 As System.Windows.Forms.PictureBox
    Friend WithEvents AddCopyPic11 As System.Windows.Forms.PictureBox
    Friend WithEvents AddCopyPic12 As System.Windows.Forms.PictureBox
    Friend WithEvents AddCopyPic13 As System.Windows.Forms.PictureBox
    Friend WithEvents AddCopyPic14 As System.Windows.Forms.PictureBox
    Friend WithEvents AddCopyPic15 As System.Windows.Forms.PictureBox
    Friend WithEvents AddCopyPic16 As System.Windows.Forms.PictureBox
    Friend WithEvents AddCopyPic17 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents リストアップToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全て選択ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Shared by all eighteen player panes. The pane index comes from sender.tag. Clicks are
    ''' ignored while DontClick is 1 or dropping is disabled.
    ''' </summary>
    Private Sub AxWindowsMediaPlayer1_MouseDownEvent(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_MouseDownEvent) Handles AxWindowsMediaPlayer01.MouseDownEvent, AxWindowsMediaPlayer02.MouseDownEvent, AxWindowsMediaPlayer03.MouseDownEvent, AxWindowsMediaPlayer04.MouseDownEvent, AxWindowsMediaPlayer05.MouseDownEvent, AxWindowsMediaPlayer06.MouseDownEvent, AxWindowsMediaPlayer07.MouseDownEvent, AxWindowsMediaPlayer08.MouseDownEvent, AxWindowsMediaPlayer09.MouseDownEvent, AxWindowsMediaPlayer10.MouseDownEvent, AxWindowsMediaPlayer11.MouseDownEvent, AxWindowsMediaPlayer12.MouseDownEvent, AxWindowsMediaPlayer13.MouseDownEvent, AxWindowsMediaPlayer14.MouseDownEvent, AxWindowsMediaPlayer15.MouseDownEvent, AxWindowsMediaPlayer16.MouseDownEvent, AxWindowsMediaPlayer17.MouseDownEvent, AxWindowsMediaPlayer18.MouseDownEvent
        Dim i As Integer
        Dim CopyCount As Integer
        Dim ChangeStock As Integer
        If DontClick = 1 Then
            Exit Sub
        End If
        If Me.AllowDrop = False Then
            Exit Sub
        End If
        CopyCount = 0
        For i = 0 To 17
            If HideWin(i) = 1 Then
                If CopyIndex(SelWn) = 1 Then
                    CopyCount = CopyCount + 1
                End If
            End If
        Next
        ' The first Ctrl-click also marks the pane that was current before it, so Ctrl-clicking
        ' from pane 2 onto pane 5 selects both. FirstAddSel stops this from repeating on later
        ' Ctrl-clicks until a click without Ctrl resets it.
        If My.Computer.Keyboard.CtrlKeyDown Then
            If FirstAddSel = 0 Then
                AddCopyPic(SelWn).Visible = True
                CopyIndex(SelWn) = 1
            End If
            FirstAddSel = 1
        Else
            FirstAddSel = 0
            ' A left click (nButton 1) always clears the whole copy selection. Other buttons clear
            ' it only when the clicked pane is not already selected, so right-clicking a selected
            ' pane keeps the group.
            If e.nButton = 1 Then
                For i = 0 To 17
                    CopyIndex(i) = 0
                    If AddCopyPic(i).Visible Then
                        AddCopyPic(i).Visible = False
                    End If
                Next
            Else
                If CopyIndex(sender.tag) = 0 Then
                    For i = 0 To 17
                        CopyIndex(i) = 0
                        If AddCopyPic(i).Visible Then
                            AddCopyPic(i).Visible = False
                        End If
                    Next
                End If
            End If
        End If
        ' ChangeFrag is saved here and restored at the end, so any change made to it by the calls
        ' in between is undone.
        ChangeStock = ChangeFrag
        SelWn = sender.tag
        ' SelWn now points to the clicked pane, so a Ctrl-click toggles that pane's membership in
        ' the selection.
        If My.Computer.Keyboard.CtrlKeyDown Then
            If CopyIndex(SelWn) = 1 Then
                AddCopyPic(SelWn).Visible = False
                CopyIndex(SelWn) = 0
            Else
                AddCopyPic(SelWn).Visible = True
                CopyIndex(SelWn) = 1
            End If
        End If

        Form1.PictureBox9.Visible = False
        WnChange()
        ' DrugFrag records the pressed pane, and a single-file drop in PmpDragDrop resets it to 0.
        DrugFrag = SelWn

        If MediaWn(SelWn).fullScreen Then
            MediaWn(SelWn).fullScreen = False
        End If
        ChangeFrag = ChangeStock
    End Sub
    ''' <summary>
    ''' Takes the dropped paths and uses at most the first 18. One .pmp path opens a project, and
    ''' one other path loads into the pane under the cursor and realigns the shared timeline.
    ''' Several paths are sorted by file name and queued into empty panes.
    ''' </summary>
    Public Sub PmpDragDrop(ByVal DragPath() As String)

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim Count As Integer
        Dim Count2 As Integer
        Dim DragMoveEnd As Single
        Dim DragMoveStart As Single
        Dim TagPoint As Integer
        Dim TagSelPoint As Integer
        Dim TagStart As Single
        Dim ShiftMoveMin As Single
        Dim ShiftMoveMax As Single
        Dim SortDrag() As String
        Dim TagString As String
        Dim TagString2 As String

        Count = DragPath.Length
        If Count > 18 Then
            Count = 18
        End If

        If Count = 1 Then
            ' The test compares the last four characters exactly, so ".PMP" in upper case is
            ' treated as a media file.
            If Mid(DragPath(0), Len(DragPath(0)) - 3, 4) = ".pmp" Then
                Call DropPMP(DragPath(0))
            Else


                Call WnChange()

                Dim p As Point
                Dim ptx As Integer
                Dim pty As Integer
                p = Me.PointToClient(Cursor.Position)
                ptx = p.X
                pty = p.Y

                ' Hit-tests the cursor, in client coordinates, against each pane's picture. If the
                ' cursor is over no pane, SelWn keeps the value it already had.
                For i = 0 To WnCount
                    If ptx > PanelPic(i).Left And ptx < PanelPic(i).Left + PanelPic(i).Width Then
                        If pty > PanelPic(i).Top And pty < PanelPic(i).Top + PanelPic(i).Height Then
                            SelWn = i
                            Exit For
                        End If
                    End If
                Next


                ' An empty pane is simply loaded. An occupied pane is reloaded with flag 1, and
                ' the timeline is recomputed only if NotOpenFrag is still 0 after the call.
                If MediaWn(SelWn).URL = "" Then
                    Call LoadMov(SelWn, DragPath(0), 0, 0)
                Else
                    ChangeMovFrag = 1
                    NotOpenFrag = 0
                    Call LoadMov(SelWn, DragPath(0), 1, 0)

                    If NotOpenFrag = 0 Then

                        ' DragMoveEnd becomes the latest end time among the other loaded panes.
                        ' For example, a pane with shift 5 and length 30 ends at 35, and one with
                        ' shift 0 and length 20 ends at 20, so the result is 35.
                        DragMoveEnd = 0
                        For j = 0 To WnCountY
                            For k = 0 To WnCountX
                                TagPoint = j * (WnCountX + 1) + k
                                If MediaWn(TagPoint).URL <> "" Then
                                    If DragMoveEnd < ShiftPoint(TagPoint) + MediaWn(TagPoint).currentMedia.duration And TagPoint <> SelWn Then
                                        DragMoveEnd = ShiftPoint(TagPoint) + MediaWn(TagPoint).currentMedia.duration
                                    End If
                                End If
                            Next
                        Next

                        '***************開始位置の検出*****************

                        DragMoveStart = DragMoveEnd

                        ' Starting from DragMoveEnd, this loop can only lower the value, down to
                        ' the earliest shift among the other loaded panes, which is 0 in the
                        ' example above.
                        For j = 0 To WnCountY
                            For k = 0 To WnCountX
                                TagSelPoint = j * (WnCountX + 1) + k
                                If MediaWn(TagSelPoint).URL <> "" Then
                                    If DragMoveStart > ShiftPoint(TagSelPoint) And TagSelPoint <> SelWn Then
                                        DragMoveStart = ShiftPoint(TagSelPoint)
                                    End If
                                End If
                            Next
                        Next


                        TagStart = DragMoveStart
                        ShiftPoint(SelWn) = StPoint

                        ShiftMoveMin = TagStart
                        ShiftMoveMax = 0

                        For j = 0 To WnCount

                            If MediaWn(j).URL <> "" Then
                                If j <> SelWn Then
                                    If ShiftMoveMin > ShiftPoint(j) Then
                                        ShiftMoveMin = ShiftPoint(j)
                                    End If
                                End If

                                ' AllEn becomes the longest single duration among all loaded
                                ' panes, including the newly loaded one.
                                If ShiftMoveMax < MediaWn(j).currentMedia.duration Then
                                    ShiftMoveMax = MediaWn(j).currentMedia.duration
                                End If

                            End If
                        Next

                        AllEn = ShiftMoveMax

                        '**********開始位置を核とした位置のシフト*********

                        StPoint = StPoint - TagStart
                        ' Points are made relative to the earliest start. EnPoint is clamped to
                        ' the span of the other panes, which is 35 in the example, so an EnPoint
                        ' of 40 becomes 35.
                        EnPoint = EnPoint - TagStart
                        If EnPoint > DragMoveEnd - DragMoveStart Then
                            EnPoint = DragMoveEnd - DragMoveStart
                        End If

                        SetPoint = SetPoint - TagStart
                        ' SetPoint is then held within 0 to EnPoint.
                        If SetPoint > EnPoint Then
                            SetPoint = EnPoint
                        End If

                        If SetPoint < 0 Then
                            SetPoint = 0
                        End If

                        ScrollbarView()

                        ' Both scrollbars return to the start before the lines are redrawn for the
                        ' new timeline.
                        Form1.HScrollBar2.Value = 0
                        HScrollBar1.Value = 0
                        Call LinePaint()
                    End If
                End If

                Call WnChange()
                ChangeFR(0)
                DrugFrag = 0
            End If
        Else
            ' For a multi-file drop, the per-pane queue and Form1's list are cleared first, and
            ' the list is used as a sorter.
            For i = 0 To WindowCount
                DragMov(i) = ""
            Next
            Form1.ListBox1.Items.Clear()

            For i = 0 To Count - 1
                ' Scans backwards for the last slash or backslash and lists the file name after
                ' it, so "C:\v\b.avi" adds "b.avi".
                For j = 0 To Len(DragPath(i)) - 1
                    If Mid(DragPath(i), Len(DragPath(i)) - j, 1) Like "[\/]" Then
                        Form1.ListBox1.Items.Add(Mid(DragPath(i), Len(DragPath(i)) - j + 1, j))
                        Exit For
                    End If
                Next
            Next

            ReDim SortDrag(17)
            ' Turning on Sorted puts the names in alphabetical order. The loop below maps each
            ' sorted name back to its full path, so SortDrag holds the paths in name order. When
            ' names repeat, the first matching path is used.
            Form1.ListBox1.Sorted = True


            For i = 0 To Count - 1
                TagString = Form1.ListBox1.Items.Item(i)
                For j = 0 To Count - 1
                    TagString2 = ""
                    For k = 0 To Len(DragPath(j)) - 1
                        If Mid(DragPath(j), Len(DragPath(j)) - k, 1) Like "[\/]" Then
                            TagString2 = Mid(DragPath(j), Len(DragPath(j)) - k + 1, k)
                            Exit For
                        End If
                    Next
                    If TagString = TagString2 Then
                        SortDrag(i) = DragPath(j)
                        Exit For
                    End If

                Next
            Next

            ' Each path is queued into the first pane that has no URL, no queued path and no
            ' image. Once no such pane is left, the remaining paths are skipped, and LoadMovSum
            ' then loads the queue.
            For i = 0 To (Count - 1)
                Count2 = 0
                For j = 0 To WnCount
                    If MediaWn(j).URL = "" And DragMov(j) = "" And PictureBoxPic(j).ImageLocation = "" Then
                        DragMov(j) = SortDrag(i)
                        Count2 = 1
                        Exit For
                    End If
                Next
                If Count2 = 0 Then
                    Exit For
                End If
            Next

            Call LoadMovSum()
        End If
    End Sub
    Private Sub Form2_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragDrop

        If DropButton = 2 Then
            ' With a right-drag, only a .pmp file as the first item opens the menu at the drop
            ' point. DropStr keeps all the dropped paths for the menu's handlers, and other
            ' right-dropped files are ignored.
            If Mid(e.Data.GetData("FileDrop", False)(0), Len(e.Data.GetData("FileDrop", False)(0)) - 3, 4) = ".pmp" Then
                ContextMenuStrip3.Show(e.X, e.Y)
                DropStr = e.Data.GetData("FileDrop", False)
            End If
        Else
            Call PmpDragDrop(e.Data.GetData("FileDrop", False))
        End If
    End Sub
    Private Sub Form2_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragEnter
        ' A drag with the right button opens the menu for a dropped project.
        If (e.KeyState And 2) = 2 Then DropButton = 2 Else DropButton = 1
        ' Only file-list drops are accepted, and anything else shows the no-drop cursor.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If


    End Sub
    Private Sub Form2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        PictureBox1.Visible = False
        ' Each click on the form's background moves focus between Form1 and this form's Panel1,
        ' with TopForm tracking which side was focused last. The click also hides the cursor and
        ' clears the copy selection.
        If TopForm = 2 Then
            Form1.GroupBox2.Focus()
            TopForm = 1
        Else
            Panel1.Focus()
            TopForm = 2
        End If
        Cursor.Hide()

        Dim i As Integer
        For i = 0 To 17
            CopyIndex(i) = 0
            If AddCopyPic(i).Visible Then
                AddCopyPic(i).Visible = False
            End If
        Next

    End Sub
    Public Sub Form2_closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing

        ' The close is cancelled and Form1 is closed instead, so shutting down always goes through
        ' Form1.
        e.Cancel = True
        Form1.Close()
    End Sub
End Class
