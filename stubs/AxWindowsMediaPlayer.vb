' Stand-in for Windows Media Player's ActiveX control (the AxWMPLib and WMPLib interop
' assemblies), a renderer that is not to be had here. It holds only the members the program
' calls. It opens a PCM WAV file, takes the duration from its RIFF header and runs the position
' with the clock; it plays no sound and shows no picture, only the file name and position.
Imports System.IO

Namespace Global.WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsTransitioning = 9
        wmppsReady = 10
        wmppsOpening = 11
    End Enum

End Namespace

Namespace Global.AxWMPLib

    Public Class _WMPOCXEvents_MouseDownEvent
        Public nButton As Short
        Public nShiftState As Short
        Public fX As Integer
        Public fY As Integer

        Public Sub New(ByVal button As Short, ByVal shiftState As Short, ByVal x As Integer, ByVal y As Integer)
            nButton = button
            nShiftState = shiftState
            fX = x
            fY = y
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_MouseDownEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_MouseDownEvent)

    Public Class AxWindowsMediaPlayer
        Inherits Control

        ' Time from setting URL to playing, as the control opens the file first.
        Private Const OpenDelayMs As Double = 100

        Private _url As String = ""
        Private _state As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined
        Private _duration As Double
        Private _basePosition As Double
        Private _baseTime As DateTime
        Private _openedAt As DateTime
        Private ReadOnly _repaint As New System.Windows.Forms.Timer With {.Interval = 250}

        Public ReadOnly settings As PlayerSettings
        Public ReadOnly Ctlcontrols As PlayerControls
        Public ReadOnly currentMedia As PlayerMedia
        Public fullScreen As Boolean

        Public Event MouseDownEvent As _WMPOCXEvents_MouseDownEventHandler

        Public Sub New()
            settings = New PlayerSettings(Me)
            Ctlcontrols = New PlayerControls(Me)
            currentMedia = New PlayerMedia(Me)
            BackColor = Color.Black
            ForeColor = Color.White
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            AddHandler _repaint.Tick, Sub() Invalidate()
        End Sub

        Public Property URL As String
            Get
                Return _url
            End Get
            Set(ByVal value As String)
                _url = If(value, "")
                _basePosition = 0
                _duration = 0
                If _url = "" Then
                    SetState(WMPLib.WMPPlayState.wmppsUndefined)
                Else
                    _duration = WaveDuration(_url)
                    If _duration > 0 Then
                        ' The control opens a new URL and then starts playing it by itself; the
                        ' loaders wait while it reports opening.
                        _openedAt = DateTime.Now
                        SetState(WMPLib.WMPPlayState.wmppsOpening)
                    Else
                        ' A URL that is not a PCM WAV file, or cannot be read, ends here with a
                        ' duration of 0, and Play and Stop then do nothing; the real control opens
                        ' many other media types and plays them.
                        SetState(WMPLib.WMPPlayState.wmppsReady)
                    End If
                End If
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Advance()
                Return _state
            End Get
        End Property

        Public ReadOnly Property status As String
            Get
                ' This stub gives the play state's enum name, such as "wmppsPlaying", where the
                ' real control's status is a descriptive text for the user.
                Return playState.ToString()
            End Get
        End Property

        Friend ReadOnly Property Duration As Double
            Get
                Return _duration
            End Get
        End Property

        Friend Property Position As Double
            Get
                Advance()
                If _state = WMPLib.WMPPlayState.wmppsPlaying Then
                    Return _basePosition + (DateTime.Now - _baseTime).TotalSeconds * settings.rate
                End If
                Return _basePosition
            End Get
            Set(ByVal value As Double)
                Advance()
                If value < 0 Then value = 0
                If value > _duration Then value = _duration
                _basePosition = value
                _baseTime = DateTime.Now
                Invalidate()
            End Set
        End Property

        Friend Sub Play()
            Advance()
            If _duration <= 0 Then Exit Sub
            Select Case _state
                Case WMPLib.WMPPlayState.wmppsStopped, WMPLib.WMPPlayState.wmppsPaused, WMPLib.WMPPlayState.wmppsReady
                    _baseTime = DateTime.Now
                    SetState(WMPLib.WMPPlayState.wmppsPlaying)
            End Select
        End Sub

        Friend Sub Pause()
            Advance()
            If _state = WMPLib.WMPPlayState.wmppsPlaying Or _state = WMPLib.WMPPlayState.wmppsOpening Then
                _basePosition = Position
                SetState(WMPLib.WMPPlayState.wmppsPaused)
            End If
        End Sub

        Friend Sub [Stop]()
            Advance()
            If _duration <= 0 Then Exit Sub
            _basePosition = 0
            SetState(WMPLib.WMPPlayState.wmppsStopped)
        End Sub

        ' Keeps the position when the rate changes while playing.
        Friend Sub Rebase()
            If _state = WMPLib.WMPPlayState.wmppsPlaying Then
                _basePosition = Position
                _baseTime = DateTime.Now
            End If
        End Sub

        ' Moves the state on with the clock: an opened file starts playing, and a playing one
        ' stops at its end.
        Private Sub Advance()
            If _state = WMPLib.WMPPlayState.wmppsOpening AndAlso (DateTime.Now - _openedAt).TotalMilliseconds >= OpenDelayMs Then
                _basePosition = 0
                _baseTime = _openedAt.AddMilliseconds(OpenDelayMs)
                _state = WMPLib.WMPPlayState.wmppsPlaying
            End If
            If _state = WMPLib.WMPPlayState.wmppsPlaying AndAlso _basePosition + (DateTime.Now - _baseTime).TotalSeconds * settings.rate >= _duration Then
                _basePosition = 0
                ' At the end of the file this stub goes straight from playing to stopped, with the
                ' position back at 0; the real control first reports the media-ended state and
                ' then stopped.
                SetState(WMPLib.WMPPlayState.wmppsStopped)
            End If
        End Sub

        Private Sub SetState(ByVal value As WMPLib.WMPPlayState)
            _state = value
            _repaint.Enabled = (value = WMPLib.WMPPlayState.wmppsPlaying Or value = WMPLib.WMPPlayState.wmppsOpening)
            Invalidate()
        End Sub

        ' The length in seconds of a PCM WAV file from its RIFF header; 0 for anything else.
        Private Shared Function WaveDuration(ByVal path As String) As Double
            Try
                Using reader As New BinaryReader(File.OpenRead(path))
                    If New String(reader.ReadChars(4)) <> "RIFF" Then Return 0
                    reader.ReadInt32()
                    If New String(reader.ReadChars(4)) <> "WAVE" Then Return 0
                    Dim byteRate As Integer = 0
                    Do While reader.BaseStream.Position + 8 <= reader.BaseStream.Length
                        Dim chunk As String = New String(reader.ReadChars(4))
                        Dim size As Integer = reader.ReadInt32()
                        If chunk = "fmt " Then
                            Dim format As Short = reader.ReadInt16()
                            reader.ReadInt16()
                            reader.ReadInt32()
                            byteRate = reader.ReadInt32()
                            If format <> 1 Then Return 0
                            reader.BaseStream.Seek(size - 12, SeekOrigin.Current)
                        ElseIf chunk = "data" Then
                            If byteRate <= 0 Then Return 0
                            Return size / byteRate
                        Else
                            reader.BaseStream.Seek(size, SeekOrigin.Current)
                        End If
                        If (size And 1) = 1 Then reader.BaseStream.Seek(1, SeekOrigin.Current)
                    Loop
                End Using
            Catch ex As Exception
            End Try
            Return 0
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _url = "" Then Exit Sub
            Dim text As String = System.IO.Path.GetFileName(_url) & vbCrLf & Position.ToString("0.0") & " / " & _duration.ToString("0.0")
            TextRenderer.DrawText(e.Graphics, text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            ' The control takes the keys when it is pressed.
            Focus()
            Dim button As Short = 1
            If e.Button = MouseButtons.Right Then button = 2
            If e.Button = MouseButtons.Middle Then button = 4
            Dim shiftState As Short = 0
            If (ModifierKeys And Keys.Shift) = Keys.Shift Then shiftState += 1
            If (ModifierKeys And Keys.Control) = Keys.Control Then shiftState += 2
            If (ModifierKeys And Keys.Alt) = Keys.Alt Then shiftState += 4
            RaiseEvent MouseDownEvent(Me, New _WMPOCXEvents_MouseDownEvent(button, shiftState, e.X, e.Y))
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _repaint.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class PlayerSettings
        Private ReadOnly _player As AxWindowsMediaPlayer
        Private _volume As Integer = 50
        Private _balance As Integer
        Private _rate As Double = 1
        Public mute As Boolean

        Friend Sub New(ByVal player As AxWindowsMediaPlayer)
            _player = player
        End Sub

        Public Property volume As Integer
            Get
                Return _volume
            End Get
            Set(ByVal value As Integer)
                _volume = Math.Max(0, Math.Min(100, value))
            End Set
        End Property

        Public Property balance As Integer
            Get
                Return _balance
            End Get
            Set(ByVal value As Integer)
                _balance = Math.Max(-100, Math.Min(100, value))
            End Set
        End Property

        Public Property rate As Double
            Get
                Return _rate
            End Get
            Set(ByVal value As Double)
                _player.Rebase()
                _rate = value
            End Set
        End Property
    End Class

    Public Class PlayerControls
        Private ReadOnly _player As AxWindowsMediaPlayer

        Friend Sub New(ByVal player As AxWindowsMediaPlayer)
            _player = player
        End Sub

        Public Sub play()
            _player.Play()
        End Sub

        Public Sub pause()
            _player.Pause()
        End Sub

        Public Sub [stop]()
            _player.Stop()
        End Sub

        Public Property currentPosition As Double
            Get
                Return _player.Position
            End Get
            Set(ByVal value As Double)
                _player.Position = value
            End Set
        End Property
    End Class

    Public Class PlayerMedia
        Private ReadOnly _player As AxWindowsMediaPlayer

        Friend Sub New(ByVal player As AxWindowsMediaPlayer)
            _player = player
        End Sub

        Public ReadOnly Property duration As Double
            Get
                Return _player.Duration
            End Get
        End Property

        ''' <summary>
        ''' In this stub the width and height are always 0, where the real control reports the pixel
        ''' size of the opened video.
        ''' </summary>
        Public ReadOnly Property imageSourceWidth As Integer
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property imageSourceHeight As Integer
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property name As String
            Get
                Return System.IO.Path.GetFileNameWithoutExtension(_player.URL)
            End Get
        End Property
    End Class

End Namespace
