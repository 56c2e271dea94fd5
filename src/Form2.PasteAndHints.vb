' Pastes one or more media windows from clipboard text, and shows status hints for Form2's menu
' items. The paste handler splits the clipboard text into items, each ended by a delimiter, and
' splits each item into numbered fields. The first item loads into the selected window and each
' later item into a free window, after which the fields are copied into the shared per-window
' arrays. It then shifts the timeline so the earliest window start sits at zero, recomputes the
' overall length and end point, and redraws. The MouseEnter handlers write a description into
' Form1.Label3 and the MouseLeave handlers reset it to a dash.
Imports WMPLib
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only its Left is read here, as a position PictureBox1 is moved to before being fitted around
    ''' the selected panel.
    ''' </summary>
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Paste command. SelWn is changed while each item loads and is put back afterwards. If LoadMov
    ''' leaves NotOpenFrag at 1, the handler returns before the timeline is realigned.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Dim i, SouWn As Integer

        SouWn = SelWn

        Dim ClipData As IDataObject = Clipboard.GetDataObject
        ' Fallback when the clipboard holds no text. It contains no delimiter, so no item is
        ' pasted, but the realignment and redraw below still run.
        Dim WnLoadText As String = "***************************************************************"
        If ClipData IsNot Nothing AndAlso ClipData.GetDataPresent(DataFormats.Text) = True Then
            WnLoadText = ClipData.GetData(DataFormats.Text)
        End If
        ' Holds up to 18 items, indexes 0 to 17. Start positions are 1-based for Mid. An end
        ' position is the 0-based index of a delimiter, which equals the 1-based position of the
        ' last character before it.
        Dim CopyText(17) As String, CopyStartCount(17), CopyOwariCount(17) As Integer
        CopyStartCount(0) = 1
        Dim Cpony As Integer = 0
        Dim CopyeStr As String = "-add@add-"
        ' Each item must be followed by the delimiter, and text after the last delimiter is
        ' dropped. Example: "AB-add@add-CD-add@add-" has delimiters at 2 and 13, giving starts 1
        ' and 12 and the items "AB" and "CD".
        For i = 0 To Len(WnLoadText) - Len(CopyeStr)
            If Mid(WnLoadText, i + 1, Len(CopyeStr)) = CopyeStr Then
                CopyOwariCount(Cpony) = i
                Cpony = Cpony + 1
                ' Stops at the 18th delimiter before CopyStartCount(18) would be written outside
                ' the array.
                If Cpony > 17 Then Exit For
                CopyStartCount(Cpony) = i + Len(CopyeStr) + 1
            End If
        Next
        For i = 0 To Cpony - 1
            CopyText(i) = Mid(WnLoadText, CopyStartCount(i), CopyOwariCount(i) - CopyStartCount(i) + 1)
        Next
        Dim WnMoved As Integer = SelWn
        Dim ChangeWn(17) As Integer
        ' Item 0 goes into the selected window. Each later item goes into the lowest-numbered
        ' window with neither a URL nor a ZipPath. If no window is free, t stays 0 and the item is
        ' skipped.
        For i = 0 To Cpony - 1
            Dim t As Integer = 0
            If i <> 0 Then
                For j As Integer = 0 To WnCount
                    If MediaWn(j).URL = "" And ZipPath(j, 0) = "" Then
                        SelWn = j
                        t = 1
                        Exit For
                    End If
                Next
            Else
                SelWn = SelWn
                t = 1
            End If
            If t = 1 Then
                WnLoadText = CopyText(i)
                Dim Space(100), SpaceCt As Integer
                SpaceCt = Len(CopySpace)
                Dim n As Integer = 0
                ' Records the 0-based position of every CopySpace separator. Space has 101 slots,
                ' and any slot not filled stays 0.
                For k As Integer = 0 To Len(WnLoadText) - Len(CopySpace)
                    If Mid(WnLoadText, k + 1, Len(CopySpace)) = CopySpace Then
                        Space(n) = k
                        n = n + 1
                    End If
                Next
                Dim j As Integer = 0 : Dim TempText As String = ""
                ' Field j is the text between separator j and separator j+1, so text before the
                ' first separator is never a field. With a one-character separator and the text
                ' "|a|bc|", positions are 0, 2 and 5, so field 0 is "a" and field 1 is "bc". Field
                ' 2 is empty because Space(3) is 0, which makes the length negative.
                For j = 0 To 99
                    If Space(j + 1) - Space(j) - Len(CopySpace) <= 0 Then
                        TempText = ""
                    Else
                        TempText = Mid(WnLoadText, (Space(j) + Len(CopySpace)) + 1, Space(j + 1) - Space(j) - Len(CopySpace))
                    End If
                    CopyLoadStr(j) = TempText
                Next
                ' NotOpenFrag is cleared here so that a 1 seen after LoadMov comes from this
                ' item's load.
                ChangeMovFrag = 1
                CopyMode = 1
                NotOpenFrag = 0
                Dim SelWnBak As Integer = SelWn
                ' Chooses the source: field 0 if present; otherwise field 2 when field 75 is
                ' empty; otherwise field 75, with field 77 as the fourth argument.
                If CopyLoadStr(0) <> "" Then
                    LoadMov(SelWn, CopyLoadStr(0), 0, 0)
                ElseIf CopyLoadStr(75) = "" Then
                    LoadMov(SelWn, CopyLoadStr(2), 0, 0)
                Else
                    LoadMov(SelWn, CopyLoadStr(75), 0, CopyLoadStr(77))
                End If
                WnChange()

                ' Restores SelWn so the fields below go to the window chosen for this item.
                SelWn = SelWnBak
                ' Leaves the whole handler. Any remaining items, the realignment and the redraw
                ' are skipped.
                If NotOpenFrag = 1 Then
                    Return
                End If

                ' Fields 12 to 32 fill PlayCtl(SelWn, 0..20). Fields 33 to 74 fill 21 pairs:
                ' PlayE(SelWn, j, 0) from field 33+2j and PlayE(SelWn, j, 1) from field 34+2j.
                ' Strings are converted to numbers implicitly.
                For j = 0 To 20
                    PlayCtl(SelWn, j) = CopyLoadStr(12 + j)
                Next
                For j = 0 To 20
                    PlayE(SelWn, j, 0) = CopyLoadStr(33 + j * 2)
                    PlayE(SelWn, j, 1) = CopyLoadStr(33 + j * 2 + 1)
                Next
                ' PlayESum keeps a running total of (second − first) over the pairs, and a (0, 0)
                ' pair stores -1. PlayCtl(SelWn, 2) is set to the running total times
                ' PlayCtl(SelWn, 13), so the last pair that is not (0, 0) decides it. The value
                ' from field 14 survives only when every pair is (0, 0). Example: pairs (2, 5) and
                ' (10, 14) with PlayCtl(13) = 1 give totals 3 and 7, so PlayCtl(2) = 7.
                For j = 0 To 20
                    If PlayE(SelWn, j, 0) = 0 And PlayE(SelWn, j, 1) = 0 Then
                        PlayESum(SelWn, j) = -1
                    Else
                        If j = 0 Then
                            PlayESum(SelWn, j) = PlayE(SelWn, j, 1) - PlayE(SelWn, j, 0)
                            PlayCtl(SelWn, 2) = PlayESum(SelWn, j) * PlayCtl(SelWn, 13)
                        Else
                            PlayESum(SelWn, j) = PlayESum(SelWn, j - 1) + PlayE(SelWn, j, 1) - PlayE(SelWn, j, 0)

                            PlayCtl(SelWn, 2) = PlayESum(SelWn, j) * PlayCtl(SelWn, 13)
                        End If
                    End If
                Next
                ' Field 1 is converted to Boolean for mute and mirrored into MuteSw as 1 or 0.
                MediaWn(SelWn).settings.mute = CopyLoadStr(1)
                If CopyLoadStr(1) = True Then
                    MuteSw(SelWn) = 1
                Else
                    MuteSw(SelWn) = 0
                End If
                ' The picture location (field 2), ZipPath (fields 75 and 76) and ZipPoint (field
                ' 77) are copied only when the window has no ZipPath after loading.
                If ZipPath(SelWn, 0) = "" Then
                    PictureBoxPic(SelWn).ImageLocation = CopyLoadStr(2)
                    ZipPath(SelWn, 0) = CopyLoadStr(75)
                    ZipPath(SelWn, 1) = CopyLoadStr(76)
                    ZipPoint(SelWn) = CopyLoadStr(77)
                End If
                ' Marks this window as pasted, so the start-point rewrite after the loop touches
                ' only pasted windows.
                ChangeWn(SelWn) = 1
                ' Field 3 sets ShiftPoint, fields 4 and 5 the size, field 6 the volume, fields 7
                ' to 10 MediaStEn, field 11 SetSubShit and fields 78 and 79 CstWnLoc. SetSubShit
                ' is not per window, so the last pasted item sets it.
                ShiftPoint(SelWn) = CopyLoadStr(3)

                MediaWn(SelWn).Width = CopyLoadStr(4)
                MediaWn(SelWn).Height = CopyLoadStr(5)
                MediaWn(SelWn).settings.volume = CopyLoadStr(6)


                MediaStEn(SelWn, 0) = CopyLoadStr(7)
                MediaStEn(SelWn, 1) = CopyLoadStr(8)
                MediaStEn(SelWn, 2) = CopyLoadStr(9)
                MediaStEn(SelWn, 3) = CopyLoadStr(10)
                SetSubShit = CopyLoadStr(11)

                CstWnLoc(SelWn, 2) = CopyLoadStr(78)
                CstWnLoc(SelWn, 3) = CopyLoadStr(79)
            End If
        Next
        '**
        ''座標を書換える
        '**
        If SameCopyFrag = 0 Then
            ' When SameCopyFrag is 0, every pasted window starts at StPoint instead of its copied
            ' ShiftPoint.
            For j As Integer = 0 To 17
                If ChangeWn(j) = 1 Then ShiftPoint(j) = StPoint
            Next
        End If
        Dim EnPoinCt As Single
        '**
        ''一番EnPointの少ないウィンドウを探す
        '**
        EnPoinCt = AllEn
        ' Finds the smallest ShiftPoint among windows with a URL. The search is seeded with AllEn,
        ' so the result never exceeds AllEn.
        For j As Integer = 0 To WnCount
            If MediaWn(j).URL <> "" Then
                If EnPoinCt > ShiftPoint(j) Then
                    EnPoinCt = ShiftPoint(j)
                End If
            End If
        Next
        Dim TempTimeCur, TempLenTime As Single
        TempTimeCur = EnPoinCt
        TempLenTime = 0
        ' Runs only when the earliest start is positive. It shifts every loaded window, StPoint,
        ' EnPoint and SetPoint left by that start, so the earliest window begins at 0, and AllEn
        ' becomes the largest PlayCtl(j, 2). Example: starts 4 and 6 become 0 and 2, and StPoint
        ' drops by 4.
        If EnPoinCt > 0 Then
            For j As Integer = 0 To WnCount
                If MediaWn(j).URL <> "" Then
                    If TempTimeCur > ShiftPoint(j) Then TempTimeCur = ShiftPoint(j)
                    If TempLenTime < PlayCtl(j, 2) Then TempLenTime = PlayCtl(j, 2)
                End If
            Next
            AllEn = TempLenTime
            ScrollbarView()
            ' Scrollbars return to 0 because every position has just moved.
            Form1.HScrollBar2.Value = 0
            Form1.HScrollBar1.Value = 0
            Dim br_sec_t = 0%
            StPoint = StPoint - EnPoinCt
            EnPoint = EnPoint - EnPoinCt
            SetPoint = SetPoint - EnPoinCt
            For j As Integer = 0 To WnCount
                If MediaWn(j).URL <> "" Then ShiftPoint(j) = ShiftPoint(j) - EnPoinCt
            Next
            LinePaint()
        End If
        Dim EnTime As Single
        ' EnTime is the latest window end (ShiftPoint + PlayCtl(., 2)) over a grid of WnCountY+1
        ' rows by WnCountX+1 columns, indexed row by row as yoko*(WnCountX+1)+tate. With starts 0
        ' and 2 and lengths 10 and 3, EnTime is 10.
        For yoko As Integer = 0 To WnCountY
            For tate As Integer = 0 To WnCountX
                Dim WnLoa As Integer = yoko * (WnCountX + 1) + tate
                If MediaWn(WnLoa).URL <> "" Then
                    If (EnTime) < ShiftPoint(WnLoa) + PlayCtl(WnLoa, 2) Then EnTime = ShiftPoint(WnLoa) + PlayCtl(WnLoa, 2)
                End If
            Next
        Next
        Dim tempTime As Single
        tempTime = EnTime
        ' Finds the earliest start across the grid, seeded with EnTime. With no loaded window it
        ' stays at EnTime, which is then 0.
        For yoko As Integer = 0 To WnCountY
            For tate As Integer = 0 To WnCountX
                Dim WnLoa As Integer = yoko * (WnCountX + 1) + tate
                If MediaWn(WnLoa).URL <> "" Then
                    If tempTime > ShiftPoint(WnLoa) Then tempTime = ShiftPoint(WnLoa)
                End If
            Next
        Next
        ' If the shift above ran, this minimum is 0 and changes nothing. If it was skipped because
        ' the earliest start was zero or negative, the start is subtracted here from StPoint,
        ' EnPoint and SetPoint only; ShiftPoint values are left as they are.
        EnPoinCt = tempTime
        TempTimeCur = EnPoinCt
        TempLenTime = 0
        For j As Integer = 0 To WnCount
            If MediaWn(j).URL <> "" Then
                If TempTimeCur > ShiftPoint(j) Then TempTimeCur = ShiftPoint(j)
                If TempLenTime < PlayCtl(j, 2) Then TempLenTime = PlayCtl(j, 2)
            End If
        Next
        AllEn = TempLenTime
        StPoint = StPoint - EnPoinCt
        EnPoint = EnPoint - EnPoinCt
        ' Keeps EnPoint from passing the latest window end.
        If EnPoint > EnTime Then
            EnPoint = EnTime
        End If
        SetPoint = SetPoint - EnPoinCt
        ScrollbarView()
        LinePaint()
        ' Moves the selection frame PictureBox1 to PictureBox2's left. After DoEvents, it is
        ' fitted one pixel outside PanelPic(SelWn) on every side.
        PictureBox1.Left = PictureBox2.Left
        Application.DoEvents()
        Me.AllowDrop = True
        With PictureBox1
            .Left = PanelPic(SelWn).Left - 1
            .Width = PanelPic(SelWn).Width + 2
            .Top = PanelPic(SelWn).Top - 1
            .Height = PanelPic(SelWn).Height + 2
        End With
        ' Restores the selection from before the paste. Both branches below call AllStop.
        SelWn = WnMoved
        If SameCopyFrag = 0 Then
            AllStop()
        Else
            AllStop()
        End If
    End Sub

    Private Sub Trimun_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trimun.MouseEnter
        ' Each MouseEnter handler writes a fixed description of its menu item into Form1.Label3,
        ' and the matching MouseLeave handler resets it.
        Form1.Label3.Text = "選択メディアの表示領域を調整（トリミング）します。"
    End Sub

    Private Sub ToolStripMenuItem1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.MouseEnter
        Form1.Label3.Text = "選択中の動画の現在の再生位置をスタート位置にシフトします。"
    End Sub

    Private Sub セット位置にシフトToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles セット位置にシフトToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "選択中の動画の現在の再生位置をセット位置にシフトします。"
    End Sub

    Private Sub ToolStripMenuItem2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.MouseEnter
        Form1.Label3.Text = "選択中の動画の現在の再生位置をリピート位置にシフトします。"
    End Sub

    Private Sub ToolStripMenuItem5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.MouseEnter
        Form1.Label3.Text = "ウィンドウをコピーします。"
    End Sub

    Private Sub ToolStripMenuItem6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.MouseEnter
        ' Counts delimiters in the clipboard text the same way as the paste handler, but without
        ' its 18-item limit. A count of exactly one shows the plain hint. Any other count,
        ' including 0 or more than 18, is shown as it is.
        Dim ClipData As IDataObject = Clipboard.GetDataObject
        Dim WnLoadText As String = "***************************************************************"
        If ClipData IsNot Nothing AndAlso ClipData.GetDataPresent(DataFormats.Text) = True Then
            WnLoadText = ClipData.GetData(DataFormats.Text)
        End If
        Dim Cpony As Integer = 0
        Dim CopyeStr As String = "-add@add-"
        For i As Integer = 0 To Len(WnLoadText) - Len(CopyeStr)
            If Mid(WnLoadText, i + 1, Len(CopyeStr)) = CopyeStr Then
                Cpony = Cpony + 1
            End If
        Next
        If Cpony = 1 Then
            Form1.Label3.Text = "ウィンドウを貼り付けます。"
        Else
            Form1.Label3.Text = "ウィンドウを貼り付けます。　（" & Cpony & "個のアイテムを貼り付けます）"
        End If
    End Sub

    Private Sub 動画を登録ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画を登録ToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "メディアを開きます。"
    End Sub

    Private Sub 動画を削除ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画を削除ToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "メディアを閉じます。"
    End Sub

    Private Sub ToolStripMenuItem3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.MouseEnter
        Form1.Label3.Text = "選択メディアのファイル名を変更します。"
    End Sub

    Private Sub 非表示ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 非表示ToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "選択中のウィンドウを非表示にします。非表示になってもメディアは保持されます。"
    End Sub

    Private Sub 登録済みのみ表示ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 登録済みのみ表示ToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "メディア未登録のウィンドウを非表示にし、登録されているウィンドウのみを表示にします。"
    End Sub

    Private Sub 全表示ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全表示ToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "全てのウィンドウを表示します。"
    End Sub

    Private Sub この動画を他のアプリケーションで再生ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles この動画を他のアプリケーションで再生ToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "選択動画をメディアプレーヤーで開きます。"
    End Sub

    Private Sub ToolStripMenuItem4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.MouseEnter
        Form1.Label3.Text = "メディアが保存されているフォルダーを開きます。"
    End Sub

    Private Sub 全画面モード切換えToolStripMenuItem1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全画面モード切換えToolStripMenuItem1.MouseEnter
        Form1.Label3.Text = "フル画面／ウィンドウモードの切り替えを行います。"
    End Sub

    Private Sub プロパティToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles プロパティToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "メディアのプロパティを表示します。"
    End Sub

    Private Sub 再生ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生ToolStripMenuItem.MouseEnter
        ' The hint follows the item's current caption, so it describes play or pause to match what
        ' the item shows.
        If 再生ToolStripMenuItem.Text = "再生" Then
            Form1.Label3.Text = "再生します。"
        Else
            Form1.Label3.Text = "一時停止します。"
        End If
    End Sub

    Private Sub 停止ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 停止ToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "停止します。"
    End Sub

    Private Sub 最初から再生ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 最初から再生ToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "最初から再生します。"
    End Sub

    Private Sub 全画面モード切換えToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全画面モード切換えToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "フル画面／ウィンドウモードの切り替えを行います。"
    End Sub

    Private Sub 登録済みのみ表示ToolStripMenuItem1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 登録済みのみ表示ToolStripMenuItem1.MouseEnter
        Form1.Label3.Text = "メディア未登録のウィンドウを非表示にし、登録されているウィンドウを表示にします。"
    End Sub

    Private Sub 全表示ToolStripMenuItem1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全表示ToolStripMenuItem1.MouseEnter
        Form1.Label3.Text = "全てのウィンドウを表示します。"
    End Sub

    Private Sub PMPファイルを開くToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PMPファイルを開くToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "プロジェクトファイル（PMPファイル）を開きます。"
    End Sub

    Private Sub プロジェクトを上書き保存ToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プロジェクトを上書き保存ToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "現在のプロジェクトファイル（PMPファイル）を上書き保存します。"
    End Sub

    Private Sub PMPファイルを保存ToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PMPファイルを保存ToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "現在のプロジェクトファイル（PMPファイル）を名前を付けて保存します。"
    End Sub

    Private Sub 再生範囲調整ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生範囲調整ToolStripMenuItem.Click
        ' Runs Form1's handler, so this item opens the same playback-range window as Form1's menu.
        Form1.再生範囲調整ウィンドウを開くToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub 再生範囲調整ToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生範囲調整ToolStripMenuItem.MouseEnter
        ' Shows Form1's hint for the matching item.
        Form1.再生範囲調整ToolStripMenuItem1_MouseEnter(sender, e)
    End Sub

    Private Sub ToolStripMenuItem1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.MouseLeave
        ' Each MouseLeave handler puts the status text back to "-".
        Form1.Label3.Text = "-"
    End Sub

    Private Sub セット位置にシフトToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles セット位置にシフトToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub ToolStripMenuItem2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub ToolStripMenuItem5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub ToolStripMenuItem6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 動画を登録ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画を登録ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 動画を削除ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画を削除ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 動画を変更ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画を変更ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub ToolStripMenuItem3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub Trimun_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trimun.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 再生範囲調整ToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生範囲調整ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 非表示ToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 非表示ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 登録済みのみ表示ToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 登録済みのみ表示ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 全表示ToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全表示ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub この動画を他のアプリケーションで再生ToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles この動画を他のアプリケーションで再生ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub ToolStripMenuItem4_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 全画面モード切換えToolStripMenuItem1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全画面モード切換えToolStripMenuItem1.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub プロパティToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プロパティToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 再生ToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 停止ToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 停止ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 最初から再生ToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最初から再生ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 全画面モード切換えToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全画面モード切換えToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 登録済みのみ表示ToolStripMenuItem1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 登録済みのみ表示ToolStripMenuItem1.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub 全表示ToolStripMenuItem1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全表示ToolStripMenuItem1.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub PMPファイルを開くToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PMPファイルを開くToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub プロジェクトを上書き保存ToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プロジェクトを上書き保存ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub PMPファイルを保存ToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PMPファイルを保存ToolStripMenuItem.MouseLeave
        Form1.Label3.Text = "-"
    End Sub

    Private Sub Form2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        ' Leaving Form2 also resets the hint, so it does not stay once the pointer is off the
        ' form.
        Form1.Label3.Text = "-"
    End Sub

End Class
