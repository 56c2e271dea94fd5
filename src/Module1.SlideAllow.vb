Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Environment
Imports System.Threading
Partial Module Module1
   'Main Module for PluralMediaPlayer
   'Variable definitions
    Public GotSlideNow As Integer

    Public SlideAllowFrag() As Integer
   'Slide Module Sub to unlock slide changing on the fly 

    Public Sub SlideAllowOn()
        ' The bound is inclusive, so SlideAllowFrag needs at least WnCount + 1 elements.
        For i As Integer = 0 To WnCount
            SlideAllowFrag(i) = 1
        Next
        ' Interval 1 makes Timer3 tick almost at once, so the slide check runs now, only when
        ' GotSlideNow and SeekFirst both equal 1.
        If GotSlideNow = 1 And SeekFirst = 1 Then Form1.Timer3.Interval = 1
    End Sub

    'Slide Module Sub to lock slide changing on the fly

    Public Sub SlideAllowOff()
        For i As Integer = 0 To WindowCount
            SlideAllowFrag(i) = 0
        Next
    End Sub

End Module
