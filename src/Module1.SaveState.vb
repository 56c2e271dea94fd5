' Saves the program's settings to State.ini in AppFolder as one "key=value" line each, and
' rewrites Log.txt from the accumulated log text. It also sets the edition and registration
' strings, and finds a stored entry by its key prefix. SaveState calls SaveLog and then LicenseExp
' before it writes the License line, so LCode is current when saved. SirSta reads from StateA and
' leaves its result in AnsSta rather than returning it.
Imports Microsoft.Win32

Partial Module Module1

    '共通変数 




    Public PlayRate As Double
    ''' <summary>
    ''' Saved under the key MaxTotalPlayTimeON, not under this name.
    ''' </summary>
    Public MaxTotalPlayTimeFrag As Integer
    Public MaxTotalPlayTime As Single
    ''' <summary>
    ''' Saved under the key TimeCont.
    ''' </summary>
    Public ZR As Single


    'ini情報
    Public LCode As String
    Public LCode2 As String
    ''' <summary>
    ''' Only the first StaCount entries are searched by SirSta.
    ''' </summary>
    Public StateA() As String
    Public StPointKeep(,) As String '0:n代記録　1:p代記録　2:nq代記録　3:pq代記録　4:n目的地記録　5:p目的地記録　 6:nq目的地記録　7:pq目的地記録　8:n目的地記録　9:p目的地記録　 10:nq目的地記録　11:pq目的地記録
    Public SortMenu As Integer
    Public SortNum As Integer
    Public TrimFormX As Integer
    Public TrimFormY As Integer 'すりバーの高さ
    Public TrimFormLocX As Integer
    Public TrimFormLocY As Integer
    Public TrimFormOptLocX As Integer
    Public TrimFormOptLocY As Integer
    Public ModeCtl As Integer

#Region "Proc:iniファイルの保存"
    Public Sub SaveState()

        ' CreateDirectory does nothing if the folder exists, so the writer below can always open
        ' its path.
        Dim AppFolder = Module1.AppFolder
        System.IO.Directory.CreateDirectory(AppFolder)

        ' False overwrites any existing State.ini. Code page 932 is Shift-JIS, so anything reading
        ' the file must decode with the same code page.
        Dim SW As New IO.StreamWriter(AppFolder & "\State.ini", False, System.Text.Encoding.GetEncoding(932)) 'SJIS

        ' The log is extended and saved before LicenseExp runs, so the log records the save
        ' attempt even if a later step throws.
        LogText += vbCrLf & vbCrLf & vbCrLf & "state.ini保存時ライセンス取得"
        SaveLog(LogText)
        ' Must run before the next line, because LicenseExp sets LCode.
        LicenseExp()
        SW.WriteLine("License=" & LCode)
        SW.WriteLine("KeyCode=" & KeyCodeA)
        SW.WriteLine("KeyCode+=" & KeyCodeB)
        SW.WriteLine("KeyCode++=" & KeyCodeC)
        SW.WriteLine("KeyBack=" & KeyBack)
        SW.WriteLine("KeyFord=" & KeyFord)
        SW.WriteLine("KeyStart=" & KeyStart)
        SW.WriteLine("KeyStop=" & KeyStop)
        SW.WriteLine("KeyReroad=" & KeyReroad)
        SW.WriteLine("KeyBackSingle=" & KeyTBack)
        SW.WriteLine("KeyFordSingle=" & KeyTFord)
        SW.WriteLine("KeySet=" & KeySet)
        SW.WriteLine("KeySt=" & KeySt)
        SW.WriteLine("KeyEn=" & KeyEn)

        SW.WriteLine("KeyMovSt=" & KeyMovSt)
        SW.WriteLine("KeyMovRep=" & KeyMovRep)
        SW.WriteLine("KeyMovSet=" & KeyMovSet)

        SW.WriteLine("KeyShiftSt=" & KeyShiftSt)
        SW.WriteLine("KeyShiftRep=" & KeyShiftRep)
        SW.WriteLine("KeyShiftSet=" & KeyShiftSet)
        SW.WriteLine("KeyChapFord=" & KeyChapFord)
        SW.WriteLine("KeyChapBack=" & KeyChapBack)

        SW.WriteLine("TimeCont=" & ZR)
        SW.WriteLine("PitchRoll=" & PitchRoll)
        SW.WriteLine("PathMov=" & PathMov)
        SW.WriteLine("PathPmp=" & PathPmp)
        SW.WriteLine("PathMovSend=" & PathMovSend)

        ' Form2's position and size are both saved, but only Form1's position is.
        SW.WriteLine("LocationX=" & Form2.Left)
        SW.WriteLine("LocationY=" & Form2.Top)
        SW.WriteLine("SizeX=" & Form2.Width)
        SW.WriteLine("SizeY=" & Form2.Height)

        SW.WriteLine("MainLocationX=" & Form1.Left)
        SW.WriteLine("MainLocationY=" & Form1.Top)
        SW.WriteLine("SortMenu=" & SortMenu)
        SW.WriteLine("SortNumber=" & SortNum)
        SW.WriteLine("TimeShift=" & TimeShift)
        SW.WriteLine("SetSizeMode=" & SetSizeMode)
        SW.WriteLine("TrimLocationWidth=" & TrimFormX)
        SW.WriteLine("TrimLocationHeight=" & TrimFormY)
        SW.WriteLine("TrimLocationX=" & TrimFormLocX)
        SW.WriteLine("TrimLocationY=" & TrimFormLocY)
        SW.WriteLine("TrimOptLocationX=" & TrimFormOptLocX)
        SW.WriteLine("TrimOptLocationY=" & TrimFormOptLocY)

        SW.WriteLine("ControlMode=" & ModeCtl)
        SW.WriteLine("WindowCustomLocationX=" & WindowCustomLocationX)
        SW.WriteLine("WindowCustomLocationY=" & WindowCustomLocationY)
        SW.WriteLine("TrimLocationY=" & TrimFormLocY)

        SW.WriteLine("FitMode=" & FitModeSel)

        SW.WriteLine("SlideTimingMode=" & SlideTimingMode)

        SW.WriteLine("ControlInterval=" & SeekInterval)

        SW.WriteLine("StartWindowX=" & StartWindowX)
        SW.WriteLine("StartWindowY=" & StartWindowY)

        SW.WriteLine("ResizeTimingAllTime=" & ResizeTiming)

        SW.WriteLine("OpenTimeOver=" & OpenTimeOver)

        SW.WriteLine("SeekMode=" & SeekMode)

        SW.WriteLine("DebugMode=" & DebugMode)

        SW.WriteLine("AutoTimeCalibration=" & AutoZrr)

        SW.WriteLine("NextMovPmp=" & NextMovPmp)

        SW.WriteLine("NextMovOpen=" & NextMovOpen)

        SW.WriteLine("ScreenSaverStop=" & ScreenSaverStop)

        SW.WriteLine("MaxTotalPlayTimeON=" & MaxTotalPlayTimeFrag)
        SW.WriteLine("MaxTotalPlayTime=" & MaxTotalPlayTime)

        SW.WriteLine("SeekFirst=" & SeekFirst)

        SW.WriteLine("PlayRate=" & PlayRate)

        Dim i As Integer
        ' Only rows 0 to 9 and columns 0 and 1 are written, so StPointKeep needs at least 10 rows
        ' and 2 columns. For example, when i is 3 this writes "StPointKeep3-N=" followed by
        ' StPointKeep(3,0), then the -P line from column 1.
        For i = 0 To 9
            SW.WriteLine("StPointKeep" & i & "-N=" & StPointKeep(i, 0))
            SW.WriteLine("StPointKeep" & i & "-P=" & StPointKeep(i, 1))
        Next

        ' Close flushes the buffered lines to disk.
        SW.Close()

    End Sub
#End Region

    ''' <summary>
    ''' Writes the whole log text, which every caller passes in full, to Log.txt in AppFolder,
    ''' replacing the file. It never throws: LoadState and SaveState call it mid-way.
    ''' </summary>
    Public Sub SaveLog(ByVal Text As String)
        Try
            System.IO.Directory.CreateDirectory(AppFolder)
            ' Any failure here is swallowed, so that log write is lost without notice.
            System.IO.File.WriteAllText(AppFolder & "\Log.txt", Text, System.Text.Encoding.GetEncoding(932))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets LCode to the edition in force and LCode2 to the registration as stored. It computes no
    ''' key, and both stay non-empty.
    ''' </summary>
    Public Sub LicenseExp()
        ' Any KeyLock value other than 1 gives "Pro".
        If KeyLock = 1 Then
            LCode = "Free"
        Else
            LCode = "Pro"
        End If
        ' With KeyCodeA "12", KeyCodeB "34" and KeyCodeC "56", LCode2 becomes "12-34-56".
        ' SaveState does not write this combined value; it writes the three parts on separate
        ' lines.
        LCode2 = KeyCodeA & "-" & KeyCodeB & "-" & KeyCodeC
    End Sub

    Public Sub SirSta(ByVal strMem As String)
        ' Cleared first, so a key with no match leaves AnsSta empty.
        AnsSta = ""
        Dim i As Integer
        For i = 0 To StaCount - 1
            ' The comparison is literal and stops at the first match. So "KeyCode=" matches only
            ' the KeyCode line and not "KeyCode+=". A prefix without "=" would match the first
            ' longer key and keep the "=" in the result.
            If Mid(StateA(i), 1, Len(strMem)) = strMem Then
                ' This takes everything after the prefix. For example, the prefix "SortMenu=" and
                ' the entry "SortMenu=2" give AnsSta "2".
                AnsSta = Mid(StateA(i), Len(strMem) + 1, Len(StateA(i)) - Len(strMem))
                Exit Sub
            End If
        Next
    End Sub

End Module
