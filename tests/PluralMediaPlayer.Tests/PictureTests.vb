Imports Ionic.Zip

''' <summary>J8 pictures and zip archives of pictures in a pane; J29 another picture of the archive.</summary>
<TestFixture>
Public Class PictureTests

    ''' <summary>
    ''' Each test starts from empty panes.
    ''' </summary>
    <SetUp>
    Public Sub EmptyProject()
        AppHarness.Reset()
    End Sub

    ''' <summary>
    ''' Both pictures go to the archive's root in the order added. The first is 200×100 and the
    ''' second 90×120, so either can be recognised by its size.
    ''' </summary>
    Private Shared Function MakeZip() As String
        Dim p As String = Path.Combine(AppHarness.Folder, "pics.zip")
        Using z As New ZipFile
            z.AddFile(AppHarness.MakePicture("first.png", 200, 100), "")
            z.AddFile(AppHarness.MakePicture("second.png", 90, 120), "")
            z.Save(p)
        End Using
        Return p
    End Function

    <Test>
    Public Sub PictureOpensIntoAPane()
        AppHarness.OpenInto(0, AppHarness.MakePicture("open.png", 160, 90))
        Assert.That(PictureBoxPic(0).Visible And PictureBoxPic(0).Image IsNot Nothing)
        ' PlayCtl columns 3 and 4 hold the picture's width and height.
        Assert.That({PlayCtl(0, 3), PlayCtl(0, 4)}, [Is].EqualTo({160, 90}))
    End Sub

    <Test>
    Public Sub ArchiveShowsItsFirstPictureAndAnotherCanBePicked()
        AppHarness.OpenInto(1, MakeZip())
        ' PicList lists the entries in archive order, and the pane shows the first one.
        Assert.That(PicList(1).Items.Cast(Of String), [Is].EqualTo({"first.png", "second.png"}))
        Assert.That(PictureBoxPic(1).Image IsNot Nothing)
        Assert.That({PlayCtl(1, 3), PlayCtl(1, 4)}, [Is].EqualTo({200, 100}))
        ' Form8 opens from ToolStripMenuItem7. Its handler picks the second entry and confirms
        ' with Button1.
        AppHarness.AnswerForm(Of Form8)(Sub(f)
                                            f.ListBox1.SelectedIndex = 1
                                            f.Button1.PerformClick()
                                        End Sub)
        AppHarness.Forms.Form2.ToolStripMenuItem7.PerformClick()
        ' ZipPoint counts from 0, while the title counts from 1: entry 1 appears as "[2/2]".
        Assert.That({ZipPath(1, 1), CStr(ZipPoint(1))}, [Is].EqualTo({"second.png", "1"}))
        Assert.That({PlayCtl(1, 3), PlayCtl(1, 4)}, [Is].EqualTo({90, 120}))
        Assert.That(AppHarness.Forms.Form1.TextBox1.Text, [Is].EqualTo("pics.zip [2/2]"))
    End Sub

End Class
