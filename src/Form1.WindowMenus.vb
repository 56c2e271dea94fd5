' Menu handlers and helpers on the main form that act on the grid of media windows (indices 0 to
' WnCount), all working through shared per-window arrays such as MediaWn, HideWin, ShiftPoint and
' PictureBoxPic. They clear shifts, open the sort dialog, show or hide windows, and reset
' everything to the initial state. Timer4_Tick swaps every stored setting between windows SwapA
' and SwapB. It does this only once every loaded player has stopped, and then it hands over to
' Timer12. Most handlers end by calling WnChange, SetSize or ChangeFR(0), so the display is
' rebuilt after the shared state changes.
Option Strict Off
Option Explicit On
Imports WMPLib
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	Private Sub 全動画のシフトをクリアToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全動画のシフトをクリアToolStripMenuItem.Click
		
		' Counts windows with a non-empty URL; with none, the whole handler does nothing.
		Dim MediaCount As Integer = 0
		Dim AllTime As Single
		Dim Xw As Integer
		
		'動画数カウント
		For Xw = 0 To WnCount
			If MediaWn(Xw).URL <> "" Then
				MediaCount = MediaCount + 1
			End If
		Next Xw
		If MediaCount > 0 Then
			'全再生時間を算出
			AllTime = 0
			' Zeroes the shift of each loaded window and keeps the longest duration, e.g. clips of
			' 30 and 45 seconds give AllTime 45.
			For Xw = 0 To WnCount
				If MediaWn(Xw).URL <> "" Then
					ShiftPoint(Xw) = 0
					If AllTime < MediaWn(Xw).currentMedia.duration Then
						AllTime = MediaWn(Xw).currentMedia.duration
					End If
				End If
			Next Xw
			
			' Selects the first window that holds a video; Exit For stops at the lowest index.
			For Xw = 0 To WnCount
				If MediaWn(Xw).URL <> "" Then
					SelWn = Xw
					Exit For
				End If
			Next Xw
			
			' The timeline becomes 0 to AllTime, with SetPoint at its midpoint, e.g. 45 gives
			' SetPoint 22.5.
			AllEn = AllTime
			StPoint = 0
			EnPoint = AllTime
			SetPoint = (EnPoint - StPoint) / 2
			ScrollbarView()
			HScrollBar2.Value = 0
			Form2.HScrollBar1.Value = 0
			
			LinePaint()
			AllStop()
			EnableStop()
			WnChange()
			'再生
			ChangeFR(0)
		End If
		
	End Sub
	
	Private Sub 連続再生ソートToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 連続再生ソートToolStripMenuItem.Click
		
		Dim MediaCount As Integer = 0
		Dim Xw As Integer
		'動画数カウント
		For Xw = 0 To WnCount
			If MediaWn(Xw).URL <> "" Then
				MediaCount = MediaCount + 1
			End If
		Next Xw
		' Raising the form with TopMost True then False brings it to the front before the message
		' box appears.
		If MediaCount = 0 Then
			TopMost = True
			TopMost = False
			TopForm = 1
			MsgBox("動画が開かれていません", MsgBoxStyle.OkOnly)
		ElseIf MediaCount = 1 Then
			TopMost = True
			TopMost = False
			TopForm = 1
			MsgBox("この操作には動画が2つ以上開かれている必要があります", MsgBoxStyle.OkOnly)
		Else
			' Preloads Form5 from the stored SortNum and SortMenu; a SortMenu outside 0 to 2
			' leaves the radio buttons as they were.
			With Form5
				.NumericUpDown1.Value = SortNum
				Select Case SortMenu
					Case 0
						.RadioButton1.Checked = True
					Case 1
						.RadioButton2.Checked = True
					Case 2
						.RadioButton3.Checked = True
				End Select
				.ShowDialog(Me)
			End With
		End If
		
	End Sub
	
	Private Sub 製品版の登録ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 製品版の登録ToolStripMenuItem.Click
		With LicenseForm
			.ShowDialog(Me)
		End With
	End Sub
	
	Private Sub 動画ウィンドー設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 動画ウィンドー設定ToolStripMenuItem.Click
		' Ignored while KeyLock is 1. The window-count item is only enabled here when AllNowPoint
		' is -1, which the reset handler sets.
		If KeyLock = 1 Then
			Exit Sub
		End If
		If AllNowPoint = -1 Then
			ウィンドウ数の設定ToolStripMenuItem.Enabled = True
		End If
	End Sub
	
	Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
		
		' Polls until no loaded player is playing; windows without a URL count toward neither
		' total.
		Dim MovCount, Xw, StopCount As Integer
		
		MovCount = 0
		StopCount = 0
		
		For Xw = 0 To WnCount
			If MediaWn(Xw).URL <> "" Then
				
				MovCount = MovCount + 1
				If MediaWn(Xw).playState = WMPLib.WMPPlayState.wmppsReady Or MediaWn(Xw).playState = WMPLib.WMPPlayState.wmppsStopped Or MediaWn(Xw).playState = WMPLib.WMPPlayState.wmppsPaused Then
					StopCount = StopCount + 1
				End If
			End If
		Next Xw
		
		' The swap runs only when every loaded player is ready, stopped or paused, so no media is
		' cleared while it plays.
		If MovCount = StopCount Then
			' SwapA's values are buffered here before being overwritten. The mute flag passes
			' through a String, which Option Strict Off allows.
			Dim SSAry(20) As String
			Dim FSAry(20) As Single
			SSAry(0) = MediaWn(SwapA).URL
			SSAry(1) = MediaWn(SwapA).settings.mute
			SSAry(2) = PictureBoxPic(SwapA).ImageLocation
			SSAry(3) = ZipPath(SwapA, 0)
			SSAry(4) = ZipPath(SwapA, 1)
			SSAry(5) = URLKeep(SwapA)
			SSAry(6) = PulFileA(SwapA)
			SSAry(7) = PulFileAA(SwapA)
			SSAry(8) = PulFileAAA(SwapA)
			
			FSAry(0) = ShiftPoint(SwapA)
			FSAry(1) = MediaWn(SwapA).Width
			FSAry(2) = MediaWn(SwapA).Height
			FSAry(3) = MediaWn(SwapA).settings.volume
			FSAry(4) = MediaStEn(SwapA, 0)
			FSAry(5) = MediaStEn(SwapA, 1)
			FSAry(6) = MediaStEn(SwapA, 2)
			FSAry(7) = CstWnLoc(SwapA, 2)
			FSAry(8) = CstWnLoc(SwapA, 3)
			FSAry(9) = ZipPoint(SwapA)
			FSAry(10) = MuteSw(SwapA)
			
			' Each window's URL is cleared, and the other window's path is recorded in SwapMovPath
			' with the target index in SwapMovNo, instead of being assigned directly.
			MediaWn(SwapA).URL = ""
			SwapMovPath(0) = MediaWn(SwapB).URL
			SwapMovNo(0) = SwapA
			
			
			ShiftPoint(SwapA) = ShiftPoint(SwapB)
			MediaWn(SwapA).Width = MediaWn(SwapB).Width
			MediaWn(SwapA).Height = MediaWn(SwapB).Height
			MediaWn(SwapA).settings.volume = MediaWn(SwapB).settings.volume
			MediaWn(SwapA).settings.mute = MediaWn(SwapB).settings.mute
			MediaStEn(SwapA, 0) = MediaStEn(SwapB, 0)
			MediaStEn(SwapA, 1) = MediaStEn(SwapB, 1)
			MediaStEn(SwapA, 2) = MediaStEn(SwapB, 2)
			PictureBoxPic(SwapA).ImageLocation = PictureBoxPic(SwapB).ImageLocation
			If PictureBoxPic(SwapA).ImageLocation <> "" Then
				PictureBoxPic(SwapA).Visible = True
			End If
			ZipPath(SwapA, 0) = ZipPath(SwapB, 0)
			ZipPath(SwapA, 1) = ZipPath(SwapB, 1)
			URLKeep(SwapA) = URLKeep(SwapB)
			
			PulFileA(SwapA) = PulFileA(SwapB)
			PulFileAA(SwapA) = PulFileAA(SwapB)
			PulFileAAA(SwapA) = PulFileAAA(SwapB)
			
			CstWnLoc(SwapA, 2) = CstWnLoc(SwapB, 2)
			CstWnLoc(SwapA, 3) = CstWnLoc(SwapB, 3)
			ZipPoint(SwapA) = ZipPoint(SwapB)
			MuteSw(SwapA) = MuteSw(SwapB)
			
			' SwapB is read from the SwapA values copied above, so this block must run after
			' SwapMovPath(0) has captured SwapB's URL.
			MediaWn(SwapB).URL = ""
			SwapMovPath(1) = SSAry(0)
			SwapMovNo(1) = SwapB

			
			MediaWn(SwapB).settings.mute = SSAry(1)
			ShiftPoint(SwapB) = FSAry(0)
			MediaWn(SwapB).Width = FSAry(1)
			MediaWn(SwapB).Height = FSAry(2)
			MediaWn(SwapB).settings.volume = FSAry(3)
			MediaStEn(SwapB, 0) = FSAry(4)
			MediaStEn(SwapB, 1) = FSAry(5)
			MediaStEn(SwapB, 2) = FSAry(6)
			PictureBoxPic(SwapB).ImageLocation = SSAry(2)
			ZipPath(SwapB, 0) = SSAry(3)
			ZipPath(SwapB, 1) = SSAry(4)
			URLKeep(SwapB) = SSAry(5)
			PulFileA(SwapB) = SSAry(6)
			PulFileAA(SwapB) = SSAry(7)
			PulFileAAA(SwapB) = SSAry(8)
			CstWnLoc(SwapB, 2) = FSAry(7)
			CstWnLoc(SwapB, 3) = FSAry(8)
			ZipPoint(SwapB) = FSAry(9)
			MuteSw(SwapB) = FSAry(10)
			
			' ChkZipFlag is read straight after chkZip, so the call must come first. When set, the
			' archive is reopened under this window's own index, because the extraction folder
			' AppFolder\exttemp\<index> depends on the index.
			chkZip(ZipPath(SwapA, 0))
			PicList(SwapA).Items.Clear()
			If ChkZipFlag > 0 Then
				ZipOpen(ZipPath(SwapA, 0), ZipPath(SwapA, 1), SwapA)
				PictureBoxPic(SwapA).ImageLocation = IO.Path.Combine(AppFolder, "exttemp", CStr(SwapA), ZipPath(SwapA, 1))
				ZipListUp(ZipPath(SwapA, 0), SwapA)
			End If
			
			chkZip(ZipPath(SwapB, 0))
			PicList(SwapB).Items.Clear()
			If ChkZipFlag > 0 Then
				ZipOpen(ZipPath(SwapB, 0), ZipPath(SwapB, 1), SwapB)
				PictureBoxPic(SwapB).ImageLocation = IO.Path.Combine(AppFolder, "exttemp", CStr(SwapB), ZipPath(SwapB, 1))
				ZipListUp(ZipPath(SwapB, 0), SwapB)
			End If
			
			If PictureBoxPic(SwapB).ImageLocation <> "" Then
				PictureBoxPic(SwapB).Visible = True
			End If
			' Exchanges entries 0 to 20 of PlayCtl; the 2D arrays are swapped element by element
			' through a temporary.
			Dim XGG As Integer
			For XGG = 0 To 20
				'移動【】
				Dim gg1 As Integer
				gg1 = PlayCtl(SwapA, XGG)
				PlayCtl(SwapA, XGG) = PlayCtl(SwapB, XGG)
				PlayCtl(SwapB, XGG) = gg1
			Next XGG
			'ここまで
			For XGG = 0 To 20
				'移動【】
				Dim gg1 As Integer
				gg1 = PlayE(SwapA, XGG, 0)
				PlayE(SwapA, XGG, 0) = PlayE(SwapB, XGG, 0)
				PlayE(SwapB, XGG, 0) = gg1
				gg1 = PlayE(SwapA, XGG, 1)
				PlayE(SwapA, XGG, 1) = PlayE(SwapB, XGG, 1)
				PlayE(SwapB, XGG, 1) = gg1
				gg1 = PlayESum(SwapA, XGG)
				PlayESum(SwapA, XGG) = PlayESum(SwapB, XGG)
				PlayESum(SwapB, XGG) = gg1
			Next XGG
			' A panel is hidden only when its window ends up with no image.
			If PictureBoxPic(SwapA).ImageLocation = "" Then
				PanelPic(SwapA).Visible = False
			End If
			If PictureBoxPic(SwapB).ImageLocation = "" Then
				PanelPic(SwapB).Visible = False
			End If
			StopMov(SwapB)
			' Timer4 is disabled so the swap happens once, then Timer12 is started with RoteMov
			' reset.
			Timer4.Enabled = False
			RoteMov = 0
			Timer12.Enabled = True
			EnableStop()
			' Overwrite-save is enabled only when the project already has a name other than
			' DefaultFileName.
			If NowFileName <> DefaultFileName Then
				上書き保存ToolStripMenuItem.Enabled = True
				Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = True
			End If
			Cursor = System.Windows.Forms.Cursors.Default
			Form2.Cursor = System.Windows.Forms.Cursors.Default
		End If
	End Sub
	
	Private Sub GroupBox2_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GroupBox2.DragOver
		Dim OldSelWn As Integer = SelWn
		' The cursor is converted to form client coordinates, and each row is tested against its
		' ProgressBar offset by GroupBox2.Top.
		Dim Mpos As Point = PointToClient(System.Windows.Forms.Cursor.Position)
		Dim MouseyPos As Integer = Mpos.Y
		' DragFrag stays 1 while the selection may change during the drag, and WnChange runs only
		' when the row under the cursor differs from the old selection.
		DragFrag = 1
		For Xw As Integer = 0 To WnCount
			If MouseyPos > GroupBox2.Top + ProgressBar(Xw).Top And MouseyPos < GroupBox2.Top + ProgressBar(Xw).Top + ProgressBar(Xw).Size.Height Then
				SelWn = Xw
				If SelWn <> OldSelWn Then
					WnChange()
				End If
				Exit For
			End If
		Next
		DragFrag = 0
	End Sub
	
	Private Sub GroupBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, GroupBox1.MouseDown, GroupBox2.MouseDown
		EnterFocus()
	End Sub
	Public Sub EnterFocus() 'enterはdefaultbutton相当、現在フォーカスがあるテキストの内容を反映
		' Disabling a focused control moves focus away, which commits its typed value, and
		' re-enabling it makes it usable again.
		If TextBox9.Focused = True Then
			TextBox9.Enabled = False
			TextBox9.Enabled = True
		End If
		If NumericUpDown1.Focused = True Then
			NumericUpDown1.Enabled = False
			NumericUpDown1.Enabled = True
		End If
		If NumericUpDown2.Focused = True Then
			NumericUpDown2.Enabled = False
			NumericUpDown2.Enabled = True
		End If
		If NumericUpDown4.Focused = True Then
			NumericUpDown4.Enabled = False
			NumericUpDown4.Enabled = True
		End If
		If NumericUpDown3.Focused = True Then
			NumericUpDown3.Enabled = False
			NumericUpDown3.Enabled = True
		End If
	End Sub
	Private Sub PrBar7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrBar7.Click
	End Sub
	
	Private Sub 編集ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 編集ToolStripMenuItem.Click
		Dim MovCount As Integer = 0
		Dim Xw As Integer
		' Counts videos up to WindowCount to set menu state: none disables all four items, one
		' enables only fit, and two or more enable all of them.
		For Xw = 0 To WindowCount
			If MediaWn(Xw).URL <> "" Then
				MovCount = MovCount + 1
			End If
		Next Xw
		With Me
			.全動画のシフトをクリアToolStripMenuItem.Enabled = False
			.連続再生ソートToolStripMenuItem.Enabled = False
			.再生範囲をフィットToolStripMenuItem.Enabled = False
			.シフト位置を数値で指定ToolStripMenuItem.Enabled = False
			If MovCount > 0 Then
				.再生範囲をフィットToolStripMenuItem.Enabled = True
				If MovCount > 1 Then
					.全動画のシフトをクリアToolStripMenuItem.Enabled = True
					.連続再生ソートToolStripMenuItem.Enabled = True
					.シフト位置を数値で指定ToolStripMenuItem.Enabled = True
				End If
			End If
		End With
	End Sub
	
	Public Sub 選択ウィンドウを表示非表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選択ウィンドウを表示非表示ToolStripMenuItem.Click
    Dim Xs, Xw, Xcc As Integer
    If CheckBox4.Checked = True Then
      TopMost = True
      TopMost = False
      TopForm = 1
      MsgBox("「再生動画のみ表示」がチェックされています。")
      'Form1メニュー上で非表示にその他クリアとそれぞれ条件が異なるため
      'ダイアログBOXメッセージ表示
      '別ウィンドウのメニューから編集選択ウィンドウ表示・非表示を行った際は
      'メニュー上での非表示処理のみとする
    Else
      ' Toggles HideWin for every window marked in CopyIndex (18 slots), where HideWin 1 means
      ' shown.
      For Xs = 0 To 17
        If CopyIndex(Xs) = 1 Then
          HideWin(Xs) = 1 - HideWin(Xs)
        End If
      Next Xs
      ' If the selected window was just hidden, the first shown window is selected, and GoTo
      ' leaves the loop at that point. If none is shown, SelWn stays unchanged.
      If HideWin(SelWn) = 0 Then
        For Xw = 0 To WnCount
          If HideWin(Xw) = 1 Then
            SelWn = Xw
            GoTo FFC
          End If
        Next Xw
      End If
