' Startup loader for saved user settings. It first fills the KeyDisp table with display names for
' key codes. If State.ini exists in AppFolder, it reads the file line by line into StateA and runs
' a license check that can stop loading. It then pulls each setting with SirSta, which leaves its
' result in AnsSta; an empty AnsSta is treated as "not present", so the field either keeps its
' current value or gets a default. Window positions and sizes are clamped against the primary
' screen, and SaveLog records progress through the shared LogText buffer.
Partial Module Module1

    Public Sub LoadState()
        Dim CT32 As Integer
        LoadComp = 0
        LostState = 0
        ' Entries such as 8 (BackSpace), 13 (Enter) and 112–123 (F1–F12) line up with the Keys
        ' enumeration values; indexes not assigned here, such as 41–44 and 47–90, keep whatever
        ' the array already held.
        KeyDisp(0) = "CapsLock"
        KeyDisp(1) = "NUL"
        KeyDisp(2) = "SOH"
        KeyDisp(3) = "STX"
        KeyDisp(4) = "ETX"
        KeyDisp(5) = "EOT"
        KeyDisp(6) = "ENQ"
        KeyDisp(7) = "ACK"
        KeyDisp(8) = "BackSpace"
        KeyDisp(9) = "Tab"
        KeyDisp(10) = "NL"
        KeyDisp(11) = "VT"
        KeyDisp(12) = "NP"
        KeyDisp(13) = "Enter"
        KeyDisp(14) = "SO"
        KeyDisp(15) = "SI"
        KeyDisp(16) = "Shift"
        KeyDisp(17) = "Ctrl"
        KeyDisp(18) = "Alt"
        KeyDisp(19) = "DC3"
        KeyDisp(20) = "DC4"
        KeyDisp(21) = "NAK"
        KeyDisp(22) = "SYN"
        KeyDisp(23) = "ETB"
        KeyDisp(24) = "CAN"
        KeyDisp(25) = "EM"
        KeyDisp(26) = "SUB"
        KeyDisp(27) = "ESC"
        KeyDisp(28) = "変換"
        KeyDisp(29) = "無変換"
        KeyDisp(30) = "RS"
        KeyDisp(31) = "US"
        KeyDisp(32) = "Spase"
        KeyDisp(33) = "PageUp"
        KeyDisp(34) = "PageDown"
        KeyDisp(35) = "End"
        KeyDisp(36) = "Home"
        KeyDisp(37) = "←"
        KeyDisp(38) = "↑"
        KeyDisp(39) = "→"
        KeyDisp(40) = "↓"
        KeyDisp(45) = "Insert"
        KeyDisp(46) = "Delete"
        KeyDisp(91) = "WindowsKey"
        KeyDisp(93) = "ApplicationKey"
        KeyDisp(96) = "10Key 0"
        KeyDisp(97) = "10Key 1"
        KeyDisp(98) = "10Key 2"
        KeyDisp(99) = "10Key 3"
        KeyDisp(100) = "10Key 4"
        KeyDisp(101) = "10Key 5"
        KeyDisp(102) = "10Key 6"
        KeyDisp(103) = "10Key 7"
        KeyDisp(104) = "10Key 8"
        KeyDisp(105) = "10Key 9"
        KeyDisp(106) = "10Key *"
        KeyDisp(107) = "10Key +"
        KeyDisp(109) = "10Key -"
        KeyDisp(110) = "10Key ."
        KeyDisp(111) = "10Key /"
        KeyDisp(112) = "F1"
        KeyDisp(113) = "F2"
        KeyDisp(114) = "F3"
        KeyDisp(115) = "F4"
        KeyDisp(116) = "F5"
        KeyDisp(117) = "F6"
        KeyDisp(118) = "F7"
        KeyDisp(119) = "F8"
        KeyDisp(120) = "F9"
        KeyDisp(121) = "F10"
        KeyDisp(122) = "F11"
        KeyDisp(123) = "F12"
        KeyDisp(144) = "NumLock"
        KeyDisp(145) = "ScrollLock"
        KeyDisp(186) = ":"
        KeyDisp(187) = ";"
        KeyDisp(188) = ","
        KeyDisp(189) = "-"
        KeyDisp(190) = "."
        KeyDisp(191) = "/"
        KeyDisp(192) = "@"
        KeyDisp(219) = "["
        KeyDisp(220) = "\"
        KeyDisp(221) = "]"
        KeyDisp(222) = "^"
        KeyDisp(226) = "_"
        ' FirstStart stays 0 when no State.ini exists and becomes 1 only once the file has been
        ' read.
        FirstStart = 0
        If My.Computer.FileSystem.FileExists(AppFolder & "\State.ini") Then
            ' Code page 932 is Shift-JIS, so the file is decoded with that encoding rather than
            ' UTF-8.
            Dim sr As New System.IO.StreamReader(AppFolder & "\" & "State.ini", System.Text.Encoding.GetEncoding(932))
            Dim ct2 As Integer = 0
            While sr.EndOfStream = False
                StateA(ct2) = sr.ReadLine
                ct2 = ct2 + 1
            End While
            ' StaCount ends as the number of lines read; for example, a 40-line file leaves
            ' StateA(0) to StateA(39) filled and StaCount = 40.
            StaCount = ct2
            sr.Close()
            ' Any exception raised inside this block is swallowed, and loading then continues with
            ' the setting reads below.
            Try
                FirstStart = 1
                LogText = LogText & vbCrLf & vbCrLf & "state.iniロード時ライセンス取得"
                SaveLog(LogText)
                ' LicenseExp runs before the License= lookup, so anything it prepares is in place
                ' for the comparison with LCode and LCode2.
                LicenseExp()
                Dim CtLic As Integer = 0
                SirSta("License=")
                If AnsSta <> "" Or AnsSta = LCode Or AnsSta = LCode2 Then CtLic = CtLic + 1
                ' When CtLic is still 0, the sub returns here, so no key, window or mode setting
                ' below is applied and the final completion log entry is not written.
                If CtLic = 0 Then
                    LogText = LogText & vbCrLf & "ライセンスが認証できない為state.iniは読み込まれませんでした"
                    SaveLog(LogText)
                    sr.Close()
                    Exit Sub
                Else
                    LogText = LogText & vbCrLf & "ライセンスが認証できた為state.iniを読み込みます"
                    SaveLog(LogText)
                End If
            Catch ex As Exception
            End Try
            sr.Close()
        End If
        ' Each key binding is overwritten only when its entry is present; a missing entry keeps
        ' the binding's prior value. Note that the file names KeyBackSingle and KeyFordSingle feed
        ' KeyTBack and KeyTFord.
        SirSta("KeyBack=")
        If AnsSta <> "" Then KeyBack = AnsSta
        SirSta("KeyFord=")
        If AnsSta <> "" Then KeyFord = AnsSta
        SirSta("KeyStart=")
        If AnsSta <> "" Then KeyStart = AnsSta
        SirSta("KeyStop=")
        If AnsSta <> "" Then KeyStop = AnsSta
        SirSta("KeyReroad=")
        If AnsSta <> "" Then KeyReroad = AnsSta
        SirSta("KeyBackSingle=")
        If AnsSta <> "" Then KeyTBack = AnsSta
        SirSta("KeyFordSingle=")
        If AnsSta <> "" Then KeyTFord = AnsSta
        SirSta("KeySet=")
        If AnsSta <> "" Then KeySet = AnsSta
        SirSta("KeySt=")
        If AnsSta <> "" Then KeySt = AnsSta
        SirSta("KeyEn=")
        If AnsSta <> "" Then KeyEn = AnsSta
        SirSta("KeyMovSt=")
        If AnsSta <> "" Then KeyMovSt = AnsSta
        SirSta("KeyMovRep=")
        If AnsSta <> "" Then KeyMovRep = AnsSta
        SirSta("KeyMovSet=")
        If AnsSta <> "" Then KeyMovSet = AnsSta
        SirSta("KeyShiftSt=")
        If AnsSta <> "" Then KeyShiftSt = AnsSta
        SirSta("KeyShiftRep=")
        If AnsSta <> "" Then KeyShiftRep = AnsSta
        SirSta("KeyShiftSet=")
        If AnsSta <> "" Then KeyShiftSet = AnsSta
        SirSta("KeyChapFord=")
        If AnsSta <> "" Then KeyChapFord = AnsSta
        SirSta("KeyChapBack=")
        If AnsSta <> "" Then KeyChapBack = AnsSta

        SirSta("TimeCont=")
        ' Unlike the key entries, a missing TimeCont falls back to 3 instead of keeping the old
        ' value.
        If AnsSta <> "" Then ZR = Val(AnsSta) Else ZR = 3
        SirSta("PitchRoll=")
        If AnsSta <> "" Then PitchRoll = Val(AnsSta)
        SirSta("KeyCode=")
        If AnsSta <> "" Then KeyCodeA = AnsSta
        SirSta("KeyCode+=")
        If AnsSta <> "" Then KeyCodeB = AnsSta
        SirSta("KeyCode++=")
        If AnsSta <> "" Then KeyCodeC = AnsSta
        SirSta("PathMov=")
        If AnsSta <> "" Then PathMov = AnsSta
        SirSta("PathPmp=")
        ' A present PathPmp value is also copied into LoadPath, so both start from the same
        ' folder.
        If AnsSta <> "" Then
            PathPmp = AnsSta
            LoadPath = AnsSta
        End If
        SirSta("PathMovSend=")
        If AnsSta <> "" Then PathMovSend = AnsSta
        Dim scs As Rectangle
        ' Every clamp below measures against the primary screen only, so coordinates that lie on a
        ' secondary monitor past the primary width or height are reset.
        scs = Screen.PrimaryScreen.Bounds
        SirSta("LocationX=")
        If AnsSta <> "" Then
            ' A saved X outside 0 to screen width is replaced with 0; for example, LocationX=2500
            ' on a 1920-wide screen puts Form2 at Left 0.
            If AnsSta < 0 Or AnsSta > scs.Width Then AnsSta = 0
            Form2.Left = AnsSta
        End If
        SirSta("LocationY=")
        If AnsSta <> "" Then
            If AnsSta < 0 Or AnsSta > scs.Height Then AnsSta = 0
            Form2.Top = AnsSta
        End If
        SirSta("SizeX=")
        If AnsSta <> "" Then
            ' Sizes below 100 or above the screen dimension fall back to 640×480; for example,
            ' SizeX=50 gives Width 640. Only the size itself is checked here, and position plus
            ' size is checked after all reads.
            If AnsSta < 100 Or AnsSta > scs.Width Then AnsSta = 640
            Form2.Width = AnsSta
        End If
        SirSta("SizeY=")
        If AnsSta <> "" Then
            If AnsSta < 100 Or AnsSta > scs.Height Then AnsSta = 480
            Form2.Height = AnsSta
        End If

        SirSta("MainLocationX=")
        If AnsSta <> "" Then
            If AnsSta < 0 Or AnsSta > scs.Width Then AnsSta = 0
            Form1.Left = AnsSta
        End If
        SirSta("MainLocationY=")
        If AnsSta <> "" Then
            If AnsSta < 0 Or AnsSta > scs.Height Then AnsSta = 0
            Form1.Top = AnsSta
        End If
        SirSta("SortMenu=")
        If AnsSta <> "" Then SortMenu = AnsSta
        SirSta("SortNumber=")
        If AnsSta <> "" Then SortNum = AnsSta
        SirSta("TimeShift=")
        If AnsSta <> "" Then TimeShift = AnsSta
        SirSta("SetSizeMode=") 'Trim
        If AnsSta <> "" Then SetSizeMode = AnsSta
        SirSta("TrimLocationWidth=")
        If AnsSta <> "" Then
            ' The Trim form values are only stored in fields here, not applied to a form, with the
            ' same 100-to-screen range and 640/480 fallbacks as Form2.
            If AnsSta < 100 Or AnsSta > scs.Width Then AnsSta = 640
            TrimFormX = AnsSta
        End If
        SirSta("TrimLocationHeight=")
        If AnsSta <> "" Then
            If AnsSta < 100 Or AnsSta > scs.Height Then AnsSta = 480
            TrimFormY = AnsSta
        End If
        SirSta("TrimLocationX=")
        If AnsSta <> "" Then
            If AnsSta < 0 Or AnsSta > scs.Width Then AnsSta = 0
            TrimFormLocX = AnsSta
        End If
        SirSta("TrimLocationY=")
        If AnsSta <> "" Then
            If AnsSta < 0 Or AnsSta > scs.Height Then AnsSta = 0
            TrimFormLocY = AnsSta
        End If
        SirSta("TrimOptLocationX=")
        If AnsSta <> "" Then
            If AnsSta < 0 Or AnsSta > scs.Width Then AnsSta = 0
            TrimFormOptLocX = AnsSta
        End If
        SirSta("TrimOptLocationY=")
        If AnsSta <> "" Then
            If AnsSta < 0 Or AnsSta > scs.Height Then AnsSta = 0
            TrimFormOptLocY = AnsSta
        End If
        SirSta("WindowCustomLocationX=")
        If AnsSta <> "" Then
            If AnsSta < 0 Or AnsSta > scs.Width Then AnsSta = 0
            WindowCustomLocationX = AnsSta
        End If
        SirSta("WindowCustomLocationY=")
        If AnsSta <> "" Then
            If AnsSta < 0 Or AnsSta > scs.Height Then AnsSta = 0
            WindowCustomLocationY = AnsSta
        End If
        SirSta("ControlMode=")
        If AnsSta <> "" Then ModeCtl = AnsSta Else ModeCtl = 0
        ' The mode switch runs before FitMode, ControlInterval and the other settings below are
        ' read, so ModeSimple or ModePro sees whatever values those fields held beforehand.
        If ModeCtl = 0 Then Form1.ModeSimple() Else Form1.ModePro()
        SirSta("FitMode=") 'Simple Fitモード
        If AnsSta <> "" Then FitModeSel = AnsSta Else FitModeSel = 0
        SirSta("SlideTimingMode=") 'Simple スライドタイミング
        If AnsSta <> "" Then SlideTimingMode = AnsSta Else SlideTimingMode = 0
        SirSta("ControlInterval=") 'シーク間隔
        ' A stored "0" is treated like a missing entry, so ControlInterval=0 yields SeekInterval
        ' 250. The StartWindow, ResizeTiming and OpenTimeOver lines use the same rule with their
        ' own defaults.
        If AnsSta <> "" And AnsSta <> "0" Then SeekInterval = AnsSta Else SeekInterval = 250
        SirSta("StartWindowX=")
        If AnsSta <> "" And AnsSta <> "0" Then StartWindowX = AnsSta Else StartWindowX = 3
        SirSta("StartWindowY=")
        If AnsSta <> "" And AnsSta <> "0" Then StartWindowY = AnsSta Else StartWindowY = 2
        SirSta("ResizeTimingAllTime=")
        If AnsSta <> "" And AnsSta <> "0" Then ResizeTiming = AnsSta Else ResizeTiming = 1
        SirSta("OpenTimeOver=")
        If AnsSta <> "" And AnsSta <> "0" Then OpenTimeOver = AnsSta Else OpenTimeOver = 5
        SirSta("SeekMode=")
        ' Val reads leading numeric text and gives 0 for non-numeric text; for example, "12x"
        ' becomes 12 and "abc" becomes 0.
        If AnsSta <> "" Then SeekMode = Val(AnsSta) Else SeekMode = 0
        SirSta("DebugMode=")
        If AnsSta <> "" Then DebugMode = Val(AnsSta) Else DebugMode = 0
        SirSta("AutoTimeCalibration=")
        If AnsSta <> "" Then AutoZrr = Val(AnsSta) Else AutoZrr = 1
        SirSta("NextMovPmp=")
        If AnsSta <> "" Then NextMovPmp = Val(AnsSta) Else NextMovPmp = 0
        SirSta("NextMovOpen=")
        If AnsSta <> "" Then NextMovOpen = Val(AnsSta) Else NextMovOpen = 0
        SirSta("ScreenSaverStop=")
        If AnsSta <> "" Then ScreenSaverStop = Val(AnsSta) Else ScreenSaverStop = 1
        SirSta("MaxTotalPlayTimeON=")
        If AnsSta <> "" Then MaxTotalPlayTimeFrag = Val(AnsSta) Else MaxTotalPlayTimeFrag = 0
        SirSta("MaxTotalPlayTime=")
        If AnsSta <> "" Then MaxTotalPlayTime = Val(AnsSta) Else MaxTotalPlayTime = 60
        SirSta("SeekFirst=")
        If AnsSta <> "" Then SeekFirst = Val(AnsSta) Else SeekFirst = 0
        SirSta("PlayRate=")
        If AnsSta <> "" Then PlayRate = Val(AnsSta) Else PlayRate = 1
        ' Ten slots, 0 through 9, are read; the "-N" value goes into column 0 and the "-P" value
        ' into column 1. A missing entry leaves that cell unchanged.
        For CT32 = 0 To 9
            SirSta("StPointKeep" & CT32 & "-N=")
            If AnsSta <> "" Then StPointKeep(CT32, 0) = AnsSta
            SirSta("StPointKeep" & CT32 & "-P=")
            If AnsSta <> "" Then StPointKeep(CT32, 1) = AnsSta
        Next CT32
        ' If Form2 runs off the right edge, it is moved to the top-left corner. For example, Left
        ' 1500 with Width 640 on a 1920-wide screen gives 2140 > 1920, so Form2 is placed at 0,0.
        If Form2.Left + Form2.Width > scs.Width Or Form2.Left < 0 Then
            Form2.Top = 0
            Form2.Left = 0
        End If
        ' A vertical overflow resets only Top to 0 and leaves Left as it is.
        If Form2.Top + Form2.Height > scs.Height Or Form2.Top < 0 Then
            Form2.Top = 0
            Form2.Top = 0
        End If
        ' Once placed, Form2 is shrunk to at most the screen size, so a window larger than the
        ' screen starts flush at the corner.
        If Form2.Width > scs.Width Then Form2.Width = scs.Width
        If Form2.Height > scs.Height Then Form2.Height = scs.Height
        ' Form1 is snapped to the bottom-right corner rather than to 0,0. For example, a 400×300
        ' form on a 1920×1080 screen lands at Left 1520, Top 780.
        If Form1.Left + Form1.Width > scs.Width Or Form1.Left < 0 Then
            Form1.Top = scs.Height - Form1.Height
            Form1.Left = scs.Width - Form1.Width
        End If
        If Form1.Top + Form1.Height > scs.Height Or Form1.Top < 0 Then
            Form1.Top = scs.Height - Form1.Height
            Form1.Left = scs.Width - Form1.Width
        End If
        ' This entry is reached only when the license check did not exit early, including the case
        ' where no State.ini exists at all.
        LogText = LogText & vbCrLf & "設定ファイル読み込み完了"
        SaveLog(LogText)
    End Sub

End Module
