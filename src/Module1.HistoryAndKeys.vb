' Captures the playback state of every media window into undo snapshot arrays, translates keyboard
' codes into the same actions as the buttons and menus of Form1 and Form2, and keeps the position
' controls and a recent-files position list in step with shared globals. ChangeFR is the snapshot
' routine. It writes the latest state into the RollBackA arrays, writes the state at the start of
' a burst of changes into the RollBackAA arrays, and uses Timer13 as the debounce. Nearly all
' state is shared module-level or form-level data, so these routines only read and write globals
' and call handlers on Form1 and Form2.
Partial Module Module1
    ''' <summary>
    ''' Set to 1 by every seek and chapter key handled in KeyCtl, so other code can tell that the
    ''' position was moved from the keyboard.
    ''' </summary>
    Public GotSlide As Integer

    ''' <summary>
    ''' The RollBackA arrays hold the snapshot from the most recent ChangeFR call. They must already
    ''' be sized for WindowCount + 1 windows, for 26 per-window columns, and for 12 global slots.
    ''' </summary>
    Public RollBackA As Single(,)
    Public RollBackA2 As Single()
    Public RollBackA3 As String()
    Public RollBackA4 As String()
    Public RollBackA5 As String(,)
    ''' <summary>
    ''' The RollBackAA arrays have the same layout as the RollBackA arrays. In the first branch of
    ''' ChangeFR they are filled only while Timer13 is stopped, so during a burst of calls they keep
    ''' the state from the first call.
    ''' </summary>
    Public RollBackAA As Single(,)
    Public RollBackAA2 As Single()
    Public RollBackAA3 As String()
    Public RollBackAA4 As String()
    Public RollBackAA5 As String(,)

    ''' <summary>
    ''' Mode 0 makes Timer13 fire after 1 ms; any other value waits 500 ms. When LoadPmpFrag is 0 or
    ''' MovOnFrag is 1, the current state is recorded as a pending change, the history in RollBack
    ''' slots 0–19 is wiped and ChangeFrag is set. Otherwise the state is written straight into
    ''' history slot 20.
    ''' </summary>
    Public Sub ChangeFR(ByVal Mode As Integer)
        If Mode = 0 Then
            Form1.Timer13.Interval = 1
        Else
            Form1.Timer13.Interval = 500
        End If
        If LoadPmpFrag = 0 Or MovOnFrag = 1 Then
            ' Booleans stored in these Single slots convert the VB way: a checked box is stored as
            ' -1, not 1. The same applies to mute at column 2.
            RollBackA2(0) = 1
            RollBackA2(1) = WnCountX
            RollBackA2(2) = WnCountY
            RollBackA2(3) = Form1.CheckBox3.Checked
            RollBackA2(4) = Form1.CheckBox2.Checked
            RollBackA2(5) = Form1.CheckBox4.Checked
            RollBackA2(6) = StPoint
            RollBackA2(7) = EnPoint
            RollBackA2(8) = SetPoint
            RollBackA2(9) = SetSizeMode
            RollBackA2(10) = MainCamX
            RollBackA2(11) = MainCamY

            ' Each window row has 26 numeric columns. Columns 0 and 7 are always written as 0.
            For I1 As Integer = 0 To WindowCount
                RollBackA(I1, 0) = 0
                RollBackA(I1, 1) = MediaWn(I1).settings.volume
                RollBackA(I1, 2) = MediaWn(I1).settings.mute
                RollBackA(I1, 3) = MediaStEn(I1, 0)
                RollBackA(I1, 4) = MediaStEn(I1, 1)
                RollBackA(I1, 5) = MediaStEn(I1, 2)
                RollBackA(I1, 6) = ShiftPoint(I1)
                RollBackA(I1, 7) = 0
                RollBackA(I1, 8) = HideWin(I1)
                RollBackA(I1, 9) = PlayCtl(I1, 3)
                RollBackA(I1, 10) = PlayCtl(I1, 4)
                RollBackA(I1, 11) = PlayCtl(I1, 5)
                RollBackA(I1, 12) = PlayCtl(I1, 6)
                RollBackA(I1, 13) = PlayCtl(I1, 7)
                RollBackA(I1, 14) = PlayCtl(I1, 8)
                RollBackA(I1, 15) = PlayCtl(I1, 9)
                RollBackA(I1, 16) = PlayCtl(I1, 10)
                RollBackA(I1, 17) = PlayCtl(I1, 11)
                RollBackA(I1, 18) = PlayCtl(I1, 12)
                RollBackA(I1, 19) = PlayCtl(I1, 13)
                RollBackA(I1, 20) = CstWnLoc(I1, 0)
                RollBackA(I1, 21) = CstWnLoc(I1, 1)
                RollBackA(I1, 22) = CstWnLoc(I1, 2)
                RollBackA(I1, 23) = CstWnLoc(I1, 3)
                RollBackA(I1, 24) = CstWnTopMost(I1)
                RollBackA(I1, 25) = MediaWn(I1).settings.balance
                RollBackA3(I1) = MediaWn(I1).URL
                RollBackA4(I1) = ""
                ' The 20 PlayE pairs are flattened into one string of the form
                ' "a0,b0,a1,b1,…,a19,b19,". It has 40 fields and a trailing comma, so any parser
                ' of this string must expect an empty last field.
                For I2 As Integer = 0 To 19
                    RollBackA4(I1) = RollBackA4(I1) & PlayE(I1, I2, 0) & "," & PlayE(I1, I2, 1) & ","
                Next
                RollBackA5(I1, 0) = ZipPath(I1, 0)
                RollBackA5(I1, 1) = ZipPath(I1, 1)

                Dim OutPut8 As String
                OutPut8 = RollBackA4(I1)
                OutPut8 = OutPut8
            Next
            ' A stopped timer means this call opens a new burst, so the starting state is frozen
            ' into RollBackAA before the timer is started.
            If Form1.Timer13.Enabled = False Then
                RollBackAA2(0) = 1
                RollBackAA2(1) = WnCountX
                RollBackAA2(2) = WnCountY
                RollBackAA2(3) = Form1.CheckBox3.Checked
                RollBackAA2(4) = Form1.CheckBox2.Checked
                RollBackAA2(5) = Form1.CheckBox4.Checked
                RollBackAA2(6) = StPoint
                RollBackAA2(7) = EnPoint
                RollBackAA2(8) = SetPoint
                RollBackAA2(9) = SetSizeMode
                RollBackAA2(10) = MainCamX
                RollBackAA2(11) = MainCamY

                For I1 As Integer = 0 To WindowCount
                    RollBackAA(I1, 0) = 0
                    RollBackAA(I1, 1) = MediaWn(I1).settings.volume
                    RollBackAA(I1, 2) = MediaWn(I1).settings.mute
                    RollBackAA(I1, 3) = MediaStEn(I1, 0)
                    RollBackAA(I1, 4) = MediaStEn(I1, 1)
                    RollBackAA(I1, 5) = MediaStEn(I1, 2)
                    RollBackAA(I1, 6) = ShiftPoint(I1)
                    RollBackAA(I1, 7) = 0
                    RollBackAA(I1, 8) = HideWin(I1)
                    RollBackAA(I1, 9) = PlayCtl(I1, 3)
                    RollBackAA(I1, 10) = PlayCtl(I1, 4)
                    RollBackAA(I1, 11) = PlayCtl(I1, 5)
                    RollBackAA(I1, 12) = PlayCtl(I1, 6)
                    RollBackAA(I1, 13) = PlayCtl(I1, 7)
                    RollBackAA(I1, 14) = PlayCtl(I1, 8)
                    RollBackAA(I1, 15) = PlayCtl(I1, 9)
                    RollBackAA(I1, 16) = PlayCtl(I1, 10)
                    RollBackAA(I1, 17) = PlayCtl(I1, 11)
                    RollBackAA(I1, 18) = PlayCtl(I1, 12)
                    RollBackAA(I1, 19) = PlayCtl(I1, 13)
                    RollBackAA(I1, 20) = CstWnLoc(I1, 0)
                    RollBackAA(I1, 21) = CstWnLoc(I1, 1)
                    RollBackAA(I1, 22) = CstWnLoc(I1, 2)
                    RollBackAA(I1, 23) = CstWnLoc(I1, 3)
                    RollBackAA(I1, 24) = CstWnTopMost(I1)
                    RollBackAA(I1, 25) = MediaWn(I1).settings.balance
                    RollBackAA3(I1) = MediaWn(I1).URL
                    RollBackAA4(I1) = ""
                    For I2 As Integer = 0 To 19
                        RollBackAA4(I1) = RollBackAA4(I1) & PlayE(I1, I2, 0) & "," & PlayE(I1, I2, 1) & ","
                    Next
                    RollBackAA5(I1, 0) = ZipPath(I1, 0)
                    RollBackAA5(I1, 1) = ZipPath(I1, 1)

                    Dim OutPut8 As String
                    OutPut8 = RollBackAA4(I1)
                    OutPut8 = OutPut8
                Next
                Form1.Timer13.Enabled = True
            Else
                ' Disabling and re-enabling a WinForms timer restarts its interval. Calls that
                ' arrive closer together than the interval keep pushing the tick back, and
                ' RollBackAA keeps the state from before the burst.
                Form1.Timer13.Enabled = False
                Form1.Timer13.Enabled = True
            End If
            ' Clears all 20 history slots for window indexes 0–18 and 30 columns. Slot 20 is not
            ' cleared.
            For I1 As Integer = 0 To 19
                For I2 As Integer = 0 To 18
                    For I3 As Integer = 0 To 29
                        RollBack(I1, I2, I3) = 0
                    Next
                    RollBack3(I1, I2) = ""
                    RollBack4(I1, I2) = ""
                    RollBack5(I1, I2, 0) = ""
                    RollBack5(I1, I2, 1) = ""
                Next
                For I2 As Integer = 0 To 29
                    RollBack2(I1, I2) = 0
                Next
            Next
            ChangeFrag = 1
        Else
            ' Takes the same snapshot as the other branch. Here it is not debounced and does not
            ' touch Timer13's Enabled state.
            RollBackAA2(0) = 1
            RollBackAA2(1) = WnCountX
            RollBackAA2(2) = WnCountY
            RollBackAA2(3) = Form1.CheckBox3.Checked
            RollBackAA2(4) = Form1.CheckBox2.Checked
            RollBackAA2(5) = Form1.CheckBox4.Checked
            RollBackAA2(6) = StPoint
            RollBackAA2(7) = EnPoint
            RollBackAA2(8) = SetPoint
            RollBackAA2(9) = SetSizeMode
            RollBackAA2(10) = MainCamX
            RollBackAA2(11) = MainCamY

            For I1 As Integer = 0 To WindowCount
                RollBackAA(I1, 0) = 0
                RollBackAA(I1, 1) = MediaWn(I1).settings.volume
                RollBackAA(I1, 2) = MediaWn(I1).settings.mute
                RollBackAA(I1, 3) = MediaStEn(I1, 0)
                RollBackAA(I1, 4) = MediaStEn(I1, 1)
                RollBackAA(I1, 5) = MediaStEn(I1, 2)
                RollBackAA(I1, 6) = ShiftPoint(I1)
                RollBackAA(I1, 7) = 0
                RollBackAA(I1, 8) = HideWin(I1)
                RollBackAA(I1, 9) = PlayCtl(I1, 3)
                RollBackAA(I1, 10) = PlayCtl(I1, 4)
                RollBackAA(I1, 11) = PlayCtl(I1, 5)
                RollBackAA(I1, 12) = PlayCtl(I1, 6)
                RollBackAA(I1, 13) = PlayCtl(I1, 7)
                RollBackAA(I1, 14) = PlayCtl(I1, 8)
                RollBackAA(I1, 15) = PlayCtl(I1, 9)
                RollBackAA(I1, 16) = PlayCtl(I1, 10)
                RollBackAA(I1, 17) = PlayCtl(I1, 11)
                RollBackAA(I1, 18) = PlayCtl(I1, 12)
                RollBackAA(I1, 19) = PlayCtl(I1, 13)
                RollBackAA(I1, 20) = CstWnLoc(I1, 0)
                RollBackAA(I1, 21) = CstWnLoc(I1, 1)
                RollBackAA(I1, 22) = CstWnLoc(I1, 2)
                RollBackAA(I1, 23) = CstWnLoc(I1, 3)
                RollBackAA(I1, 24) = CstWnTopMost(I1)
                RollBackAA(I1, 25) = MediaWn(I1).settings.balance
                RollBackAA3(I1) = MediaWn(I1).URL
                RollBackAA4(I1) = ""
                For I2 As Integer = 0 To 19
                    RollBackAA4(I1) = RollBackAA4(I1) & PlayE(I1, I2, 0) & "," & PlayE(I1, I2, 1) & ","
                Next
                RollBackAA5(I1, 0) = ZipPath(I1, 0)
                RollBackAA5(I1, 1) = ZipPath(I1, 1)

                Dim OutPut8 As String
                OutPut8 = RollBackAA4(I1)
                OutPut8 = OutPut8
            Next
            ' Copies 30 global values into slot 20. This reads RollBackAA2 up to index 29 even
            ' though only indexes 0–11 are written above.
            For I3 As Integer = 0 To 29
                RollBack2(20, I3) = RollBackAA2(I3)
            Next
            ' Slot 20 gets this window's snapshot from RollBackAA. Slots 0–19 of the history are
            ' left as they were.
            For I1 As Integer = 0 To WindowCount
                For I2 As Integer = 0 To 29
                    RollBack(20, I1, I2) = RollBackAA(I1, I2)
                Next
                RollBack3(20, I1) = RollBackAA3(I1)
                RollBack4(20, I1) = RollBackAA4(I1)
                RollBack5(20, I1, 0) = RollBackAA5(I1, 0)
                RollBack5(20, I1, 1) = RollBackAA5(I1, 1)

                Dim OutPut8 As String
                OutPut8 = RollBackAA4(I1)
                OutPut8 = OutPut8
            Next
        End If
    End Sub

    ''' <summary>
    ''' Redraws through LinePaint, stops every grid window that has a media URL, and then rewinds
    ''' the shared position to StPoint. Timer2 is enabled only after all windows have been stopped.
    ''' </summary>
    Public Sub StStart()
        LinePaint()
        Dim WindowNumber As Integer
        For I1 As Integer = 0 To WnCountY
            For I2 As Integer = 0 To WnCountX
                ' Windows are numbered row by row. With WnCountX = 2 (three columns), the window
                ' at row 1, column 0 is number 1 × 3 + 0 = 3.
                WindowNumber = I1 * (WnCountX + 1) + I2
                If MediaWn(WindowNumber).URL = "" Then
                Else
                    StopMov(WindowNumber)
                End If
            Next
        Next
        RestartFrag = 1
        AllNowPoint = StPoint
        Form1.Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' The keys are checked one after another with independent If blocks, not Select Case. If
    ''' several of the configurable key variables hold the same code, every matching action runs in
    ''' turn. Only the Esc and F8 branches return early.
    ''' </summary>
    Public Sub KeyCtl(ByVal KeyCode As Integer, ByVal sender As System.Object, ByVal e As System.EventArgs)
        If KeyCode = Keys.Escape Then
            ' Esc only leaves full screen. It acts when Form2 is borderless, and it restores the
            ' state saved by F8.
            If Form2.FormBorderStyle = FormBorderStyle.None Then
                Form2.FormBorderStyle = FormBorderStyle.Sizable
                Form2.WindowState = KeepWindowState
                Form2.Label1.Visible = False
                ' Setting TopMost to True and then back to False brings Form2 to the front without
                ' leaving it on top of other windows.
                Form2.TopMost = True
                Form2.TopMost = False
                TopForm = 2
                Form2.Timer2.Enabled = False
                Form2.Button3.Text = "□"
                SetSize()
                Exit Sub
            End If
        End If
        If KeyCode = Keys.F8 Then '押されたキーがF8キーのとき
            ' F8 works only from a bordered window, so full screen is not entered twice.
            If Form2.FormBorderStyle <> FormBorderStyle.None Then
                Form2.FormBorderStyle = FormBorderStyle.None
                ' The window state is saved before maximizing so that Esc can restore it;
                ' KeepWindowState is the only place it is kept.
                KeepWindowState = Form2.WindowState
                Form2.WindowState = FormWindowState.Maximized
                Form2.Label1.Text = ""
                Form2.Label1.Visible = True
                Form2.TopMost = True
                Form2.TopMost = False
                TopForm = 2
                Form2.Timer2.Enabled = True
                Form2.Button3.Text = "◇"
                SetSize()
                Exit Sub
            End If
        End If
        If KeyCode = Keys.F5 Then '押されたキーがF5キーのとき
            ' F5 acts only when the selected window has a media URL or a picture location.
            ' CopyCountAdd is set to 1 before the menu handler runs so that the handler can read
            ' it.
            If MediaWn(SelWn).URL <> "" Or PictureBoxPic(SelWn).ImageLocation <> "" Then
                CopyCountAdd = 1
                Form2.ToolStripMenuItem5_Click(sender, e)
            End If
        End If
        ' The seek and chapter keys work only after playback has a position greater than 0. Timer3
        ' is also set to a 10 ms interval whenever a key arrives in this state.
        If AllNowPoint > 0 Then
            Form1.Timer3.Interval = 10
            If KeyCode = KeyReroad Then
                If Form2.最初から再生ToolStripMenuItem.Enabled = True Then
                    Form2.最初から再生ToolStripMenuItem_Click(sender, e)
                End If
            End If
            If KeyCode = KeyFord Then
                ' A forward step is taken only if it stays below AllEn. For example, AllNowPoint
                ' 95, PitchRoll 10 and AllEn 100 give 105, so nothing moves.
                If AllNowPoint > -1 And AllNowPoint + PitchRoll < AllEn Then
                    AllNowPoint = AllNowPoint + PitchRoll
                    GotSlide = 1
                    GotSlideNow = 1
                    SlideValue = PitchRoll
                    SlideAllowOn()
                End If
            End If
            If KeyCode = KeyBack Then
                ' A backward step is taken only if the result stays above 0. For example,
                ' AllNowPoint 5 and PitchRoll 10 give -5, so the position is left unchanged rather
                ' than moved to 0.
                If AllNowPoint - PitchRoll > 0 Then
                    AllNowPoint = AllNowPoint - PitchRoll
                    If AllNowPoint < 0 Then
                        AllNowPoint = 0
                    End If
                    GotSlide = 1
                    GotSlideNow = 1
                    SlideValue = -PitchRoll
                    SlideAllowOn()
                End If
            End If
            ' These two keys shift only the selected window, measured from its own ShiftPoint,
            ' instead of moving the shared AllNowPoint.
            If KeyCode = KeyTFord Then
                SlideMov(ShiftPoint(SelWn) + PitchRoll)
                GotSlide = 1
            End If
            If KeyCode = KeyTBack Then
                SlideMov(ShiftPoint(SelWn) - PitchRoll)
                GotSlide = 1
            End If
            If KeyCode = KeyChapFord Then
                Form1.Button10_Click_1(sender, e)
                GotSlide = 1
            End If
            If KeyCode = KeyChapBack Then
                Form1.Button11_Click(sender, e)
                GotSlide = 1
            End If
        End If
        ' The remaining keys call Form1's button handlers directly. Each call is guarded by the
        ' button's Enabled flag, so a key cannot start an action that the UI has disabled.
        If KeyCode = KeyStart Then
            If Form1.Button1.Enabled = True Then
                Form1.Button1_Click(sender, e)
            End If
        End If
        If KeyCode = KeyStop Then
            If Form1.Button4.Enabled = True Then
                Form1.Button4_Click(sender, e)
            End If
        End If
        If KeyCode = KeySet Then
            If Form1.Button2.Enabled = True Then
                Form1.Button2_Click(sender, e)
            End If
        End If
        If KeyCode = KeySt Then
            If Form1.Button12.Enabled = True Then
                Form1.Button12_Click(sender, e)
            End If
        End If
        If KeyCode = KeyEn Then
            If Form1.Button13.Enabled = True Then
                Form1.Button13_Click_1(sender, e)
            End If
        End If
        If KeyCode = KeyMovSt Then
            If Form1.Button8.Enabled = True Then
                Form1.Button8_Click_1(sender, e)
            End If
        End If
        If KeyCode = KeyMovRep Then
            If Form1.Button7.Enabled = True Then
                Form1.Button7_Click(sender, e)
            End If
        End If
        If KeyCode = KeyMovSet Then
            If Form1.Button9.Enabled = True Then
                Form1.Button9_Click(sender, e)
            End If
        End If
        If KeyCode = KeyShiftSt Then
            If Form1.Button5.Enabled = True Then
                Form1.Button5_Click(sender, e)
            End If
        End If
        If KeyCode = KeyShiftRep Then
            If Form1.Button6.Enabled = True Then
                Form1.Button6_Click(sender, e)
            End If
        End If
        If KeyCode = KeyShiftSet Then
            If Form1.Button3.Enabled = True Then
                Form1.Button3_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Pushes StPoint, EnPoint and SetPoint into their number boxes, scroll bars and marker
    ''' pictures. Nothing runs unless AllEn − AllSt is positive, which also keeps the divisions
    ''' below away from zero.
    ''' </summary>
    Public Sub ScrollbarView()
        Dim OutPut As Single
        If AllEn - AllSt > 0 Then
            OutPut = 0

            OutPut = StPoint
            ' A number box is written only when the value is strictly between its Minimum and
            ' Maximum. A value exactly at either bound leaves the box unchanged.
            If OutPut < System.Convert.ToSingle(Form1.NumericUpDown2.Maximum) And OutPut > System.Convert.ToSingle(Form1.NumericUpDown2.Minimum) Then
                Form1.NumericUpDown2.Value = OutPut
            End If
            ' A WinForms scroll bar can only reach Maximum − LargeChange + 1 by user input, so the
            ' point is scaled to that range. For example, Maximum 109, LargeChange 10, span 200
            ' and StPoint 50 give 50 × 100 / 200 = 25.
            OutPut = StPoint * (Form1.HScrollBar3.Maximum - Form1.HScrollBar3.LargeChange + 1) / (AllEn - AllSt)
            If OutPut < Form1.HScrollBar3.Maximum And OutPut > Form1.HScrollBar3.Minimum Then
                Form1.HScrollBar3.Value = OutPut
            End If

            OutPut = EnPoint
            If OutPut < System.Convert.ToSingle(Form1.NumericUpDown4.Maximum) And OutPut > System.Convert.ToSingle(Form1.NumericUpDown4.Minimum) Then
                Form1.NumericUpDown4.Value = OutPut
            End If
            OutPut = EnPoint * (Form1.HScrollBar6.Maximum - Form1.HScrollBar6.LargeChange + 1) / (AllEn - AllSt)
            If OutPut < Form1.HScrollBar6.Maximum And OutPut > Form1.HScrollBar6.Minimum Then
                Form1.HScrollBar6.Value = OutPut
            End If

            OutPut = SetPoint
            If OutPut < System.Convert.ToSingle(Form1.NumericUpDown3.Maximum) And OutPut > System.Convert.ToSingle(Form1.NumericUpDown3.Minimum) Then
                Form1.NumericUpDown3.Value = OutPut
            End If
            If AllEn - AllSt > 0 Then
                OutPut = SetPoint * (Form1.HScrollBar5.Maximum - Form1.HScrollBar5.LargeChange + 1) / (AllEn - AllSt)
            End If
            If OutPut < Form1.HScrollBar5.Maximum And OutPut > Form1.HScrollBar5.Minimum Then
                Form1.HScrollBar5.Value = OutPut
            End If

            If AllEn - AllSt > 0 Then
                ' Marker pictures are placed on a track that starts at x = 31 and is
                ' ClientSize.Width − 69 wide. A width of 869 and a point 50 of 200 give 31 + 800 ×
                ' 0.25 = 231.
                Form1.PictureBox2.Left = 31 + (Form1.ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
                Form1.PictureBox4.Left = 31 + (Form1.ClientSize.Width - 69) * EnPoint / (AllEn - AllSt)
                Form1.PictureBox3.Left = 31 + (Form1.ClientSize.Width - 69) * SetPoint / (AllEn - AllSt)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Keeps a ten-entry recent list in StPointKeep, where column 0 is a file key and column 1 is a
    ''' saved position. The current file is moved to the front with its current position. The key is
    ''' taken from AnsUrl, which is read right after UrlExt is called on NowFileName.
    ''' </summary>
    Public Sub StopKeeper()
        UrlExt(NowFileName)
        For I1 As Integer = 0 To 9
            ' Removes any earlier entry for the same file, so the file cannot be listed twice once
            ' it is re-added at the front.
            If StPointKeep(I1, 0) = AnsUrl Then
                StPointKeep(I1, 0) = ""
                StPointKeep(I1, 1) = ""
            End If
        Next
        For I1 As Integer = 0 To 9
            ' Wherever a slot is empty, every later entry is moved up one place to close the gap.
            If StPointKeep(I1, 0) = "" Then
                For I2 As Integer = I1 + 1 To 9
                    StPointKeep(I2 - 1, 0) = StPointKeep(I2, 0)
                    StPointKeep(I2 - 1, 1) = StPointKeep(I2, 1)
                Next
            End If
        Next
        If NowFileName <> "" Then
            ' Entries are moved down from the bottom up so that none is overwritten before it is
            ' copied. The entry in slot 9 drops off the list.
            For I1 As Integer = 0 To 8
                StPointKeep(9 - I1, 0) = StPointKeep(8 - I1, 0)
                StPointKeep(9 - I1, 1) = StPointKeep(8 - I1, 1)
            Next
            StPointKeep(0, 0) = AnsUrl
            Dim StPointKeepVar As Single = 0
            ' A negative AllNowPoint is stored as position 0. For example, -1 is saved as 0.
            If AllNowPoint > -1 Then
                StPointKeepVar = AllNowPoint
            End If
            StPointKeep(0, 1) = StPointKeepVar
        End If
    End Sub

    ''' <summary>
    ''' Hides windows 0 to WnCount whatever their HideWin flag, so WindowView can then show just the
    ''' flagged ones.
    ''' </summary>
    Public Sub WindowHide()
        For I1 As Integer = 0 To WnCount
            MediaWn(I1).Visible = False
        Next
    End Sub
    ''' <summary>
    ''' Shows only the windows whose HideWin value is 1. Other windows keep their current
    ''' visibility, which is hidden if WindowHide ran first.
    ''' </summary>
    Public Sub WindowView()
        For I1 As Integer = 0 To WnCount
            If HideWin(I1) = 1 Then
                MediaWn(I1).Visible = True
            End If
        Next
    End Sub

End Module
