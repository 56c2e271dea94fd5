''' <summary>J30: trimming a pane with Form6 and the crop size in Form4.</summary>
<TestFixture>
Public Class TrimmingTests

    <SetUp>
    Public Sub OnePane()
        AppHarness.Reset()
        ' One 5 s clip goes into pane 0.
        AppHarness.OpenInto(0, AppHarness.MakeWav("trim.wav", 5))
    End Sub

    ''' <summary>Opens trimming from Form1's menu and works Form6 and Form4 while they are up.</summary>
    Private Sub Trim(ByVal width As Integer, ByVal ok As Boolean)
        ' -1 marks that the dialog callback has not run yet. The wait below ends only once the
        ' callback has stored a width.
        Dim FrameWidth As Integer = -1
        Dim PictureWidth As Integer
        AppHarness.AnswerForm(Of Form6)(Sub(f)
                                            ' Form4 is waited for inside the Form6 callback,
                                            ' because the width is typed into Form4 while Form6 is
                                            ' up.
                                            AppHarness.WaitFor(Function() AppHarness.Forms.Form4.Visible)
                                            AppHarness.TypeInto(AppHarness.Forms.Form4.NumericUpDown1, CStr(width))
                                            ' Panel1 is the crop frame and PictureBox1 the
                                            ' captured picture. Their widths are read after
                                            ' typing.
                                            FrameWidth = f.Panel1.Width
                                            PictureWidth = f.PictureBox1.Width
                                            If ok Then f.Button1.PerformClick() Else f.Button2.PerformClick()
                                        End Sub)
        AppHarness.Forms.Form1.トリミングToolStripMenuItem.PerformClick()
        AppHarness.WaitFor(Function() AppHarness.Forms.Form1.Enabled And FrameWidth >= 0)
        AppHarness.Pump(100)
        ' The crop frame on the captured picture followed the width typed into Form4.
        Assert.That(FrameWidth, [Is].EqualTo(CInt(width * PictureWidth / PlayCtl(0, 8))).Within(1))
        ' No Form4 may stay visible after Form6 closes.
        Assert.That(Application.OpenForms.OfType(Of Form4).Any(Function(f) f.Visible), [Is].False)
    End Sub

    <Test>
    Public Sub OkKeepsTheCrop()
        Trim(200, True)
        ' OK stores the typed 200 in both PlayCtl(0, 3) and PlayCtl(0, 7).
        Assert.That({PlayCtl(0, 3), PlayCtl(0, 7)}, [Is].EqualTo({200, 200}))
    End Sub

    <Test>
    Public Sub CancelPutsTheCropBack()
        ' The crop width before trimming, compared again after Cancel.
        Dim Before As Integer = PlayCtl(0, 3)
        Trim(200, False)
        Assert.That(PlayCtl(0, 3), [Is].EqualTo(Before))
    End Sub

    <Test>
    Public Sub FirstTrimmingWithoutStateOpensAWindowOfTheDefaultSize()
        AppHarness.Reset()
        AppHarness.Forms.Form1.Close()
        ' Deleting State.ini and zeroing the stored size makes the restart look like a first
        ' start.
        File.Delete(Path.Combine(AppFolder, "State.ini"))
        ' A first start has no trimming window size yet.
        TrimFormX = 0
        TrimFormY = 0
        AppHarness.Restart()
        AppHarness.OpenInto(0, AppHarness.MakeWav("first.wav", 5))
        Dim Opened As Size
        AppHarness.AnswerForm(Of Form6)(Sub(f)
                                            Opened = f.Size
                                            f.Button2.PerformClick()
                                        End Sub)
        AppHarness.Forms.Form1.トリミングToolStripMenuItem.PerformClick()
        AppHarness.WaitFor(Function() AppHarness.Forms.Form1.Enabled And Not Opened.IsEmpty)
        ' Without a stored size, the trimming window opens at 640×480.
        Assert.That(Opened, [Is].EqualTo(New Size(640, 480)))
    End Sub

    <Test>
    Public Sub PicturePaneIsCapturedWhole()
        AppHarness.OpenInto(1, AppHarness.MakePicture("whole.png", 400, 300))
        ' Pressing the picture pane selects it for trimming.
        AppHarness.Press(PictureBoxPic(1))
        Dim Corner As Color
        AppHarness.AnswerForm(Of Form6)(Sub(f)
                                            Dim Captured = DirectCast(f.PictureBox1.Image, Bitmap)
                                            ' A pixel 3 px in from the bottom-right corner must be
                                            ' red, so the capture must include the picture up to
                                            ' that corner.
                                            Corner = Captured.GetPixel(Captured.Width - 3, Captured.Height - 3)
                                            f.Button2.PerformClick()
                                        End Sub)
        AppHarness.Forms.Form1.トリミングToolStripMenuItem.PerformClick()
        AppHarness.WaitFor(Function() AppHarness.Forms.Form1.Enabled And Not Corner.IsEmpty)
        Assert.That(Corner.ToArgb(), [Is].EqualTo(Color.Red.ToArgb()))
    End Sub

    <Test>
    Public Sub PresetsCropToTheirAspect()
        ' In free layout the pane's own box takes the preset's aspect too.
        AppHarness.Forms.Form1.プロフェッショナルToolStripMenuItem.PerformClick()
        ' RadioButton3 selects the free layout named in the comment above.
        AppHarness.Forms.Form1.RadioButton3.Checked = True
        Try
            AppHarness.OpenInto(1, AppHarness.MakePicture("wide.png", 400, 300))
            AppHarness.Press(MediaWn(1))
            AppHarness.Forms.Form2.ToolStripMenuItem15.PerformClick()
            ' The 16:9 preset crops 400×300 to 400×225 (400*9/16). The offset (300-225)/2 = 37.5
            ' becomes 38 in PlayCtl(1, 6).
            Assert.That({PlayCtl(1, 3), PlayCtl(1, 4), PlayCtl(1, 6)}, [Is].EqualTo({400, 225, 38}))
            Assert.That(CstWnLoc(1, 2), [Is].GreaterThan(0))
            ' The pane's own box takes the same shape: its height is its width*9/16.
            Assert.That(CstWnLoc(1, 3), [Is].EqualTo(CstWnLoc(1, 2) * 9 / 16).Within(0.01))
            AppHarness.Forms.Form2.ToolStripMenuItem14.PerformClick()
            ' Item 14 puts the full 400×300 back, with a zero offset in PlayCtl(1, 5).
            Assert.That({PlayCtl(1, 3), PlayCtl(1, 4), PlayCtl(1, 5)}, [Is].EqualTo({400, 300, 0}))
        Finally
            ' Both layout settings are restored in Finally for the tests that follow.
            AppHarness.Forms.Form1.RadioButton1.Checked = True
            AppHarness.Forms.Form1.シンプルToolStripMenuItem.PerformClick()
        End Try
    End Sub

End Class
