Imports System.Threading

<Assembly: Apartment(ApartmentState.STA)>
<Assembly: NonParallelizable>

''' <summary>
''' Starts the program once for the whole run, as its start does (Form1's Load through My.Forms),
''' and gives the tests what they share: media files, a pump for the program's timers, a way to
''' answer the dialogs it opens, and a reset to an empty project.
''' </summary>
<SetUpFixture>
Public Class AppHarness
    Public Shared Folder As String
    Private Shared ReadOnly Answers As New List(Of Func(Of Form, Boolean))
    Public Shared ReadOnly Shown As New List(Of String)
    Private Shared WithEvents Watcher As Windows.Forms.Timer

    Friend Shared ReadOnly Property Forms As Global.PluralMediaPlayer.My.MyProject.MyForms
        Get
            Return Global.PluralMediaPlayer.My.MyProject.Forms
        End Get
    End Property

    <OneTimeSetUp>
    Public Sub StartProgram()
        Folder = Path.Combine(Path.GetTempPath(), "pmp-tests-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(Folder)
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Watcher = New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
        Forms.Form1.Show()
        Pump(300)
    End Sub

    <OneTimeTearDown>
    Public Sub StopProgram()
        ' Ends with an empty project, so the program's exit asks nothing.
        Reset()
        Watcher.Enabled = False
        Try
            Directory.Delete(Folder, True)
        Catch ex As IOException
        End Try
    End Sub

    ''' <summary>Runs the program's timers for the given time.</summary>
    Public Shared Sub Pump(ByVal ms As Integer)
        Dim Until As Date = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < Until
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>Runs the program's timers until the condition holds; fails after the timeout.</summary>
    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 10000)
        Dim Until As Date = Date.Now.AddMilliseconds(ms)
        Do Until condition()
            If Date.Now > Until Then Assert.Fail("timed out")
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>
    ''' Answers the next dialog (a form other than the program's two windows) that the action
    ''' returns True for; its title and texts are kept in Shown.
    ''' </summary>
    Public Shared Sub Answer(ByVal action As Func(Of Form, Boolean))
        Answers.Add(action)
    End Sub

    ''' <summary>Closes the next message box with the given button.</summary>
    Public Shared Sub AnswerMessage(Optional ByVal result As DialogResult = DialogResult.OK)
        Answer(Function(f)
                   If f.GetType().Name <> "MessageBoxForm" Then Return False
                   f.DialogResult = result
                   Return True
               End Function)
    End Sub

    ''' <summary>Works the next shown form of the given type, as the user would.</summary>
    Public Shared Sub AnswerForm(Of T As Form)(ByVal action As Action(Of T))
        Answer(Function(f)
                   If Not TypeOf f Is T Then Return False
                   ' Runs after this tick, so that a dialog the action opens is answered too.
                   f.BeginInvoke(action, DirectCast(f, T))
                   Return True
               End Function)
    End Sub

    ''' <summary>
    ''' Answers the next file dialog with the given path, or cancels it when the path is Nothing.
    ''' The button is pressed after this tick, so that a message box it brings up is answered too.
    ''' </summary>
    Public Shared Sub AnswerFile(ByVal file As String)
        Answer(Function(f)
                   Dim Name = f.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   If Name Is Nothing Then Return False
                   If file IsNot Nothing Then Name.Text = file
                   Dim Pressed = f.Controls.OfType(Of Button).First(Function(b) If(file Is Nothing, b.Text = "Cancel", b.Text = "Open" Or b.Text = "Save"))
                   f.BeginInvoke(New Action(AddressOf Pressed.PerformClick))
                   Return True
               End Function)
    End Sub

    ''' <summary>Hands a command line to the running program, as a second start does.</summary>
    Public Shared Sub NextInstance(ByVal ParamArray args() As String)
        Raise(Global.PluralMediaPlayer.My.MyProject.Application, "OnStartupNextInstance",
            New ApplicationServices.StartupNextInstanceEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(args), False))
    End Sub

    ''' <summary>Presses a mouse button on a control, as the user does.</summary>
    Public Shared Sub Press(ByVal target As Control, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Raise(target, "OnMouseDown", New MouseEventArgs(button, 1, 5, 5, 0))
        Pump(50)
    End Sub

    ''' <summary>Drops files on a form with the mouse over the given control.</summary>
    Public Shared Sub Drop(ByVal target As Control, ByVal over As Control, ByVal files() As String, Optional ByVal keyState As Integer = 1)
        Dim Centre As Point = over.PointToScreen(New Point(over.Width \ 2, over.Height \ 2))
        Cursor.Position = Centre
        Pump(50)
        Dim Args As New DragEventArgs(New DataObject(DataFormats.FileDrop, files), keyState, Centre.X, Centre.Y, DragDropEffects.All, DragDropEffects.None)
        Raise(target, "OnDragEnter", Args)
        Raise(target, "OnDragDrop", Args)
        Pump(100)
    End Sub

    ''' <summary>Runs xdotool and returns what it printed.</summary>
    Public Shared Function XdoTool(ByVal arguments As String) As String
        Dim Start As New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using Tool As Process = Process.Start(Start)
            Return Tool.StandardOutput.ReadToEnd().Trim()
        End Using
    End Function

    ''' <summary>Clicks into a box with the real mouse and types the text and Enter, as the user does.</summary>
    Public Shared Sub TypeInto(ByVal box As Control, ByVal text As String)
        Dim At As Point = box.PointToScreen(New Point(5, box.Height \ 2))
        XdoTool(String.Format("mousemove {0} {1} click 1", At.X, At.Y))
        Pump(200)
        XdoTool("key ctrl+a BackSpace type " & text)
        XdoTool("key Return")
        Pump(200)
    End Sub

    ''' <summary>Drags with the real left mouse button between two screen points, as the user does.</summary>
    Public Shared Sub MouseDrag(ByVal from As Point, ByVal [to] As Point)
        XdoTool(String.Format("mousemove {0} {1} mousedown 1", from.X, from.Y))
        Pump(100)
        For i = 1 To 5
            XdoTool(String.Format("mousemove {0} {1}", from.X + ([to].X - from.X) * i \ 5, from.Y + ([to].Y - from.Y) * i \ 5))
            Pump(50)
        Next
        XdoTool("mouseup 1")
        Pump(200)
    End Sub

    ''' <summary>Raises one of a control's events through its protected On... method.</summary>
    Public Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {args})
    End Sub

    ''' <summary>Leaves full screen with Esc, as the user does, so that the next test finds Form2 with its border.</summary>
    Public Shared Sub LeaveFullScreen()
        If Forms.Form2.FormBorderStyle = FormBorderStyle.None Then Raise(Forms.Form1, "OnKeyDown", New KeyEventArgs(Keys.Escape))
    End Sub

    ''' <summary>Moves a scroll bar as the user drags its thumb.</summary>
    Public Shared Sub Scroll(ByVal bar As ScrollBar, ByVal value As Integer)
        bar.Value = value
        Raise(bar, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, value))
    End Sub

    ''' <summary>
    ''' Sets the grid with ウィンドウ数の設定; a grid the dialog refuses is cancelled.
    ''' </summary>
    Public Shared Sub SetGrid(ByVal columns As Integer, ByVal rows As Integer)
        AnswerForm(Of Form3)(Sub(f)
                                 f.NumericUpDown1.Value = columns
                                 f.NumericUpDown2.Value = rows
                                 f.Button1.PerformClick()
                                 If f.Visible Then f.Button2.PerformClick()
                             End Sub)
        Forms.Form1.ウィンドウ数の設定ToolStripMenuItem.PerformClick()
        Pump(100)
    End Sub

    ''' <summary>Starts the program again after Form1 was closed, as the next start does.</summary>
    Public Shared Sub Restart()
        Forms.Form1.Show()
        Pump(300)
    End Sub

    Private Shared Sub Watcher_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Watcher.Tick
        If Answers.Count = 0 Then Exit Sub
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Visible And f.Modal Then
                For Each a In Answers.ToList()
                    ' A message box draws its text, which Mono keeps in a field of the form.
                    Dim Texts = f.Controls.Cast(Of Control).Select(Function(c) c.Text).Concat(
                        f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                        Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f))))
                    Shown.Add(f.Text & ": " & String.Join(" ", Texts))
                    If a(f) Then
                        Answers.Remove(a)
                        Exit Sub
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>Writes a PCM WAV file of the given length (8 kHz, 8 bit, mono) and returns its path.</summary>
    Public Shared Function MakeWav(ByVal name As String, ByVal seconds As Integer) As String
        Dim p As String = Path.Combine(Folder, name)
        Using w As New BinaryWriter(File.Create(p))
            Dim size As Integer = 8000 * seconds
            w.Write("RIFF".ToCharArray()) : w.Write(36 + size) : w.Write("WAVEfmt ".ToCharArray())
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000)
            w.Write(CShort(1)) : w.Write(CShort(8)) : w.Write("data".ToCharArray()) : w.Write(size)
            w.Write(Enumerable.Repeat(CByte(128), size).ToArray())
        End Using
        Return p
    End Function

    ''' <summary>
    ''' Writes a PNG picture of the given size and returns its path. Pictures go to a folder of
    ''' their own: Mono's file dialog deadlocks when it is closed while it makes thumbnails.
    ''' </summary>
    Public Shared Function MakePicture(ByVal name As String, ByVal width As Integer, ByVal height As Integer) As String
        Dim p As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Folder, "pictures")).FullName, name)
        Using b As New Bitmap(width, height), g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.Red)
            b.Save(p, Imaging.ImageFormat.Png)
        End Using
        Return p
    End Function

    ''' <summary>Opens a media file into a pane as the program's open commands do, and waits for it.</summary>
    Public Shared Sub OpenInto(ByVal pane As Integer, ByVal file As String)
        SelWn = pane
        LoadMov(pane, file, 0, 0)
        WaitFor(Function() Forms.Form1.Timer1.Enabled = False And DontClick = 0)
        Pump(100)
    End Sub

    ''' <summary>Resets to an empty project with the 初期化 command.</summary>
    Public Shared Sub Reset()
        AnswerMessage(DialogResult.OK)
        Forms.Form1.初期化全動画を閉じるToolStripMenuItem_Click(Nothing, EventArgs.Empty)
        ' A user's next step comes after the program has settled: the stop and load timers are off.
        WaitFor(Function() Not (Forms.Form1.Timer1.Enabled Or Forms.Form1.Timer2.Enabled Or Forms.Form1.Timer11.Enabled))
        Pump(100)
    End Sub
End Class
