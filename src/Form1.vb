' Sets up and tears down the program's control window. At load it fills module-wide defaults and
' sizes the shared arrays, then binds controls looked up by name on Form2, Form9, Form10, Form11
' and this form into those arrays. It then restores saved state, derives the grid size, shows
' Form2 and lays everything out. The order matters: arrays must be allocated before the lookups
' fill them, and LoadState must run before the window counts are computed. On close it may offer
' to save the project, then persists state.
Imports System.Windows.Forms

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents HScrollBar2 As System.Windows.Forms.HScrollBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents PrBar5 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar4 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar3 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar2 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 編集ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 動画を登録ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 動画を削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 動画ウィンドー設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ウィンドウ数の設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HScrollBar4 As System.Windows.Forms.HScrollBar
    Friend WithEvents 動画の一括移動ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 動画の一括コピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ツールToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents キーコンフィグToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプションToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents 全動画のシフトをクリアToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 連続再生ソートToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public OpenIniCount As Integer
    Private SeekFrag As Integer
    Private ScrStop As Integer
    Public ZrLate As Single
    Private ZrSelLate As Integer

    Public SwitchScr As Integer

    ''' <summary>
    ''' Declares user32's SetCursorPos, which moves the mouse pointer to absolute screen coordinates
    ''' in pixels.
    ''' </summary>
    Public Declare Function SetCursorPos Lib "user32" (ByVal x As Integer, ByVal y As Integer) As Integer '位置制御

#Region " Windows フォーム デザイナーで生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing unless the designer added components that need disposal, so the
        ' check avoids a null call.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose must run in every case so the form's window handle and controls are
        ' released.
        MyBase.Dispose(disposing)
    End Sub

