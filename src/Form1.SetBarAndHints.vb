' Handles the menu, button, scroll-bar, check-box and numeric-box events of the multi-window media
' form: saving the project, muting, moving the set and repeat markers, and swapping the media in
' the selected window. Timeline positions (StPoint, EnPoint, SetPoint, ShiftPoint) share the scale
' of AllEn - AllSt. They are drawn as markers at pixel 31 + (ClientSize.Width - 69) * position /
' range. A scroll handler computes a position and writes it into the matching NumericUpDown, and
' that control's ValueChanged handler places the marker again and calls ScrollbarView and
' LinePaint. Windows are indexed 0 through WnCount, or as a grid of WnCountY + 1 rows by WnCountX
' + 1 columns in row-major order. Most other handlers put a hint into Label3 on MouseEnter and
' reset it to "-" when the pointer leaves or moves over the background.
Imports System       '.NETの基本機能(ただし、よく使われるもの)を扱う
Imports System.Data     'ADO.NETの基本機能を扱う
Imports System.Drawing   'Graphic描画に関するGDI+の基本機能を扱う
Imports System.Windows.Forms '「Windowsフォームプログラミング」に必要
Imports System.Collections   'コレクションを扱う
Imports System.Security.Cryptography
Imports System.Diagnostics

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Overwrites the current project file, but only when at least one window holds a movie URL or
    ''' a picture and LoadPmpFrag is 1; ChangeFrag is reset to 0 whether or not SavePMP ran.
    ''' </summary>
    Public Sub 上書き保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 上書き保存ToolStripMenuItem.Click
        ' With KeyLock at 1, saving is refused unless WnCountX is 1 and WnCountY is 0, which is a
        ' grid of two columns by one row.
        If KeyLock = 1 Then
            If WnCountX = 1 And WnCountY = 0 Then
            Else
                ' Setting TopMost on and then off brings the form to the front, so the message box
                ' appears above the other windows; the same pair is used before every MsgBox in
                ' this class.
                Me.TopMost = True
                Me.TopMost = False
                TopForm = 1
                MsgBox("無償版では画面数２×１以外のプロジェクトファイルは保存できません")
                Exit Sub
            End If
        End If
        Dim Ava As Integer = 0
        ' The loop runs from 0 through WnCount inclusive, so MediaWn and PictureBoxPic need
        ' WnCount + 1 entries.
        For I = 0 To WnCount
            If MediaWn(I).URL <> "" Or PictureBoxPic(I).ImageLocation <> "" Then
                Ava = Ava + 1
            End If
        Next
        If LoadPmpFrag = 1 And Ava > 0 Then
            SavePMP(NowFileRoot)
        End If
        ChangeFrag = 0

    End Sub
    Private Sub TextBox9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox9.MouseDown

    End Sub


  
    Private Sub 動画を閉じるToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 動画を閉じるToolStripMenuItem.Click
        動画を削除ToolStripMenuItem_Click(sender, e)
        ' SkipUp is set only after the delete handler has finished.
        SkipUp = 1
    End Sub

    Private Sub 選択ウィンドウを非表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選択ウィンドウを非表示ToolStripMenuItem.Click
        選択ウィンドウを表示非表示ToolStripMenuItem_Click(sender, e)
        SkipUp = 1
    End Sub

    Private Sub この動画をメディアプレーヤーで開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles この動画をメディアプレーヤーで開くToolStripMenuItem.Click
        Form2.この動画を他のアプリケーションで再生ToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Converts the set-marker scroll bar position into SetPoint, places PictureBox3, and copies
    ''' the value into NumericUpDown3.
    ''' </summary>
    Private Sub HScrollBar5_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar5.Scroll

        SetShift = 0

        ' Ava counts the grid windows that have a movie URL; with none, the marker is pinned to
        ' the track start.
        Dim Ava As Integer = 0

        Dim X As Integer
        Dim Y As Integer
        Dim sampNum As Integer
        For Y = 0 To WnCountY
            For X = 0 To WnCountX
                ' Row-major index: with WnCountX = 1 (two columns), row 1 column 0 gives 1 * 2 + 0
                ' = 2.
                sampNum = Y * (WnCountX + 1) + X
                If MediaWn(sampNum).URL <> "" Then
                    Ava = Ava + 1
                End If
            Next
        Next
        Timer3.Enabled = False
        ' Maximum - LargeChange + 1 is the highest value a user can scroll to, so the thumb maps
        ' onto 0..range. Example: range 120, Maximum 109, LargeChange 10 gives divisor 100, and
        ' Value 50 gives SetPoint 60.
        SetPoint = (AllEn - AllSt) * HScrollBar5.Value / (HScrollBar5.Maximum - HScrollBar5.LargeChange + 1)
        If Ava = 0 Or AllEn - AllSt = 0 Then
            StPoint = 0
            PictureBox3.Left = 31
        Else
            ' 31 is the left edge of the track and ClientSize.Width - 69 its width in pixels.
            ' Example: width 869, SetPoint 60 of 120 gives 31 + 800 * 0.5 = 431.
            PictureBox3.Left = CType(31 + (ClientSize.Width - 69) * SetPoint / (AllEn - AllSt), Integer)
        End If

        ' Rounding to one decimal and assigning the control raises ValueChanged when the value
        ' differs, which sets SetPoint to the rounded value. The value has to lie within the
        ' control's Minimum and Maximum, or the assignment throws.
        NumericUpDown3.Value = Math.Round(SetPoint, 1)

        LinePaint()

        ' An AllNowPoint of -1 is the state in which Button3 uses StPoint instead of a play
        ' position. Timer3 is restarted only in the other case. A zero range keeps the marker at
        ' the track start set above.
        If AllNowPoint = -1 Then
            If AllEn - AllSt > 0 Then PictureBox3.Left = CType(31 + (ClientSize.Width - 69) * SetPoint / (AllEn - AllSt), Integer)
        Else
            ' Timer3 was stopped at the start of the handler and is restarted here with a 50 ms
            ' interval.
            Timer3.Interval = 50
            Timer3.Enabled = True
        End If
       
        ChangeFR(1)

        
    End Sub

    ''' <summary>
    ''' Keeps the value NumericUpDown3 held when it gained focus in slot 3 of ChageCel.
    ''' </summary>
    Private Sub NumericUpDown3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown3.GotFocus
       
        ChageCel(3) = NumericUpDown3.Value
      
    End Sub
    ''' <summary>
    ''' Takes SetPoint from the numeric box and places PictureBox3. The range check avoids dividing
    ''' by zero, and a zero range leaves the marker at the track start.
    ''' </summary>
    Private Sub NumericUpDown3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged

       
        SetPoint = NumericUpDown3.Value
        If AllEn - AllSt > 0 Then
            PictureBox3.Left = CType(31 + (ClientSize.Width - 69) * SetPoint / (AllEn - AllSt), Integer)
        Else
            PictureBox3.Left = 31
        End If


        ScrollbarView()

        LinePaint()
      
      
    End Sub

    Private Sub JaldaToホームページを開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JaldaToホームページを開くToolStripMenuItem.Click

        ' Opens the address held in HPAd through the shell.
        OpenWithShell(HPAd)
    End Sub

    Private Sub ソフトウェア情報ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ソフトウェア情報ToolStripMenuItem.Click

        Me.TopMost = True
        Me.TopMost = False
        TopForm = 1
        ' The message shows AppName and AppNameBut on one line, a blank line, then ProStr.
        MsgBox(AppName & AppNameBut & vbCrLf & vbCrLf & ProStr)
    End Sub
    ''' <summary>
    ''' Sets SetPoint to StPoint when AllNowPoint is -1, otherwise to the current position
    ''' AllNowPoint, then refreshes the scroll bars.
    ''' </summary>
    Public Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If AllNowPoint = -1 Then
            SetPoint = StPoint
        Else
            SetPoint = AllNowPoint
        End If


        ScrollbarView()
        ChangeFR(1)
    End Sub
    Public Sub Button1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseEnter
        Label3.Text = "再生/一時停止ボタンです。"
    End Sub
    Public Sub Button4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.MouseEnter
        Label3.Text = "停止ボタンです。"
    End Sub
    ''' <summary>
    ''' Shows the same hint as the set marker and keeps the bar's value in slot 5 of ChageSCR. The
    ''' empty If has no effect.
    ''' </summary>
    Private Sub HScrollBar5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar5.MouseEnter
        PictureBox3_MouseEnter(sender, e)
        If AllEn - AllSt > 0 Then
        Else

        End If

        ChageSCR(5) = HScrollBar5.Value

    End Sub


    ''' <summary>
    ''' Reuses the start-marker hint and keeps the bar's value in slot 3 of ChageSCR.
    ''' </summary>
    Private Sub HScrollBar3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar3.MouseEnter
        PictureBox2_MouseEnter(sender, e)
        ChageSCR(3) = HScrollBar3.Value
    End Sub

    Public Sub HScrollBar2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar2.MouseEnter
        PictureBox1_MouseEnter(sender, e)

    End Sub
    Public Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        Label3.Text = "現在の再生位置です。"
    End Sub
    Public Sub PictureBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseEnter
        Label3.Text = "スタート位置です。この位置から再生されます。"
    End Sub
    Public Sub PictureBox3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseEnter
        Label3.Text = "セット位置です。「再生位置をコントロールへシフト」のSetボタンをクリックすると再生位置がここに移動します。"
    End Sub
    ''' <summary>
    ''' A single handler serves all eighteen movie bars PrBar1 to PrBar18.
    ''' </summary>
    Private Sub PrBar1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrBar1.MouseEnter, PrBar2.MouseEnter, PrBar3.MouseEnter, PrBar4.MouseEnter, PrBar5.MouseEnter, PrBar6.MouseEnter, PrBar7.MouseEnter, PrBar8.MouseEnter, PrBar9.MouseEnter, PrBar10.MouseEnter, PrBar11.MouseEnter, PrBar12.MouseEnter, PrBar13.MouseEnter, PrBar14.MouseEnter, PrBar15.MouseEnter, PrBar16.MouseEnter, PrBar17.MouseEnter, PrBar18.MouseEnter
        Label3.Text = "動画バーです。各動画の再生位置関係を表します。ドラッグして再生の位置関係を調整できます。"
    End Sub
    ''' <summary>
    ''' Leaving any movie bar clears the hint back to "-".
    ''' </summary>
    Private Sub PrBar1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrBar1.MouseLeave, PrBar2.MouseLeave, PrBar3.MouseLeave, PrBar4.MouseLeave, PrBar5.MouseLeave, PrBar6.MouseLeave, PrBar7.MouseLeave, PrBar8.MouseLeave, PrBar9.MouseLeave, PrBar10.MouseLeave, PrBar11.MouseLeave, PrBar12.MouseLeave, PrBar13.MouseLeave, PrBar14.MouseLeave, PrBar15.MouseLeave, PrBar16.MouseLeave, PrBar17.MouseLeave, PrBar18.MouseLeave
        Label3.Text = "-"
    End Sub
    Public Sub Button2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.MouseEnter
        Label3.Text = "今の位置をセットに移動します。"
    End Sub
    Private Sub Button2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub HScrollBar4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar4.MouseEnter

        Label3.Text = "選択中の動画の音量を変更します。"
        ChageSCR(4) = HScrollBar4.Value
    End Sub
    ''' <summary>
    ''' Toggles mute for the selected windows, which are those whose CopyIndex entry is 1. When none
    ''' is selected, no mute state changes.
    ''' </summary>
    Private Sub CheckBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox1.MouseDown

        Dim CopyCount As Integer = 0
        For I = 0 To WnCount
            If CopyIndex(I) = 1 Then
                CopyCount = CopyCount + 1
            End If
        Next
        ' With exactly one window selected, the toggle acts on SelWn. Muted shows as Unchecked and
        ' unmuted as Indeterminate.
        If CopyCount = 1 Then
            If MuteSw(SelWn) = 0 Then
                MuteSw(SelWn) = 1
                MediaWn(SelWn).settings.mute = True
                CheckBox1.CheckState = CheckState.Unchecked
            Else

                MuteSw(SelWn) = 0
                MediaWn(SelWn).settings.mute = False
                CheckBox1.CheckState = CheckState.Indeterminate
            End If

        ElseIf CopyCount > 1 Then
            ' With several windows selected, a Checked box unmutes them all and shows
            ' Indeterminate; any other state mutes them all and shows Unchecked. MuteSw and the
            ' player's mute setting are kept equal.
            If CheckBox1.CheckState = CheckState.Checked Then
                For I = 0 To WnCount
                    If CopyIndex(I) = 1 Then
                        MuteSw(I) = 0
                        MediaWn(I).settings.mute = False
                    End If
                Next
                CheckBox1.CheckState = CheckState.Indeterminate

            Else
                For I = 0 To WnCount
                    If CopyIndex(I) = 1 Then
                        MuteSw(I) = 1
                        MediaWn(I).settings.mute = True
                       
                    End If
                Next
                CheckBox1.CheckState = CheckState.Unchecked
            End If

        End If
        ' ChangeFR(0) runs only while BFFrag is 0.
        If BFFrag = 0 Then ChangeFR(0)


    End Sub
    Private Sub CheckBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.MouseEnter
        Label3.Text = "選択中の動画の音を消します。"

    End Sub

    Private Sub TextBox9_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.MouseEnter
        Label3.Text = "メディアを開く際の絞り込みワードを入力できます。ここに入力された文字列を含むファイルのみ表示されます。"
    End Sub
    Private Sub HScrollBar1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.MouseEnter
        Label3.Text = "選択中の動画の再生位置を進めたり戻したりします。"
    End Sub

    Private Sub 動画の一括移動ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画の一括移動ToolStripMenuItem.MouseEnter
        Label3.Text = "現在開いているメディアを一括で指定フォルダーへ移動します。"
    End Sub

    Private Sub 動画の一括コピーToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画の一括コピーToolStripMenuItem.MouseEnter
        Label3.Text = "現在開いているメディアを一括でコピーします。"
    End Sub

    Private Sub 動画を登録ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画を登録ToolStripMenuItem.MouseEnter
        Label3.Text = "メディアを開きます。"
    End Sub

    Private Sub 動画を削除ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画を削除ToolStripMenuItem.MouseEnter
        Label3.Text = "メディアを閉じます。"
    End Sub

  
    Private Sub 全動画のシフトをクリアToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全動画のシフトをクリアToolStripMenuItem.MouseEnter
        Label3.Text = "全ての動画のスタート位置を揃えます。"
    End Sub

    Private Sub 連続再生ソートToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 連続再生ソートToolStripMenuItem.MouseEnter
        Label3.Text = "一括ソート設定ウィンドウを開きます。"
    End Sub

  
    Private Sub 選択ウィンドウを表示非表示ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 選択ウィンドウを表示非表示ToolStripMenuItem.MouseEnter
        Label3.Text = "選択中のウィンドウを表示/非表示します。非表示になってもメディアは開かれたままです。"
    End Sub

    Private Sub 未登録ウィンドウを非表示ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 未登録ウィンドウを非表示ToolStripMenuItem.MouseEnter
        Label3.Text = "未登録のウィンドウを非表示にし、メディアの登録されているウィンドウのみを表示にします。"
    End Sub

    Private Sub 全ウィンドウを表示ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全ウィンドウを表示ToolStripMenuItem.MouseEnter
        Label3.Text = "全てのウィンドウを表示します。"
    End Sub

    Private Sub ウィンドウ数の設定ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ウィンドウ数の設定ToolStripMenuItem.MouseEnter
        Label3.Text = "ウィンドウ数を変更します。"
    End Sub

    Private Sub キーコンフィグToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles キーコンフィグToolStripMenuItem.MouseEnter
        Label3.Text = "ショートカットキーを変更できます。"
    End Sub

    ''' <summary>
    ''' Moving over the form background or either group box resets the hint to "-".
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        Label3.Text = "-"
    End Sub

    Private Sub GroupBox2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox2.MouseMove
        Label3.Text = "-"
    End Sub
    Private Sub GroupBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox1.MouseMove
        Label3.Text = "-"
    End Sub

    Public Sub Button3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.MouseEnter
        Label3.Text = "現在の再生位置にセット位置をシフトします。"
    End Sub

    Private Sub 開くToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 開くToolStripMenuItem.MouseEnter
        Label3.Text = "プロジェクトファイル（PMPファイル）を開きます。"
    End Sub

    Private Sub 上書き保存ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 上書き保存ToolStripMenuItem.MouseEnter
        Label3.Text = "現在のプロジェクトファイル（PMPファイル）を上書き保存します。"
    End Sub

    Private Sub 保存ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 保存ToolStripMenuItem.MouseEnter
        Label3.Text = "現在のプロジェクトファイル（PMPファイル）を名前を付けて保存します。"
    End Sub

    Private Sub 初期化全動画を閉じるToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 初期化全動画を閉じるToolStripMenuItem.MouseEnter
        Label3.Text = "全てのメディアを閉じて初期化します。"
    End Sub

    Private Sub オプションToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles オプションToolStripMenuItem.MouseEnter
        Label3.Text = "オプションです。"
    End Sub

    Private Sub 製品版の登録ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 製品版の登録ToolStripMenuItem.MouseEnter
        Label3.Text = "製品版への登録を行う画面を開きます。"
    End Sub

    Private Sub JaldaToホームページを開くToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles JaldaToホームページを開くToolStripMenuItem.MouseEnter
        Label3.Text = "ホームページを開きます。"
    End Sub

    Private Sub ソフトウェア情報ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ソフトウェア情報ToolStripMenuItem.MouseEnter
        Label3.Text = "ソフトウェア情報を表示します。"
    End Sub

    Private Sub HScrollBar6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar6.MouseEnter
        PictureBox4_MouseEnter(sender, e)
        ChageSCR(6) = HScrollBar6.Value
    End Sub

    Private Sub CheckBox3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.MouseEnter
        Label3.Text = "チェックを入れると再生スタート位置とリピート位置の間を繰り返し再生します。"
    End Sub

    Private Sub CheckBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.MouseEnter
        Label3.Text = "チェックを入れると選択された動画のみ音声を出します。"
    End Sub

    Private Sub 全画面モード切替えToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全画面モード切替えToolStripMenuItem.Click
        SwitchWindow()

    End Sub

    ''' <summary>
    ''' Replaces the movie in the selected window and realigns the timeline. Nothing happens when
    ''' that window has no URL.
    ''' </summary>
    Public Sub 動画を変更ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 動画を変更ToolStripMenuItem.Click

        If MediaWn(SelWn).URL <> "" Then
            ' File drops onto Form2 are switched off while the dialog is open and switched back on
            ' after it.
            Form2.AllowDrop = False
            With OpenFileDialog1
                .Title = "ファイルの読み込み"
                .FileName = ""
                If PathMov <> "" Then
                    .InitialDirectory = PathMov
                End If
                ' An empty filter lists all files. Otherwise the text is wrapped in wildcards, so
                ' "cam" gives the pattern *cam*.
                If TextBox9.Text = "" Then
                    .Filter = ""
                Else
                    .Filter = "フィルタリング有効|" & "*" & TextBox9.Text & "*"
                End If

            End With

            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ChangeMovFrag = 1
                ' LoadMov loads the chosen file into SelWn before any shifts are recalculated.
                LoadMov(SelWn, OpenFileDialog1.FileName, 1, 0)
                Dim AllAllSt As Single
                Dim AllAllEn As Single
                Dim AllAllExt As Single
                ' AllAllSt begins at AllEn and drops to the smallest shift among the other windows
                ' with media. With no other media it stays at AllEn, and nothing is moved.
                AllAllSt = AllEn

                For I = 0 To WnCount
                    If I <> SelWn And MediaWn(I).URL <> "" Then
                        If AllAllSt > ShiftPoint(I) Then

                            AllAllSt = ShiftPoint(I)
                        End If
                    End If
                Next
                ' AllAllEn also tracks the smallest shift among the other windows, and AllAllExt
                ' becomes the longest duration among all media windows, including the new one.
                AllAllEn = AllAllSt
                AllAllExt = 0
                ' Realignment runs only when the earliest other shift is above 0 and below AllEn.
                If AllAllSt > 0 And AllAllSt < AllEn Then
                    For I = 0 To WnCount
                        If MediaWn(I).URL <> "" Then
                            If I <> SelWn Then
                                If AllAllEn > ShiftPoint(I) Then
                                    AllAllEn = ShiftPoint(I)
                                End If
                            End If
                            If AllAllExt < MediaWn(I).currentMedia.duration Then

                                AllAllExt = MediaWn(I).currentMedia.duration
                            End If
                        End If
                    Next

                    AllEn = AllAllExt
                    ScrollbarView()
                    HScrollBar2.Value = 0
                    HScrollBar1.Value = 0

                    LinePaint()
                    ' All points and shifts move left by AllAllSt so that the earliest other
                    ' window starts at 0. Example: shifts 5 and 8 with StPoint 12 become 0 and 3,
                    ' and StPoint becomes 7.
                    StPoint = StPoint - AllAllSt
                    EnPoint = EnPoint - AllAllSt
                    SetPoint = SetPoint - AllAllSt
                    For I = 0 To WnCount
                        If MediaWn(I).URL <> "" Then
                            ShiftPoint(I) = ShiftPoint(I) - AllAllSt
                        End If
                    Next
                    ' The new movie starts at the adjusted StPoint and not at its old shift.
                    ShiftPoint(SelWn) = StPoint
                    LinePaint()


                Else
                    ' Without realignment the new movie is simply placed at StPoint.
                    ShiftPoint(SelWn) = StPoint
                End If
                Dim sampNum As Integer
                Dim AllBiggest As Single
                AllBiggest = 0
                ' AllBiggest is the latest end, shift plus duration, among the other media
                ' windows. With no other media it stays 0.
                For Y = 0 To WnCountY
                    For X = 0 To WnCountX
                        sampNum = Y * (WnCountX + 1) + X
                        If MediaWn(sampNum).URL <> "" Then
                            If AllBiggest < ShiftPoint(sampNum) + MediaWn(sampNum).currentMedia.duration And sampNum <> SelWn Then
                                AllBiggest = ShiftPoint(sampNum) + MediaWn(sampNum).currentMedia.duration
                            End If
                        End If
                    Next
                Next
                Dim AllBiggestShift As Single
                ' AllBiggestShift starts at AllBiggest and falls to the smallest shift among the
                ' other windows. After the realignment above, that is normally 0.
                AllBiggestShift = AllBiggest
                For Y = 0 To WnCountY
                    For X = 0 To WnCountX
                        sampNum = Y * (WnCountX + 1) + X
                        If MediaWn(sampNum).URL <> "" Then
                            If AllBiggestShift > ShiftPoint(sampNum) And sampNum <> SelWn Then
                                AllBiggestShift = ShiftPoint(sampNum)
                            End If
                        End If
                    Next
                Next

                AllAllSt = AllBiggestShift
                ShiftPoint(SelWn) = StPoint

                AllAllEn = AllAllSt
                AllAllExt = 0
                For I = 0 To WnCount
                    If MediaWn(I).URL <> "" Then
                        If I <> SelWn Then
                            If AllAllEn > ShiftPoint(I) Then
                                AllAllEn = ShiftPoint(I)
                            End If
                        End If
                        If AllAllExt < MediaWn(I).currentMedia.duration Then

                            AllAllExt = MediaWn(I).currentMedia.duration
                        End If
                    End If
                Next

                AllEn = AllAllExt
                ' StPoint, EnPoint and SetPoint are moved by AllAllSt, but the ShiftPoint values
                ' are not. EnPoint is then capped at AllBiggest; with no other media, an EnPoint
                ' of 30 becomes 0.
                StPoint = StPoint - AllAllSt
                EnPoint = EnPoint - AllAllSt
                If EnPoint > AllBiggest Then
                    EnPoint = AllBiggest
                End If

                SetPoint = SetPoint - AllAllSt
                ScrollbarView()

                LinePaint()
                ' The play-position marker is moved onto the start marker.
                PictureBox1.Left = PictureBox2.Left
                ' DoEvents processes pending messages, including other handlers, before the folder
                ' is stored.
                System.Windows.Forms.Application.DoEvents()
                PathMov = OpenFileDialog1.InitialDirectory

                ' This scans from the end for the last backslash and keeps the folder with its
                ' trailing "\". Example: C:\v\a.mp4 gives C:\v\. With no \ or /, PathMov keeps
                ' InitialDirectory.
                For I = 0 To Len(OpenFileDialog1.FileName) - 1

                    If Mid(OpenFileDialog1.FileName, Len(OpenFileDialog1.FileName) - I, 1) Like "[\/]" Then
                        PathMov = Mid(OpenFileDialog1.FileName, 1, Len(OpenFileDialog1.FileName) - I)
                        Exit For
                    End If
                Next

            End If
            Form2.AllowDrop = True
        End If

        
    End Sub

    Private Sub 動画を変更ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 動画を変更ToolStripMenuItem1.Click

        動画を変更ToolStripMenuItem_Click(sender, e)

    End Sub

 
  
    ''' <summary>
    ''' ChangeFR(0) runs first. Each window's mute is then restored from MuteSw, and with the box
    ''' checked every window but SelWn is muted.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        If BFFrag = 0 Then ChangeFR(0)
        For I = 0 To WnCount
            If MuteSw(I) = 0 Then
                MediaWn(I).settings.mute = False
            Else
                MediaWn(I).settings.mute = True
            End If
        Next
        If CheckBox2.Checked = True Then
            For I = 0 To WnCount

                If I = SelWn Then
                    ' The selected window is heard only if its own MuteSw is 0. With MuteSw(SelWn)
                    ' = 1, all windows stay silent.
                    If MuteSw(I) = 0 Then
                        MediaWn(I).settings.mute = False
                    End If
                Else

                    MediaWn(I).settings.mute = True
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Keeps the value NumericUpDown4 held when it gained focus in slot 4 of ChageCel.
    ''' </summary>
    Private Sub NumericUpDown4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown4.GotFocus

        ChageCel(4) = NumericUpDown4.Value
    End Sub
    Private Sub NumericUpDown4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown4.ValueChanged
        ' While LoadPmpNow is not 0, changes to the box leave EnPoint and the repeat marker alone.
        If LoadPmpNow = 0 Then
            EnPoint = NumericUpDown4.Value


            If AllEn - AllSt > 0 Then
                PictureBox4.Left = CType(31 + (ClientSize.Width - 69) * EnPoint / (AllEn - AllSt), Integer)
            Else
                PictureBox4.Left = 31
            End If

            ScrollbarView()

            LinePaint()
        End If
       

    End Sub

    ''' <summary>
    ''' Converts the repeat-marker scroll bar position into EnPoint with the same scale as
    ''' HScrollBar5, keeps StPoint before it, and copies the value into NumericUpDown4.
    ''' </summary>
    Private Sub HScrollBar6_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar6.Scroll

        SetShift = 0

        Dim Ava As Integer = 0

        Dim X As Integer
        Dim Y As Integer
        Dim sampNum As Integer
        For Y = 0 To WnCountY
            For X = 0 To WnCountX
                sampNum = Y * (WnCountX + 1) + X
                If MediaWn(sampNum).URL <> "" Then
                    Ava = Ava + 1
                End If
            Next
        Next

        Timer3.Enabled = False

        EnPoint = (AllEn - AllSt) * HScrollBar6.Value / (HScrollBar6.Maximum - HScrollBar6.LargeChange + 1)


        ' EnPoint stays at least 1 after StPoint by pulling StPoint back. Example: StPoint 10 and
        ' a bar value giving 9.5 set StPoint to 8.5.
        If EnPoint < StPoint + 1 Then

            StPoint = EnPoint - 1
            If EnPoint < 0 Then

                EnPoint = 0
                StPoint = 1
            End If
        End If

        ' EnPoint is never left below AllSt + 1. With AllSt 0, a computed 0.4 becomes 1, while
        ' StPoint keeps the -0.6 set above.
        If EnPoint < AllSt + 1 Then
            EnPoint = AllSt + 1
        End If

        ' With no media, or a zero range, EnPoint is forced to 0 and the marker goes to the track
        ' start.
        If Ava = 0 Or AllEn - AllSt = 0 Then
            EnPoint = 0
            PictureBox4.Left = 31
        Else
            'スクロールバーに合わせてボックスの位置を変えます。
            PictureBox4.Left = CType(31 + (ClientSize.Width - 69) * EnPoint / (AllEn - AllSt), Integer)
        End If

        ' Assigning the box raises ValueChanged when the value differs; while LoadPmpNow is 0,
        ' that places PictureBox4 again.
        NumericUpDown4.Value = Math.Round(EnPoint, 1)


        LinePaint()

        ChangeFR(1)

        ' Timer3 is restarted only when AllNowPoint is 0 or more.
        If AllNowPoint > -1 Then
            Timer3.Interval = 50
            Timer3.Enabled = True
        End If
       
    End Sub

    ''' <summary>
    ''' Repeat play needs StPoint to be before EnPoint; otherwise a message is shown and the box is
    ''' unchecked again.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Dim Go As Integer = 0
        If CheckBox3.Checked = True Then
            If StPoint >= EnPoint Then
                Me.TopMost = True
                Me.TopMost = False
                TopForm = 1
                MsgBox("リピート機能を使用する為には、" & vbCrLf & "開始位置より終了位置を後にする必要があります")
                ' Unchecking raises CheckedChanged again, and that nested call runs ChangeFR(0)
                ' when BFFrag is 0. Go = -1 keeps the outer call from running it a second time.
                CheckBox3.Checked = False
                Go = -1
            End If
        End If

        If Go = 0 And BFFrag = 0 Then ChangeFR(0)
    End Sub
    Private Sub Label6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.MouseEnter
        Label3.Text = "現在の再生位置です。"
    End Sub

    Private Sub Label1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.MouseEnter
        Label3.Text = "セット位置です。シフト調整の目安として使用します。"
    End Sub

    ''' <summary>
    ''' Label11 and Label4 reuse the start-marker and repeat-marker hints.
    ''' </summary>
    Private Sub Label11_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label11.MouseEnter
        PictureBox2_MouseEnter(sender, e)
    End Sub

    Private Sub Label4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.MouseEnter
        PictureBox4_MouseEnter(sender, e)
    End Sub

    Private Sub TextBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.MouseEnter
        Label3.Text = "選択中の動画のファイル名です。"
    End Sub

    Private Sub Label7_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.MouseEnter
        Label3.Text = "選択中の動画のスタート位置です。"
    End Sub

    Private Sub Label5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.MouseEnter
        Label3.Text = "選択中の動画のスタート位置です。"
    End Sub

    Public Sub PictureBox4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseEnter
        Label3.Text = "リピート位置です。リピート再生ONの時はこの位置まで再生されます。"
    End Sub

    Private Sub Label2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Label3.Text = "選択中の動画のステータス情報です。"
    End Sub

    Private Sub 終了ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.MouseEnter
        ' The hint text is built from AppNameOnly.
        Label3.Text = AppNameOnly & "を終了します。"
    End Sub

    Public Sub 全画面モード切替えToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全画面モード切替えToolStripMenuItem.MouseEnter

        Label3.Text = "フル画面／ウィンドウモードの切り替えを行います。"
    End Sub
End Class