FFC:
      ' Marks are cleared and their overlay pictures hidden after every toggle.
      For Xcc = 0 To 17
        CopyIndex(Xcc) = 0
        If AddCopyPic(Xcc).Visible Then
          AddCopyPic(Xcc).Visible = False
        End If
      Next Xcc
      WnChange()
      HideSetting()
      SetSize()
      ChangeFR(0)
    End If
    'Form1メニューより選択ウィンドウ表示非表示、
    Return
	End Sub
	
  Public Sub 全ウィンドウを表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全ウィンドウを表示ToolStripMenuItem.Click
    Dim Xs, Xw As Integer
    For Xs = 0 To 17
      CopyIndex(Xs) = 0
      If AddCopyPic(Xs).Visible Then
        AddCopyPic(Xs).Visible = False
      End If
    Next Xs
    ' Mc records whether any window was hidden, so ChangeFR(0) only runs when something actually
    ' changes.
    Dim Mc As Integer = 0
    For Xw = 0 To WindowCount
      If HideWin(Xw) = 0 Then
        Mc = 1
      End If
      HideWin(Xw) = 1
    Next Xw
    If Mc = 1 Then
      ChangeFR(0)
    End If
    WnChange()
    SetSize()
    ' Showing all windows also unchecks CheckBox4.
    CheckBox4.Checked = False
    'Form1メニューより全ウィンドウを表示
    Return
	End Sub
	Public Sub 未登録ウィンドウを非表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 未登録ウィンドウを非表示ToolStripMenuItem.Click
    Dim Xs, Xw, Mc As Integer
    For Xs = 0 To 17
      CopyIndex(Xs) = 0
      If AddCopyPic(Xs).Visible Then
        AddCopyPic(Xs).Visible = False
      End If
    Next Xs
    If CheckBox4.Checked = True Then
      TopMost = True
      TopMost = False
      TopForm = 1
      MsgBox("「再生動画のみ表示」がチェックされています。")
      'Form1メニュー上で動画を持ち再生動画のみ「以外」の
      '条件で表示と違うため、ダイアログBOXメッセージ表示
      '別ウィンドウより表示非表示未登録ウィンドウの表示非表示で対応可能
    Else
      Mc = 0
      Dim FrgC As Integer = 0
      ' Windows with a video or an image are shown and the rest are hidden. Mc counts windows
      ' whose state flips, and FrgC counts populated windows.
      For Xw = 0 To WnCount
        If MediaWn(Xw).URL <> "" Or PictureBoxPic(Xw).ImageLocation <> "" Then
          If HideWin(Xw) = 0 Then
            Mc = Mc + 1
          End If
          HideWin(Xw) = 1
          FrgC = FrgC + 1
        Else
          If HideWin(Xw) = 1 Then
            Mc = Mc + 1
          End If
          HideWin(Xw) = 0
        End If
      Next Xw
      ' With no populated window, window 0 is kept shown so at least one stays visible.
      If FrgC = 0 Then
        HideWin(0) = 1
        Mc = 1
      End If
      ' Only when something changed is the first shown window selected, e.g. only window 1
      ' populated gives SelWn 1; otherwise SelWn is kept.
      If Mc > 0 Then
        ChangeFR(0)
        For Xw = 0 To WnCount
          If HideWin(Xw) = 1 Then
            SelWn = Xw
            GoTo FBB
          End If
        Next Xw
      End If