#End Region

    ''' <summary>
    ''' The start: sets the globals, allocates the module arrays, gathers the panes and bars into
    ''' the control arrays, reads State.ini, shows Form2 beside this form and lays it out.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        ' WindowCount is the highest pane index, not a count, so the loops 0 To WindowCount cover
        ' 18 panes, matching the 17-bound arrays.
        WindowCount = 17
        WnDefX = 320
        WnDefY = 240
        Clearance = 2
        KeyShift = 1
        Dim Info As New ApplicationServices.AssemblyInfo(GetType(Form1).Assembly)
        AppNameOnly = Info.Title
        AppVersion = Info.Version.ToString(3)
        AppName = AppNameOnly
        KeyLock = 1
        AppNameBut = " 無償版"
        ProStr = "バージョン " & AppVersion & "　無償版（画面数２×１のプロジェクトのみ保存できます）"
        ' Builds a per-user folder under the roaming application data directory, named after the
        ' assembly title.
        AppFolder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), AppNameOnly)
        HPAd = My.Settings.HPAd
        HPHowto = My.Settings.HPHowto
        DefaultFileName = "無題.pmp"
        CopySpace = "|*|"
        DropButton = 1
        AllNowPoint = -1
        CamDrSel = -1
        StrechDrMode = -1
        TrimFormX = 640
        TrimFormY = 480

        ' ReDim with bound 17 gives 18 slots (indexes 0 to 17), one per pane; DrPic(7) gives 8
        ' slots.
        ReDim MediaWn(17), PanelPic(17), PictureBoxPic(17), AddCopyPic(17), ProgressBar(17), PicList(17)
        ReDim MoniWin(17), MoniWin2(17), CamPanel(17), CamPic(17), DrPic(7), ListUpText(17), ListUpPmp(17)
        ReDim CopyIndex(17), TimerCount(17), ShiftPoint(17), HideWin(17), HideKeep(17), HideChk(17), MuteSw(17)
        ReDim PauseFrag(17), PauseFragA(17), StopFrag(17), SlideAllowFrag(17), PlayEint(17), PlayEintChange(17)
        ReDim PlayETime(17), SetPosition(17), URLKeep(17), ZipPoint(17), CstWnTopMost(17), NoInactiveFrag(17)
        ReDim CompMovOpen(17), DragMov(17), PulFileA(17), PulFileAA(17), PulFileAAA(17), KeepCstWnTopMost(17), CamHide(17)
        ' The later dimensions hold per-pane sub-entries; PlayCtl(i, 0 To 20) holds 21 values for
        ' pane i.
        ReDim MediaStEn(17, 3), PlayCtl(17, 20), PlayE(17, 20, 1), PlayESum(17, 20), ZipPath(17, 1), CstWnLoc(17, 3)
        ReDim LostTryFrag(17, 1), KeepCstWnLoc(17, 3), TrimKeepAll(17, 4), ErrMsgLog(36, 1), ErrCloseSel(36)
        ' The first dimension of 40 in the RollBack arrays gives 41 levels, separate from the
        ' per-pane bound.
        ReDim RollBack(40, 18, 29), RollBack2(40, 29), RollBack3(40, 18), RollBack4(40, 18), RollBack5(40, 18, 1)
        ReDim RollBackA(17, 29), RollBackAA(17, 29), RollBackA2(29), RollBackAA2(29), RollBackA3(17), RollBackA4(17)
        ReDim RollBackAA3(17), RollBackAA4(17), RollBackA5(17, 1), RollBackAA5(17, 1)
        ReDim CopyLoadStr(99), KeyDisp(255), StateA(199), strReg(599), StPointKeep(9, 1)

        For i = 0 To 17
            ' Find(...)(0) throws if no control of that name exists, so designer names must follow
            ' these patterns. Format gives "AxWindowsMediaPlayer01" for i = 0, and the panel
            ' offset maps i = 0 to Panel3.
            MediaWn(i) = Form2.Controls.Find("AxWindowsMediaPlayer" & Format(i + 1, "00"), True)(0)
            PanelPic(i) = Form2.Controls.Find("Panel" & (i + 3), True)(0)
            PictureBoxPic(i) = Form2.Controls.Find("PictureBoxPic" & i, True)(0)
            AddCopyPic(i) = Form2.Controls.Find("AddCopyPic" & i, True)(0)
            ProgressBar(i) = Controls.Find("PrBar" & (i + 1), True)(0)
            ' Each pane gets its own ListBox that is created in code and never placed on a form
            ' here.
            PicList(i) = New ListBox
            ' The two Label ranges on Form10 do not overlap: MoniWin takes Label5 to Label22 and
            ' MoniWin2 takes Label23 to Label40.
            MoniWin(i) = Form10.Controls.Find("Label" & (i + 5), True)(0)
            MoniWin2(i) = Form10.Controls.Find("Label" & (i + 23), True)(0)
            CamPanel(i) = Form9.Controls.Find("Panel" & (i + 1), True)(0)
            CamPic(i) = Form9.Controls.Find("PictureBox" & (i + 1), True)(0)
            ListUpText(i) = Form11.Controls.Find("Label" & (i + 1), True)(0)
        Next
        ' DrPic takes PictureBox19 to PictureBox26 on Form9, right after the 18 boxes bound to
        ' CamPic.
        For i = 0 To 7
            DrPic(i) = Form9.Controls.Find("PictureBox" & (i + 19), True)(0)
        Next

        ' Every pane starts with HideWin at 1, all four custom location entries at -1, top-most
        ' order equal to its index, and empty zip paths. PlayCtlCls(i) then resets that pane's
        ' play control data.
        For i = 0 To WindowCount
            HideWin(i) = 1
            For j As Integer = 0 To 3
                CstWnLoc(i, j) = -1
            Next
            CstWnTopMost(i) = i
            ZipPath(i, 0) = ""
            ZipPath(i, 1) = ""
            PlayCtlCls(i)
        Next

        ' Docks Form2 against the right edge of this form at the same height.
        Form2.Left = Left + Width
        Form2.Top = Top
        LoadState()
        ' StartWindowX and StartWindowY are only read after LoadState. For a 2×1 start, WnCountX =
        ' 1, WnCountY = 0 and WnCount = 2*1-1 = 1, the last pane index in use.
        WnCountX = StartWindowX - 1
        WnCountY = StartWindowY - 1
        WnCount = (WnCountX + 1) * (WnCountY + 1) - 1
        Form2.Text = AppName & AppNameBut
        Form2.Show()
        Form2.AllowDrop = True
        AllowDrop = True
        GroupBox1.AllowDrop = True
        GroupBox2.AllowDrop = True

        ' BFFrag is 1 only while the size mode radios and CheckBox5 are set from the loaded state,
        ' and returns to 0 right after. CheckBox5 ends checked exactly when TimeShift is 0.
        BFFrag = 1
        SizeModeRadio()
        CheckBox5.Checked = (TimeShift = 0)
        BFFrag = 0

        ' ChangeFrag is cleared only after all layout calls, so the project starts unmodified and
        ' closing at once does not prompt to save.
        StartFrag = 1
        SetSize()
        WnChange()
        EnableStop()
        UnViewWn()
        RoteClear()
        ChangeFrag = 0

        ' A project given on the command line is opened here; a second instance hands its
        ' command line to MyApplication_StartupNextInstance.
        For Each Arg As String In My.Application.CommandLineArgs
            ' The extension test is case-sensitive, so ".PMP" is not opened. Only the first
            ' matching argument is loaded.
            If Strings.Right(Arg, 4) = ".pmp" Then
                LoadPath = Arg
                LoadPMP(Arg)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Before the program ends, offers to save a changed project, then writes State.ini.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Counts the panes in use that have a movie; the save prompt appears only when something
        ' changed and at least one movie is loaded.
        Dim MovCount As Integer = 0
        For i As Integer = 0 To WnCount
            If MediaWn(i).URL <> "" Then MovCount += 1
        Next
        If ChangeFrag = 1 And MovCount > 0 Then
            ' Gives the prompt a name for a project that was never saved.
            If NowFileName = "" Then NowFileName = DefaultFileName
            ' Setting and clearing TopMost brings this form to the front so the message box is not
            ' hidden behind Form2.
            TopMost = True
            TopMost = False
            TopForm = 1
            Select Case MessageBox.Show(NowFileName & "の変更を保存しますか？", "確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    ' A project opened from a file is overwritten in place; otherwise the save-as
                    ' path runs.
                    If LoadPmpFrag = 1 Then
                        上書き保存ToolStripMenuItem_Click(sender, e)
                    Else
                        保存ToolStripMenuItem_Click(sender, e)
                    End If
                    ' A save that was cancelled or refused keeps the program open.
                    If ChangeFrag = 1 Then
                        e.Cancel = True
                        Exit Sub
                    End If
                Case Windows.Forms.DialogResult.Cancel
                    ' Cancel aborts the close and also skips SaveState, so nothing is written.
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
        ' Reached on No, after a successful save, or when no prompt was needed; state is saved in
        ' each of those cases.
        SaveState()
    End Sub

End Class
