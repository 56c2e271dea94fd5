' Handles the timeline's three markers: start (PictureBox2, StPoint), end (PictureBox4, EnPoint)
' and set point (PictureBox3, SetPoint), plus the range bar PictureBox5 that spans from start to
' end. Markers move in two ways: menu commands that snap them to values from each loaded window,
' and drags that move the proxy PictureBox7 and commit on release. A drag needs MouseDown first,
' because it sets ConMouseMode and ConMouseD. MouseMove acts only while that mode matches, and
' MouseUp converts the proxy's pixel back to time and resets the mode to 0. The rest picks the
' size mode and renames the file behind the selected window.
Imports AxWMPLib
Imports System.Security.Cryptography
Imports System.IO
Imports Ionic.Zip

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the end marker to the nearest sum ShiftPoint(i) + PlayCtl(i, 2) that lies after
    ''' EnPoint, checking only windows whose MediaWn has a URL. When no sum is after it, EnPoint
    ''' becomes AllEn. For example, EnPoint 30 with sums 20, 45 and 60 gives 45.
    ''' </summary>
    Public Sub 右にシークToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 右にシークToolStripMenuItem.Click
        Dim EnTemp As Single = AllEn
        Dim i As Integer
        For i = 0 To WindowCount
            If MediaWn(i).URL <> "" Then
                If EnPoint < ShiftPoint(i) + PlayCtl(i, 2) Then
                    If EnTemp > ShiftPoint(i) + PlayCtl(i, 2) Then
                        EnTemp = ShiftPoint(i) + PlayCtl(i, 2)
                    End If
                End If
            End If
        Next
        EnPoint = EnTemp
        ' The marker and scrollbar move only while the scrollbar value stays below Maximum, but
        ' EnPoint has already changed either way. The value is t * (Maximum - LargeChange + 1) /
        ' (AllEn - AllSt). With Maximum 1009, LargeChange 10, a range of 200 and EnPoint 50, it is
        ' 250.
        If HScrollBar6.Maximum > EnPoint * (HScrollBar6.Maximum - HScrollBar6.LargeChange + 1) / (AllEn - AllSt) Then
            HScrollBar6.Value = EnPoint * (HScrollBar6.Maximum - HScrollBar6.LargeChange + 1) / (AllEn - AllSt)
            ' Time maps to pixels as 31 + (ClientSize.Width - 69) * t / (AllEn - AllSt), which
            ' leaves a 31 px margin on the left and 38 px on the right. A width of 869, a range of
            ' 200 and t 50 give 231. The MouseUp handlers apply the inverse of this.
            PictureBox4.Left = 31 + (ClientSize.Width - 69) * EnPoint / (AllEn - AllSt)
            ' The range bar runs from the start marker's Left to the end marker's Left, both ends
            ' included.
            PictureBox5.Width = PictureBox4.Left - PictureBox2.Left + 1
        End If
        ChangeFR(1)
    End Sub
    ''' <summary>
    ''' Moves the end marker to the largest sum ShiftPoint(i) + PlayCtl(i, 2) that lies before
    ''' EnPoint, and to StPoint when none does. EnPoint 50 with sums 20, 45 and 60 gives 45.
    ''' </summary>
    Public Sub 左に移動ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 左に移動ToolStripMenuItem.Click
        Dim EnTemp As Single = StPoint
        Dim i As Integer
        For i = 0 To WindowCount
            If MediaWn(i).URL <> "" Then
                If EnPoint > ShiftPoint(i) + PlayCtl(i, 2) Then
                    If EnTemp < ShiftPoint(i) + PlayCtl(i, 2) Then
                        EnTemp = ShiftPoint(i) + PlayCtl(i, 2)
                    End If
                End If
            End If
        Next
        EnPoint = EnTemp
        If HScrollBar6.Maximum > EnPoint * (HScrollBar6.Maximum - HScrollBar6.LargeChange + 1) / (AllEn - AllSt) Then
            HScrollBar6.Value = EnPoint * (HScrollBar6.Maximum - HScrollBar6.LargeChange + 1) / (AllEn - AllSt)
            PictureBox4.Left = 31 + (ClientSize.Width - 69) * EnPoint / (AllEn - AllSt)
            PictureBox5.Width = PictureBox4.Left - PictureBox2.Left + 1
        End If
        ChangeFR(1)
    End Sub
    ''' <summary>
    ''' Moves the start marker to the largest ShiftPoint(i) below StPoint, over windows with a URL,
    ''' or to 0 when none is below it. StPoint 25 with shifts 0, 10 and 40 gives 10.
    ''' </summary>
    Public Sub 右へ移動ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 右へ移動ToolStripMenuItem.Click
        Dim StTemp As Single = 0
        Dim i As Integer
        For i = 0 To WindowCount
            If MediaWn(i).URL <> "" Then
                If StPoint > ShiftPoint(i) Then
                    If StTemp < ShiftPoint(i) Then
                        StTemp = ShiftPoint(i)
                    End If
                End If
            End If
        Next
        StPoint = StTemp
        If HScrollBar3.Maximum > StPoint * (HScrollBar3.Maximum - HScrollBar3.LargeChange + 1) / (AllEn - AllSt) Then
            HScrollBar3.Value = StPoint * (HScrollBar3.Maximum - HScrollBar3.LargeChange + 1) / (AllEn - AllSt)
            PictureBox2.Left = 31 + (ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
            ' The bar's left edge follows the start marker, and its width is recomputed so the
            ' right edge stays on the end marker.
            PictureBox5.Left = PictureBox2.Left
            PictureBox5.Width = PictureBox4.Left - PictureBox2.Left + 1
        End If
        ChangeFR(1)
    End Sub
    ''' <summary>
    ''' Moves the start marker to the smallest ShiftPoint(i) above StPoint, capped at EnPoint.
    ''' StPoint 25 with shifts 0, 10 and 40 gives 40, or 35 if EnPoint is 35.
    ''' </summary>
    Public Sub 左へ移動ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 左へ移動ToolStripMenuItem.Click
        Dim StTemp As Single = EnPoint
        Dim i As Integer
        For i = 0 To WindowCount
            If MediaWn(i).URL <> "" Then
                If StPoint < ShiftPoint(i) Then
                    If StTemp > ShiftPoint(i) Then
                        StTemp = ShiftPoint(i)
                    End If
                End If
            End If
        Next
        StPoint = StTemp
        If HScrollBar3.Maximum > StPoint * (HScrollBar3.Maximum - HScrollBar3.LargeChange + 1) / (AllEn - AllSt) Then
            HScrollBar3.Value = StPoint * (HScrollBar3.Maximum - HScrollBar3.LargeChange + 1) / (AllEn - AllSt)
            PictureBox2.Left = 31 + (ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
            PictureBox5.Left = PictureBox2.Left
            PictureBox5.Width = PictureBox4.Left - PictureBox2.Left + 1
        End If
        ChangeFR(1)
    End Sub
    ''' <summary>
    ''' SelCotX chooses which marker the shared menu items act on: 1 (end) when the last pointer X
    ''' over the range bar, held in CntxLocX, is past half the bar's width, and 0 (start) otherwise.
    ''' A bar 120 wide with X at 70 gives 1.
    ''' </summary>
    Private Sub ContextMenuStrip4_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip4.Opening
        SelCotX = 0
        If CntxLocX > PictureBox5.Width / 2 Then
            SelCotX = 1
        End If
    End Sub
    Private Sub PictureBox5_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseEnter
    End Sub
    Private Sub PictureBox5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseMove
        CntxLocX = e.X
    End Sub
    ''' <summary>
    ''' In the right half this pushes the end later; in the left half it pushes the start earlier.
    ''' </summary>
    Private Sub 広げるToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If SelCotX = 1 Then
            右にシークToolStripMenuItem_Click(sender, e)
        Else
            右へ移動ToolStripMenuItem_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' In the right half this pulls the end earlier; in the left half it pulls the start later.
    ''' </summary>
    Private Sub 狭めるToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If SelCotX = 1 Then
            左に移動ToolStripMenuItem_Click(sender, e)
        Else
            左へ移動ToolStripMenuItem_Click(sender, e)
        End If
    End Sub
    Private Sub PrBar15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrBar15.Click
    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
    End Sub
    Private Sub PictureBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseDown
        ' ConMouseD is the grab offset. e.X is relative to PictureBox4, which stays in place
        ' while dragging. So MovePoint - ConMouseD later equals the original Left plus the mouse
        ' travel. PictureBox7 is the visible proxy that actually moves. The pressed marker is not
        ' hidden: under Mono hiding it would end the pointer grab, and no MouseUp would come.
        ConMouseD = e.X - PictureBox4.Left
        With PictureBox7
            .Left = PictureBox4.Left
            .Top = PictureBox4.Top
            .Visible = True
            .Enabled = True
        End With
        ' Mode 3 marks an end-marker drag. Each marker's MouseMove acts only in its own mode.
        ConMouseMode = 3
        ' ConD holds the marker Left recorded at the previous press. A new press while a marker
        ' sits at that Left sets conDCount to 2, which MouseUp treats as a double press if the
        ' proxy did not move. ConD is shared by all three markers, so a press on another marker at
        ' the same Left also counts.
        If PictureBox4.Left = ConD Then
            conDCount = 2
        Else
            conDCount = 1
            ConD = PictureBox4.Left
        End If
    End Sub
    Private Sub PictureBox4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseMove
        If ConMouseMode <> 0 Then
            Dim MovePoint As Single
            MovePoint = e.X
            If ConMouseMode = 3 Then
                ' Converts the proxy's Left back to time. Past AllEn, MovePoint is reset so the
                ' Left lands exactly on AllEn's pixel.
                If (MovePoint - ConMouseD - 31) * (AllEn - AllSt) / (ClientSize.Width - 69) > AllEn Then
                    MovePoint = 31 + (ClientSize.Width - 69) * AllEn / (AllEn - AllSt) + ConMouseD
                End If
                ' The end marker cannot be dragged left of the start marker.
                If MovePoint - ConMouseD < PictureBox2.Left Then
                    MovePoint = PictureBox2.Left + ConMouseD
                End If
                With PictureBox7
                    .Left = MovePoint - ConMouseD
                    .Top = PictureBox4.Top
                    .BringToFront()
                    .Enabled = False
                End With
                ' The range bar stretches with the proxy during the drag, while the real end
                ' marker keeps its place until release.
                PictureBox5.Width = PictureBox7.Left - PictureBox5.Left
            End If
        End If
    End Sub
    Private Sub PictureBox4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseUp
        If ConMouseMode = 3 Then
            ' A repeated press without a drag goes to the range bar's double-click handler, with
            ' CntxLocX set to the bar's full width, which is its right end.
            If conDCount = 2 And PictureBox7.Left = ConD Then
                CntxLocX = PictureBox5.Width
                PictureBox5_DoubleClick(sender, e)
                conDCount = 0
            Else
                PictureBox5.Width = PictureBox7.Left - PictureBox5.Left
                ' Inverse mapping: time = (Left - 31) * (AllEn - AllSt) / (ClientSize.Width - 69).
                ' Left 231 with width 869 and a range of 200 gives 50.
                EnPoint = (PictureBox7.Left - 31) * (AllEn - AllSt) / (ClientSize.Width - 69)
                ' The numeric box shows the value rounded to one decimal place.
                NumericUpDown4.Value = Math.Round(EnPoint, 1)
                ' The marker is repositioned from the committed EnPoint, so the marker, the
                ' scrollbar and the value all agree.
                PictureBox4.Left = 31 + (ClientSize.Width - 69) * EnPoint / (AllEn - AllSt)
                HScrollBar6.Value = EnPoint * (HScrollBar6.Maximum - HScrollBar6.LargeChange + 1) / (AllEn - AllSt)
            End If
        End If
        ' Runs after every release, whatever the mode: the proxy is hidden, the mode is cleared
        ' and ChangeFR(1) is called.
        PictureBox4.Visible = True
        PictureBox7.Visible = False
        ConMouseMode = 0
        ChangeFR(1)
    End Sub
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
    End Sub
    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        ConMouseD = e.X - PictureBox2.Left
        With PictureBox7
            .Left = PictureBox2.Left
            .Top = PictureBox2.Top
            .Visible = True
            .Enabled = True
        End With
        ' Mode 1 marks a start-marker drag and uses the same double-press bookkeeping as the end
        ' marker.
        ConMouseMode = 1
        If PictureBox2.Left = ConD Then
            conDCount = 2
        Else
            conDCount = 1
            ConD = PictureBox2.Left
        End If
    End Sub
    Private Sub PictureBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseMove
        If ConMouseMode <> 0 Then
            Dim MovePoint As Single
            MovePoint = e.X
            If ConMouseMode = 1 Then
                ' The start marker is clamped to AllSt's pixel, and then kept from passing the end
                ' marker.
                If (MovePoint - ConMouseD - 31) * (AllEn - AllSt) / (ClientSize.Width - 69) < AllSt Then
                    MovePoint = 31 + (ClientSize.Width - 69) * AllSt / (AllEn - AllSt) + ConMouseD
                End If
                If MovePoint - ConMouseD > PictureBox4.Left Then
                    MovePoint = PictureBox4.Left + ConMouseD
                End If
                With PictureBox7
                    .Top = PictureBox2.Top
                    .Left = MovePoint - ConMouseD
                    .BringToFront()
                    .Enabled = False
                End With
                ' The bar's left edge follows the proxy, and its width shrinks so the right edge
                ' stays on the end marker.
                PictureBox5.Left = PictureBox7.Left
                PictureBox5.Width = PictureBox4.Left - PictureBox7.Left
            End If
        End If
    End Sub
    Private Sub PictureBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseUp
        If ConMouseMode = 1 Then
            If conDCount = 2 And PictureBox7.Left = ConD Then
                ' CntxLocX 0 marks the bar's left end for the double-click handler.
                CntxLocX = 0
                PictureBox5_DoubleClick(sender, e)
                conDCount = 0
            Else
                ' Same inverse mapping as for the end marker, committed to StPoint and
                ' NumericUpDown2.
                StPoint = (PictureBox7.Left - 31) * (AllEn - AllSt) / (ClientSize.Width - 69)
                NumericUpDown2.Value = Math.Round(StPoint, 1)
                PictureBox2.Left = 31 + (ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
                HScrollBar3.Value = StPoint * (HScrollBar3.Maximum - HScrollBar3.LargeChange + 1) / (AllEn - AllSt)
            End If
        End If
        PictureBox2.Visible = True
        PictureBox7.Visible = False
        ConMouseMode = 0
        ChangeFR(1)
    End Sub
    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        ConMouseD = e.X - PictureBox3.Left
        With PictureBox7
            .Left = PictureBox3.Left
            .Top = PictureBox3.Top
            .Visible = True
            .Enabled = True
        End With
        ' Mode 2 marks a set-point drag. No range bar is involved.
        ConMouseMode = 2
        If PictureBox3.Left = ConD Then
            conDCount = 2
        Else
            conDCount = 1
            ConD = PictureBox3.Left
        End If
    End Sub
    Private Sub PictureBox3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseMove
        If ConMouseMode <> 0 Then
            Dim MovePoint As Single
            MovePoint = e.X
            If ConMouseMode = 2 Then
                ' The set point is clamped on both sides, to the pixels for AllSt and AllEn,
                ' regardless of where the start and end markers are.
                If (MovePoint - ConMouseD - 31) * (AllEn - AllSt) / (ClientSize.Width - 69) < AllSt Then
                    MovePoint = 31 + (ClientSize.Width - 69) * AllSt / (AllEn - AllSt) + ConMouseD
                End If
                If (MovePoint - ConMouseD - 31) * (AllEn - AllSt) / (ClientSize.Width - 69) > AllEn Then
                    MovePoint = 31 + (ClientSize.Width - 69) * AllEn / (AllEn - AllSt) + ConMouseD
                End If
                With PictureBox7
                    .Top = PictureBox3.Top
                    .Left = MovePoint - ConMouseD
                    .BringToFront()
                    .Enabled = False
                End With
            End If
        End If
    End Sub
    Private Sub PictureBox3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseUp
        If ConMouseMode = 2 Then
            ' A double press on this marker does nothing; only a real drag commits a new value.
            If conDCount = 2 And PictureBox7.Left = ConD Then
            Else
                ' The commit is skipped when AllEn - AllSt is zero or less, where the mapping
                ' would divide by zero. The proxy is still hidden below.
                If AllEn - AllSt > 0 Then
                    SetPoint = (PictureBox7.Left - 31) * (AllEn - AllSt) / (ClientSize.Width - 69)
                    NumericUpDown3.Value = Math.Round(SetPoint, 1)
                    PictureBox3.Left = 31 + (ClientSize.Width - 69) * SetPoint / (AllEn - AllSt)
                    HScrollBar5.Value = SetPoint * (HScrollBar5.Maximum - HScrollBar5.LargeChange + 1) / (AllEn - AllSt)
                End If
            End If
        End If
        PictureBox3.Visible = True
        PictureBox7.Visible = False
        ConMouseMode = 0
        ChangeFR(1)
    End Sub
    Public Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' ChangeFR(0) runs only while BFFrag is 0. Form2's items 8 to 11 and ZSort belong to mode
        ' 2 only. Modes 0 and 1 disable those items and call ZsortCls.
        SetSizeMode = 1
        SetSize()
        If BFFrag = 0 Then
            ChangeFR(0)
        End If
        Form2.ToolStripMenuItem8.Enabled = False
        Form2.ToolStripMenuItem9.Enabled = False
        Form2.ToolStripMenuItem10.Enabled = False
        Form2.ToolStripMenuItem11.Enabled = False
        ZsortCls()
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        SetSizeMode = 0
        SetSize()
        If BFFrag = 0 Then
            ChangeFR(0)
        End If
        Form2.ToolStripMenuItem8.Enabled = False
        Form2.ToolStripMenuItem9.Enabled = False
        Form2.ToolStripMenuItem10.Enabled = False
        Form2.ToolStripMenuItem11.Enabled = False
        ZsortCls()
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        SetSizeMode = 2
        SetSize()
        If BFFrag = 0 Then
            ChangeFR(0)
        End If
        Form2.ToolStripMenuItem8.Enabled = True
        Form2.ToolStripMenuItem9.Enabled = True
        Form2.ToolStripMenuItem10.Enabled = True
        Form2.ToolStripMenuItem11.Enabled = True
        ZSort()
    End Sub
    ''' <summary>
    ''' Renames the file behind window SelWn (-1 means none is selected) through a save dialog, then
    ''' points every reference at the new path. The source is the media URL first, then
    ''' ZipPath(SelWn, 0), then the picture's ImageLocation.
    ''' </summary>
    Public Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If SelWn = -1 Then Exit Sub
        Dim getURL As String = ""
        Dim fixname As String
        If MediaWn(SelWn).URL <> "" Then
            getURL = MediaWn(SelWn).URL
        ElseIf ZipPath(SelWn, 0) <> "" Then
            getURL = ZipPath(SelWn, 0)
        Else
            getURL = PictureBoxPic(SelWn).ImageLocation
        End If
        If getURL <> "" Then
            Dim fname As String = ""
            Dim extname As String = ""
            Dim extpath As String
            Dim i As Integer
            ' Parses a path such as C:\v\clip.mp4 into fname "clip", extname "mp4" and fixname
            ' "C:\v\". fname stays empty when there is no \ or /. extname comes from the last
            ' dot in the whole path, so a dot in a folder name counts if the file name has none.
            For i = 0 To Len(getURL) - 1
                If Mid(getURL, Len(getURL) - i, 1) Like "[\/]" Then
                    fname = Mid(getURL, Len(getURL) - i + 1, i)
                    Exit For
                End If
            Next
            For i = 0 To Len(fname) - 1
                If Mid(fname, Len(fname) - i, 1) = "." Then
                    fname = Mid(fname, 1, Len(fname) - i - 1)
                    Exit For
                End If
            Next
            For i = 0 To Len(getURL) - 1
                If Mid(getURL, Len(getURL) - i, 1) = "." Then
                    extname = Mid(getURL, Len(getURL) - i + 1, i)
                    Exit For
                End If
            Next
            extpath = getURL
            For i = 0 To Len(extpath) - 1
                If Mid(extpath, Len(extpath) - i, 1) = "." Then
                    extpath = Mid(extpath, 1, Len(extpath) - i)
                    Exit For
                End If
            Next
            fixname = ""
            For i = 0 To Len(getURL) - 1
                If Mid(getURL, Len(getURL) - i, 1) Like "[\/]" Then
                    fixname = Mid(getURL, 1, Len(getURL) - i)
                    Exit For
                End If
            Next
            ' The dialog opens in the file's folder with its current base name and a filter for
            ' its own extension only.
            With SaveFileDialog1
                .Title = "メディアファイルの名前の変更"
                .AddExtension = True
                .DefaultExt = extname
                .Filter = extname & "ファイル|*." & extname
                .InitialDirectory = fixname
                .FileName = fname
            End With
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim SelDir As String = SaveFileDialog1.FileName
                ' Both checks run on the chosen name. The flags read below, ChkPicFlag and
                ' ChkZipFlag, decide which set of references is rewritten.
                chkPic(SelDir)
                chkZip(SelDir)
                ' The dialog asks before a name that is taken is used. File.Move does not
                ' overwrite, so the file that has the name goes first, unless it is this one.
                If String.Compare(SelDir, getURL, True) <> 0 And IO.File.Exists(SelDir) Then IO.File.Delete(SelDir)
                If ChkPicFlag = 1 Then
                    ' Every picture box showing the file has its ImageLocation cleared before the
                    ' move and set to the new path after it. PicFind has 18 slots, so WnCount must
                    ' stay at 17 or below.
                    Dim PicFind(17) As Integer
                    For i = 0 To WnCount
                        If PictureBoxPic(i).ImageLocation = getURL Then
                            PicFind(i) = 1
                            PictureBoxPic(i).ImageLocation = ""
                        End If
                    Next
                    IO.File.Move(getURL, SelDir)
                    For i = 0 To WnCount
                        If PicFind(i) = 1 Then
                            PictureBoxPic(i).ImageLocation = SelDir
                        End If
                    Next
                ElseIf ChkZipFlag > 0 Then
                    IO.File.Move(getURL, SelDir)
                    ' Each window whose ZipPath(i, 0) equals the old path gets the new one; the
                    ' other ZipPath columns are left as they are.
                    For i = 0 To WnCount
                        If ZipPath(i, 0) = getURL Then
                            ZipPath(i, 0) = SelDir
                        End If
                    Next
                Else
                    IO.File.Move(getURL, SelDir)
                    ' Players whose URL is exactly the old string get the new path. The match is
                    ' case-sensitive, so a path that differs only in case is not updated.
                    For i = 0 To WnCount
                        If MediaWn(i).URL = getURL Then
                            MediaWn(i).URL = SelDir
                        End If
                    Next
                End If
                ' TextBox1 shows only the file name: C:\v\new.mp4 gives new.mp4.
                Dim getName As String = SelDir
                Dim i2 As Integer
                For i2 = 0 To Len(getName) - 1
                    If Mid(getName, Len(getName) - i2, 1) Like "[\/]" Then
                        getName = Mid(getName, Len(getName) - i2 + 1, i2)
                        Exit For
                    End If
                Next
                TextBox1.Text = getName
                ChangeFR(0)
                RoteClear()
            End If
        End If
    End Sub
    Private Sub ファイルToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ファイルToolStripMenuItem.Click
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Same rename as ToolStripMenuItem1, reached from a second menu.
        ToolStripMenuItem1_Click(sender, e)
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Passes the click on to Form2's Trimun handler.
        Form2.Trimun_Click(sender, e)
    End Sub
    Public Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
    End Sub
    Private Sub 再生位置へシフトToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生位置へシフトToolStripMenuItem.Click
        ' Runs the same action as Button6.
        Button6_Click(sender, e)
    End Sub
    Private Sub 再生位置へシフトToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生位置へシフトToolStripMenuItem1.Click
        ' Runs the same action as Button5.
        Button5_Click(sender, e)
    End Sub
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
    End Sub
    Private Sub 再生位置へシフトToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生位置へシフトToolStripMenuItem2.Click
        ' Runs the same action as Button3.
        Button3_Click(sender, e)
    End Sub
End Class