FBB:
      WnChange()
      HideSetting()
      SetSize()
    End If
    '「未登録ウィンドウを非表示」
    Return
	End Sub
	Public Sub 初期化全動画を閉じるToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 初期化全動画を閉じるToolStripMenuItem.Click
    Dim Xs, Xw, XQ, XQC, YQC As Integer
    For Xs = 0 To 17
      CopyIndex(Xs) = 0
      If AddCopyPic(Xs).Visible Then
        AddCopyPic(Xs).Visible = False
      End If
    Next Xs
    
    TopMost = True
    TopMost = False
    TopForm = 1
    
    ' The default button is Cancel, so pressing Enter does not clear the project.
    Dim result As DialogResult = MessageBox.Show("全てのメディアをクリアし初期状態に戻ります", _
                                                 "確認", _
                                                 MessageBoxButtons.OKCancel, _
                                                 MessageBoxIcon.Question, _
                                                 MessageBoxDefaultButton.Button2)
    
    '何が選択されたか調べる 
    If result = DialogResult.OK Then
      '「OK」が選択された時 
      Form2.Visible = False
      Timer3.Enabled = False
      
      For Xw = 0 To WnCount
        MediaWn(Xw).Visible = False
      Next Xw
      
      Timer8.Enabled = False
      ' DoEvents lets the hidden windows and stopped timers take effect before the media are
      ' removed.
      Application.DoEvents()
      
      
      For YQC = 0 To WnCountY
        For XQC = 0 To WnCountX
          ' The grid is walked row by row, e.g. with WnCountX 2 (three columns), row 1 column 0
          ' gives index 3.
          XQ = YQC * (WnCountX + 1) + XQC
          If MediaWn(XQ).URL <> "" Or PictureBoxPic(XQ).ImageLocation <> "" Then
            RemoveMov(XQ)
            PictureBoxPic(XQ).ImageLocation = ""
            ZipPath(XQ, 0) = ""
            ZipPath(XQ, 1) = ""
              
          End If
          System.Windows.Forms.Application.DoEvents()
          
        Next XQC
      Next YQC
      
      ' Every window is reset to shown, with its four CstWnLoc entries at -1, the identity
      ' stacking order and the default panel size.
      For Xw = 0 To WindowCount
        HideWin(Xw) = 1
        For Xs = 0 To 3
          CstWnLoc(Xw, Xs) = -1
        Next Xs
        CstWnTopMost(Xw) = Xw
        PanelPic(Xw).Width = WnDefX
        PanelPic(Xw).Height = WnDefY
      Next Xw
      
      MainCamX = 0
      MainCamY = 0
      ' Layout is recalculated under mode 1 and then mode 2, and the user's mode is restored
      ' before the final SetSize.
      Dim Tpo As Integer = SetSizeMode
      SetSizeMode = 1
      SetSize()
      SetSizeMode = 2
      SetSize()
      SetSizeMode = Tpo
      SetSize()
      
      WnChange()
      
      
      '共通ハンドリング
      StPoint = 0
      NumericUpDown2.Value = 0
      
      ' AllNowPoint -1 marks the empty state, which re-enables the window-count menu item.
      AllNowPoint = -1
      
      HScrollBar1.Value = 0
      HScrollBar2.Value = 0
      Form2.HScrollBar1.Value = 0
      HScrollBar3.Value = 0
      HScrollBar6.Value = 0
      HScrollBar5.Value = 0
      
      UnViewWn()
      NowFileName = ""
      Form2.Text = AppName & AppNameBut

      StPoint = 0

      SelWn = 0
      ChangeFrag = 0
      LoadPmpFrag = 0
      上書き保存ToolStripMenuItem.Enabled = False
      Form2.プロジェクトを上書き保存ToolStripMenuItem.Enabled = False
      保存ToolStripMenuItem.Enabled = False
      Form2.PMPファイルを保存ToolStripMenuItem.Enabled = False
      LoadPath = ""
      
      ' Form2, hidden at the start of the reset, is shown again here.
      Form2.Visible = True
      RoteClear()
      ArrowLoad = 0
      EnableStop()
      SameCopyFrag = 0

    Else
      '「キャンセル」が選択された時 
    End If
  End Sub

  Public Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    '再生
    If MediaWn(SelWn).URL <> "" And HideWin(SelWn) = 1 Then
      Dim MovCount As Integer = 0
      Dim Xw As Integer
      For Xw = 0 To WindowCount
        If MediaWn(Xw).URL <> "" Then
          MovCount = MovCount + 1
        End If
      Next Xw
      ' With a single video, SetPoint temporarily takes AllNowPoint while the view is redrawn and
      ' restarted, and AllNowPoint then takes SetPoint.
      If MovCount = 1 Then
        SetPoint = AllNowPoint
        LinePaint()
        ScrollbarView()
        ChangeFR(0)
        AllNowPoint = SetPoint
      ElseIf ShiftPoint(SelWn) < AllNowPoint And PlayCtl(SelWn, 2) + ShiftPoint(SelWn) > AllNowPoint Then
        GotSlide = 1
        SlideMov(SetPoint - (AllNowPoint - ShiftPoint(SelWn)))
        LinePaint()
        ScrollbarView()
        ChangeFR(0)
        ' AllNowPoint follows SetPoint only when TimeShift is 0.
        If TimeShift = 0 Then
          AllNowPoint = SetPoint
        End If
      End If
    End If
  End Sub
End Class
