Imports System.Threading
Imports NUnit.Framework.Interfaces

<Assembly: Watchdog>

''' <summary>
''' Ends the run when one test takes longer than two minutes (a dialog nobody answers keeps the
''' program's modal loop running), naming the test and the forms that are open.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public NotInheritable Class WatchdogAttribute
    Inherits Attribute
    Implements ITestAction

    ''' <summary>
    ''' Full name of the running test, empty between tests. It is written on the test thread and
    ''' read by Guard.
    ''' </summary>
    Private Shared Current As String = ""
    Private Shared Started As Date
    ''' <summary>
    ''' A single background thread, started at the first test. Being a background thread, it never
    ''' keeps the process alive after the run.
    ''' </summary>
    Private Shared ReadOnly Guard As New Thread(AddressOf Watch) With {.IsBackground = True}

    ''' <summary>
    ''' Test-level targets make NUnit call BeforeTest and AfterTest around each test.
    ''' </summary>
    Public ReadOnly Property Targets As ActionTargets Implements ITestAction.Targets
        Get
            Return ActionTargets.Test
        End Get
    End Property

    Public Sub BeforeTest(ByVal test As ITest) Implements ITestAction.BeforeTest
        Current = test.FullName
        Started = Date.Now
        If Not Guard.IsAlive Then Guard.Start()
    End Sub

    Public Sub AfterTest(ByVal test As ITest) Implements ITestAction.AfterTest
        ' Clearing the name stops the clock, so time between tests never counts.
        Current = ""
    End Sub

    Private Shared Sub Watch()
        Do
            ' The check runs once a second, so the exit comes within about a second after 120 s.
            Thread.Sleep(1000)
            If Current <> "" AndAlso (Date.Now - Started).TotalSeconds > 120 Then
                Console.Error.WriteLine("HUNG: " & Current)
                ' The open forms are copied to a list before the loop writes them out.
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    Console.Error.WriteLine("  open: " & f.GetType().Name & " """ & f.Text & """ visible=" & f.Visible)
                    ' Where a form has a private msgbox_text field, its value is printed to show
                    ' the unanswered text.
                    Dim Fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    If Fi IsNot Nothing Then Console.Error.WriteLine("    " & CStr(Fi.GetValue(f)))
                Next
                ' Exit code 3 ends the whole process, including a modal loop that would never
                ' return.
                Environment.Exit(3)
            End If
        Loop
    End Sub
End Class
