' Switches the two main forms' controls between the stopped, playing and paused states of the
' media windows. It also turns the play controls off and back on around the end of playback, shows
' or hides the media windows with a white frame around the selected one, and fills the
' key-configuration screen. EnableStop, EnablePlay and EnablePause each record the state in
' ModePlay (0, 1 and 2) and set the same large group of buttons, menus, scroll bars and group
' boxes, so a control added to one usually needs matching lines in the other two. UnViewWn
' disables the play controls, and ViewWn re-enables them unless StopClickFrag is set, in which
' case it only clears that flag. KeyWrite turns each stored key code into display text through
' KeyChange and the shared KeyCodeBack value.
Imports WMPLib
Imports System.Drawing
Imports Ionic.Zip

Partial Module Module1
    ''' <summary>
    ''' Pause flag per media window, indexed by the same 0-based window number as MediaWn; StopMov
    ''' sets an entry to 1, so the array must be sized before StopMov is first called.
    ''' </summary>
    Public PauseFragA() As Integer
    ''' <summary>
    ''' Value that KeyWrite copies into the key-configuration form's NumericUpDown1.
    ''' </summary>
    Public PitchRoll As Integer
    ''' <summary>
    ''' Key codes for the bindable actions. KeyWrite passes each one to KeyChange, which uses it
    ''' directly both as an index into KeyDisp and as a character code.
    ''' </summary>
    Public KeyReroad As Integer
    Public KeyFord As Integer
    Public KeyBack As Integer
    Public KeyStop As Integer
    Public KeyStart As Integer
    Public KeyTFord As Integer
    Public KeyTBack As Integer
    Public KeySet As Integer
    Public KeySt As Integer
    Public KeyEn As Integer
    Public KeyMovSt As Integer
    Public KeyMovRep As Integer
    Public KeyMovSet As Integer
    Public KeyShiftSt As Integer
    Public KeyShiftRep As Integer
    Public KeyShiftSet As Integer
    Public KeyChapFord As Integer
    Public KeyChapBack As Integer
    ''' <summary>
    ''' Display names indexed by key code. An entry left empty, or Nothing, which VB string
    ''' comparison treats as equal to an empty string, makes KeyChange fall back to the character
    ''' for that code. The array must therefore reach the largest key code stored above.
    ''' </summary>
    Public KeyDisp() As String
    '動画停止処理
    Public Sub StopMov(ByVal Ind As Integer) '動画再生停止（0基点ウィンドウ番号）
        ' Pauses the player rather than stopping it, then marks the window as paused. It makes
        ' sure Form1.Timer2 is running, and the check leaves a timer that is already enabled
        ' untouched.
        MediaWn(Ind).Ctlcontrols.pause()
        PauseFragA(Ind) = 1
        If Form1.Timer2.Enabled = False Then Form1.Timer2.Enabled = True
    End Sub

    Public Sub ViewWn() '画面再表示
        ' Button1 on both forms and the play menu are re-enabled every time; the remaining
        ' controls depend on StopClickFrag.
        Form1.Button1.Enabled = True
        Form2.Button1.Enabled = True
        Form2.再生ToolStripMenuItem.Enabled = True
        ' StopClickFrag works as a one-shot suppressor. When it is set, this call leaves the
        ' scroll bars, pictures, buttons and numeric inputs as they are and clears the flag, so
        ' the next ViewWn call enables them again.
        If StopClickFrag = 0 Then 'ボタンが押されてない場合
            Form1.HScrollBar2.Enabled = True
            Form1.PictureBox1.Visible = True
            Form1.HScrollBar3.Enabled = True
            Form1.HScrollBar6.Enabled = True
            Form1.HScrollBar5.Enabled = True
            Form1.PictureBox2.Visible = True
            Form1.PictureBox3.Visible = True
            Form1.PictureBox4.Visible = True
            Form1.PictureBox5.Visible = True
            Form1.Button3.Enabled = True
            Form1.Button5.Enabled = True
            Form1.Button6.Enabled = True
            Form1.NumericUpDown2.Enabled = True
            Form1.NumericUpDown3.Enabled = True
            Form1.NumericUpDown4.Enabled = True
        Else
            StopClickFrag = 0
        End If
    End Sub

    '指定再生・最後まで再生終了時の処理
    Public Sub UnViewWn()
        ' Counterpart of ViewWn, which restores neither HScrollBar1, Button4 nor Form2's stop
        ' menu; EnablePlay and EnablePause turn those back on. Neither path shown re-enables
        ' PictureBox10 or GroupBox7.
        Form1.Button1.Enabled = False
        Form2.Button1.Enabled = False
        Form2.再生ToolStripMenuItem.Enabled = False
        Form1.Button4.Enabled = False
        Form2.Button2.Enabled = False
        Form2.停止ToolStripMenuItem.Enabled = False
        Form2.最初から再生ToolStripMenuItem.Enabled = False
        Form1.HScrollBar1.Enabled = False
        Form1.HScrollBar2.Enabled = False
        Form1.PictureBox1.Visible = False
        Form2.HScrollBar1.Enabled = False
        Form1.Button3.Enabled = False
        Form1.Button5.Enabled = False
        Form1.Button6.Enabled = False
        Form1.NumericUpDown2.Enabled = False
        Form1.NumericUpDown3.Enabled = False
        Form1.NumericUpDown4.Enabled = False
        Form1.PictureBox10.Visible = False
        Form1.GroupBox7.Enabled = False
    End Sub

    Public Sub PicReWrite() '指定ウィンドウの表示
        Dim i As Integer
        ' The loop runs from 0 to WnCount inclusive, so MediaWn and HideWin need at least WnCount
        ' + 1 entries. A HideWin value of 1 shows the window, and any other value hides it.
        For i = 0 To WnCount
            If HideWin(i) = 1 Then
                MediaWn(i).Visible = True
            Else
                MediaWn(i).Visible = False
            End If
            ' Form2.PictureBox1 becomes a white border one pixel larger on each side of the
            ' selected window SelWn. A window at Left 100, Top 50, sized 320 by 240, gives a box
            ' at 99, 49, sized 322 by 242. The bounds depend only on SelWn, so every pass sets the
            ' same values.
            With Form2.PictureBox1
                .BackColor = Color.White
                .Left = MediaWn(SelWn).Left - 1
                .Top = MediaWn(SelWn).Top - 1
                .Width = MediaWn(SelWn).Width + 2
                .Height = MediaWn(SelWn).Height + 2
            End With
        Next
    End Sub

    Public Sub HideSetting()
        If SetSizeMode = 1 Then
            Exit Sub
        End If
    End Sub

    Public Sub EnableStop()
        Dim Ic As Integer
        Dim i As Integer
        ' ModePlay 0 marks the stopped state; EnablePlay uses 1 and EnablePause uses 2. The
        ' Enabled and Visible assignments of 0 and 1 rely on VB's implicit conversion, where 0
        ' becomes False and 1 becomes True.
        ModePlay = 0
        Form1.Button4.Enabled = 0
        Form1.Button10.Enabled = 0
        Form1.Button11.Enabled = 0
        ' Button1 and the play menu are turned on here but can be turned off again by the
        ' loaded-window check at the end, so that check has to stay last.
        Form1.Button1.Enabled = 1
        Form2.Button1.Enabled = 1
        Form2.Button2.Enabled = 0
        Form2.Button11.Enabled = 0
        Form2.Button12.Enabled = 0
        ' Both buttons take the play artwork, as in EnablePause and unlike EnablePlay, which shows
        ' the pause artwork.
        Form1.Button1.Image = My.Resources.再生ボタン
        Form2.Button1.Image = My.Resources.再生ボタンmini
        Form1.HScrollBar1.Enabled = 0
        Form1.HScrollBar2.Enabled = 0
        Form1.PictureBox1.Visible = 0
        Form2.HScrollBar1.Enabled = 0
        Form1.NumericUpDown1.Enabled = 0
        Form1.Label7.Enabled = 0
        Form1.NumericUpDown1.Enabled = 0
        Form1.Button2.Enabled = 0
        Form1.Button12.Enabled = 0
        Form1.Button13.Enabled = 0
        Form2.セット位置にシフトToolStripMenuItem.Enabled = 0
        Form2.ToolStripMenuItem1.Enabled = 0
        Form2.ToolStripMenuItem2.Enabled = 0
        Form1.動画の一括移動ToolStripMenuItem.Enabled = 1
        Form1.動画の一括コピーToolStripMenuItem.Enabled = 1
        Form2.再生ToolStripMenuItem.Enabled = True
        Form2.再生ToolStripMenuItem.Text = "再生"
        Form2.停止ToolStripMenuItem.Enabled = False
        Form2.最初から再生ToolStripMenuItem.Enabled = False
        Form2.動画を登録ToolStripMenuItem.Enabled = True
        Form2.動画を削除ToolStripMenuItem.Enabled = True
        Form1.動画を登録ToolStripMenuItem.Enabled = True
        Form1.動画を削除ToolStripMenuItem.Enabled = True
        Form1.初期化全動画を閉じるToolStripMenuItem.Enabled = True
        Form1.ウィンドウ数の設定ToolStripMenuItem.Enabled = True
        Form1.動画を閉じるToolStripMenuItem.Enabled = True
        Form2.動画を変更ToolStripMenuItem.Enabled = True
        Form1.動画を変更ToolStripMenuItem1.Enabled = True
        Form1.動画を変更ToolStripMenuItem.Enabled = True
        Form1.GroupBox3.Enabled = False 'スクロールバー
        Form1.GroupBox4.Enabled = False 'スライド移動
        Form1.GroupBox5.Enabled = False 'タグジャンプ
        Form2.Button4.Enabled = False 'タグジャンプボタン
        Form2.Button5.Enabled = False
        Form2.Button6.Enabled = False
        Form2.Button9.Enabled = False
        Form2.Button8.Enabled = False
        Form2.Button7.Enabled = False
        Form2.Button10.Enabled = False
        '下の処理をしないと、プレイヤーとマウスパッドのタイトルバーにファイル名が反映されない。
        'そのため、オートプレイを使うことができない。
        Form2.Text = AppName & AppNameBut & " [" & NowFileName & "]"
        Form2.Label1.Text = "[" & NowFileName & "]"
        ' EnableStop sets SlideArrow to 1, while EnablePlay and EnablePause set it to False, so
        ' the stopped state holds the opposite value to the other two.
        SlideArrow = 1 'フレーム移動開始
        Ic = 0
        ' Counts the windows that have a non-empty URL. With WnCount 3 and files in windows 0 and
        ' 2, Ic becomes 2 and the play controls stay enabled. With no files loaded, Ic is 0 and
        ' play, the three numeric inputs and their labels are disabled.
        For i = 0 To WnCount
            If MediaWn(i).URL <> "" Then
                Ic = Ic + 1
            End If
        Next
        If Ic = 0 Then
            Form1.Button1.Enabled = False
            Form2.Button1.Enabled = False
            Form2.再生ToolStripMenuItem.Enabled = False
            Form1.NumericUpDown2.Enabled = False
            Form1.Label11.Enabled = False
            Form1.NumericUpDown4.Enabled = False
            Form1.Label4.Enabled = False
            Form1.NumericUpDown3.Enabled = False
            Form1.Label1.Enabled = False
        Else
            Form1.Button1.Enabled = True
            Form2.Button1.Enabled = True
            Form2.再生ToolStripMenuItem.Enabled = True
            Form1.NumericUpDown2.Enabled = True
            Form1.Label11.Enabled = True
            Form1.NumericUpDown4.Enabled = True
            Form1.Label4.Enabled = True
            Form1.NumericUpDown3.Enabled = True
            Form1.Label1.Enabled = True
        End If
    End Sub

    Public Sub EnablePlay()
        ' Playing state: transport, seek and tag-jump controls are enabled, and the play menu is
        ' relabeled as pause. The batch move and copy, initialize, window-count and change-video
        ' menus are disabled while ModePlay is 1.
        ModePlay = 1
        Form1.Button4.Enabled = 1
        Form1.Button10.Enabled = 1
        Form1.Button11.Enabled = 1
        Form1.Button1.Enabled = 1
        Form2.Button1.Enabled = 1
        Form2.Button2.Enabled = 1
        Form2.Button11.Enabled = 1
        Form2.Button12.Enabled = 1
        Form1.Button1.Image = My.Resources.一時停止ボタン
        Form2.Button1.Image = My.Resources.一時停止ボタンmini
        Form1.HScrollBar1.Enabled = 1
        Form1.HScrollBar2.Enabled = 1
        Form1.PictureBox1.Visible = 1
        Form2.HScrollBar1.Enabled = 1
        Form1.Button2.Enabled = 1
        Form1.Button12.Enabled = 1
        Form1.Button13.Enabled = 1
        Form1.NumericUpDown1.Enabled = 1
        Form1.Label7.Enabled = 1
        Form1.Button2.Enabled = 1
        Form1.Button12.Enabled = 1
        Form1.Button13.Enabled = 1
        Form2.セット位置にシフトToolStripMenuItem.Enabled = 1
        Form2.ToolStripMenuItem1.Enabled = 1
        Form2.ToolStripMenuItem2.Enabled = 1
        Form1.NumericUpDown2.Enabled = True
        Form1.Label11.Enabled = True
        Form1.NumericUpDown4.Enabled = True
        Form1.Label4.Enabled = True
        Form1.動画の一括移動ToolStripMenuItem.Enabled = False
        Form1.動画の一括コピーToolStripMenuItem.Enabled = False
        Form2.再生ToolStripMenuItem.Enabled = True
        Form2.再生ToolStripMenuItem.Text = "一時停止"
        Form2.停止ToolStripMenuItem.Enabled = True
        Form2.最初から再生ToolStripMenuItem.Enabled = True
        Form2.動画を登録ToolStripMenuItem.Enabled = True
        Form2.動画を削除ToolStripMenuItem.Enabled = True
        Form1.動画を登録ToolStripMenuItem.Enabled = True
        Form1.動画を削除ToolStripMenuItem.Enabled = True
        Form1.初期化全動画を閉じるToolStripMenuItem.Enabled = False
        Form1.ウィンドウ数の設定ToolStripMenuItem.Enabled = False
        Form1.動画を閉じるToolStripMenuItem.Enabled = True
        Form2.動画を変更ToolStripMenuItem.Enabled = False
        Form1.動画を変更ToolStripMenuItem1.Enabled = False
        Form1.動画を変更ToolStripMenuItem.Enabled = False
        ' PictureBox1 is colored red in both the playing and the paused state.
        Form1.PictureBox1.BackColor = Color.Red
        Form1.GroupBox3.Enabled = True
        Form1.GroupBox4.Enabled = True 'スライドバー
        Form1.GroupBox5.Enabled = True 'タグジャンプ
        Form2.Button4.Enabled = True 'タグジャンプボタン
        Form2.Button5.Enabled = True
        Form2.Button6.Enabled = True
        Form2.Button9.Enabled = True
        Form2.Button8.Enabled = True
        Form2.Button7.Enabled = True
        Form2.Button10.Enabled = True
        SlideArrow = False 'フレーム移動開始
        ' WnChange runs only after every control and SlideArrow has been set, so it sees the
        ' finished new state.
        WnChange()
    End Sub

    Public Sub EnablePause()
        ' The paused state matches EnablePlay except in four places. The buttons show the play
        ' artwork, the menu reads 再生 again, the restart menu is disabled, and Label11 and Label4
        ' are left as they were.
        ModePlay = 2
        Form1.Button4.Enabled = 1
        Form1.Button10.Enabled = 1
        Form1.Button11.Enabled = 1
        Form1.Button1.Enabled = 1
        Form2.Button1.Enabled = 1
        Form2.Button2.Enabled = 1
        Form2.Button11.Enabled = 1
        Form2.Button12.Enabled = 1
        Form1.Button1.Image = My.Resources.再生ボタン
        Form2.Button1.Image = My.Resources.再生ボタンmini
        Form1.HScrollBar1.Enabled = 1
        Form1.HScrollBar2.Enabled = 1
        Form1.PictureBox1.Visible = 1
        Form2.HScrollBar1.Enabled = 1
        Form1.Button2.Enabled = 1
        Form1.Button12.Enabled = 1
        Form1.Button13.Enabled = 1
        Form1.NumericUpDown1.Enabled = 1
        Form1.Label7.Enabled = 1
        Form1.Button2.Enabled = 1
        Form1.Button12.Enabled = 1
        Form1.Button13.Enabled = 1
        Form2.セット位置にシフトToolStripMenuItem.Enabled = 1
        Form2.ToolStripMenuItem1.Enabled = 1
        Form2.ToolStripMenuItem2.Enabled = 1
        Form1.NumericUpDown2.Enabled = True
        Form1.NumericUpDown4.Enabled = True
        Form1.動画の一括移動ToolStripMenuItem.Enabled = False
        Form1.動画の一括コピーToolStripMenuItem.Enabled = False
        Form2.再生ToolStripMenuItem.Enabled = True
        Form2.再生ToolStripMenuItem.Text = "再生"
        Form2.停止ToolStripMenuItem.Enabled = True
        Form2.最初から再生ToolStripMenuItem.Enabled = False
        Form2.動画を登録ToolStripMenuItem.Enabled = True
        Form2.動画を削除ToolStripMenuItem.Enabled = True
        Form1.動画を登録ToolStripMenuItem.Enabled = True
        Form1.動画を削除ToolStripMenuItem.Enabled = True
        Form1.初期化全動画を閉じるToolStripMenuItem.Enabled = False
        Form1.ウィンドウ数の設定ToolStripMenuItem.Enabled = False
        Form1.動画を閉じるToolStripMenuItem.Enabled = True
        Form2.動画を変更ToolStripMenuItem.Enabled = False
        Form1.動画を変更ToolStripMenuItem1.Enabled = False
        Form1.動画を変更ToolStripMenuItem.Enabled = False
        Form1.PictureBox1.BackColor = Color.Red
        Form1.GroupBox3.Enabled = True
        Form1.GroupBox4.Enabled = True 'スライドバー
        Form1.GroupBox5.Enabled = True 'タグジャンプ
        Form2.Button4.Enabled = True 'タグジャンプボタン
        Form2.Button5.Enabled = True
        Form2.Button6.Enabled = True
        Form2.Button9.Enabled = True
        Form2.Button8.Enabled = True
        Form2.Button7.Enabled = True
        Form2.Button10.Enabled = True
        SlideArrow = False 'フレーム移動開始
        WnChange()
    End Sub

    Public Sub KeyWrite() 'キーコンフィグ設定表示
        With FormKeyConfig
            ' KeyChange writes its result to the shared KeyCodeBack, so each label must be
            ' assigned right after its own KeyChange call, before the next call overwrites the
            ' value. Label numbers do not follow the call order: for example, KeySt goes to
            ' Label18 and KeyMovSt to Label13.
            KeyChange(KeyBack)
            .Label2.Text = KeyCodeBack
            KeyChange(KeyFord)
            .Label3.Text = KeyCodeBack
            KeyChange(KeyStart)
            .Label4.Text = KeyCodeBack
            KeyChange(KeyStop)
            .Label5.Text = KeyCodeBack
            KeyChange(KeyReroad)
            .Label6.Text = KeyCodeBack
            KeyChange(KeyTBack)
            .Label7.Text = KeyCodeBack
            KeyChange(KeyTFord)
            .Label8.Text = KeyCodeBack
            KeyChange(KeySet)
            .Label9.Text = KeyCodeBack
            KeyChange(KeySt)
            .Label18.Text = KeyCodeBack
            KeyChange(KeyEn)
            .Label20.Text = KeyCodeBack
            KeyChange(KeyMovSt)
            .Label13.Text = KeyCodeBack
            KeyChange(KeyMovRep)
            .Label14.Text = KeyCodeBack
            KeyChange(KeyMovSet)
            .Label15.Text = KeyCodeBack
            KeyChange(KeyShiftSt)
            .Label10.Text = KeyCodeBack
            KeyChange(KeyShiftRep)
            .Label11.Text = KeyCodeBack
            KeyChange(KeyShiftSet)
            .Label12.Text = KeyCodeBack
            KeyChange(KeyChapBack)
            .Label16.Text = KeyCodeBack
            KeyChange(KeyChapFord)
            .Label17.Text = KeyCodeBack
            ' Setting Value throws ArgumentOutOfRangeException if PitchRoll lies outside the
            ' control's Minimum to Maximum range.
            .NumericUpDown1.Value = PitchRoll
        End With
    End Sub

    Public Sub KeyChange(ByVal Code)
        ' Code has no declared type, so it arrives as Object and is converted for both the index
        ' and Chr. With KeyDisp(65) empty the result is Chr(65), "A"; with a name stored there,
        ' that name is used instead. An index beyond KeyDisp's bounds raises
        ' IndexOutOfRangeException, and Chr rejects codes outside -32768 to 65535 with an
        ' ArgumentException.
        If KeyDisp(Code) = "" Then
            KeyCodeBack = Chr(Code)
        Else
            KeyCodeBack = KeyDisp(Code)
        End If
    End Sub


End Module
