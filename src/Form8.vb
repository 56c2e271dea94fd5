''' <summary>
''' A picker dialog for the current window SelWn: it lists that window's PicList entries as
''' zero-padded numbers and shows a preview of the chosen one. Selecting a row extracts the entry
''' into exttemp\&lt;SelWn&gt; through ZipOpen, stores its size in PictX/PictY and redoes the
''' layout. Confirming stores the index in ZipPoint and points the main PictureBoxPic at the
''' extracted file. It then resets PlayCtl and MediaStEn to the image's size and calls SetSize,
''' RoteClear and WnChange. All shared arrays are indexed by SelWn, so it must be valid before the
''' form loads.
''' </summary>
Public Class Form8


    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dimg As Image

        ZipPoint(SelWn) = ListBox1.SelectedIndex
        ' The file is read from exttemp\<SelWn>, where the selection handler has already extracted
        ' this entry.
        ZipPath(SelWn, 1) = PicList(SelWn).Items(ZipPoint(SelWn))

        ZipListUp(ZipPath(SelWn, 0), SelWn)
        PictureBoxPic(SelWn).ImageLocation = IO.Path.Combine(AppFolder, "exttemp", CStr(SelWn), ZipPath(SelWn, 1))

        PanelPic(SelWn).Top = MediaWn(SelWn).Top
        PanelPic(SelWn).Left = MediaWn(SelWn).Left

        ' The image is loaded only to read its size. Disposing it right away releases the lock
        ' that FromFile holds on the file.
        dimg = System.Drawing.Image.FromFile( _
            PictureBoxPic(SelWn).ImageLocation)

        ' Slots 3 and 4 take the pixel width and height. Slots 7 and 8 copy the width and slot 9
        ' the height, and the media window is sized to match.
        PlayCtl(SelWn, 2) = 0
        PlayCtl(SelWn, 3) = dimg.Width
        PlayCtl(SelWn, 4) = dimg.Height
        dimg.Dispose()
        PlayCtl(SelWn, 5) = 0
        PlayCtl(SelWn, 6) = 0
        PlayCtl(SelWn, 7) = PlayCtl(SelWn, 3)
        PlayCtl(SelWn, 8) = PlayCtl(SelWn, 3)
        PlayCtl(SelWn, 9) = PlayCtl(SelWn, 4)
        PlayCtl(SelWn, 10) = 0
        PlayCtl(SelWn, 11) = 0
        PlayCtl(SelWn, 12) = 0
        PlayCtl(SelWn, 13) = 1

        MediaWn(SelWn).Width = PlayCtl(SelWn, 3)
        MediaWn(SelWn).Height = PlayCtl(SelWn, 4)

        MediaStEn(SelWn, 0) = 0
        MediaStEn(SelWn, 1) = 0
        MediaStEn(SelWn, 2) = PlayCtl(SelWn, 2)
        MediaStEn(SelWn, 3) = 0

        Call SetSize()

        Call RoteClear()
        Call WnChange()
        Me.Close()

    End Sub

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim selw As Integer
        Dim zpn As String
        Dim i As Integer
        ListBox1.Items.Clear()
        For i = 0 To PicList(SelWn).Items.Count - 1
            ' The padding loop's bound is computed once, adding 5 − Len zeros. For example, 1
            ' becomes "00001" and 12 becomes "00012"; numbers of five or more digits are left
            ' unchanged.
            zpn = i + 1
            For selw = 0 To 3 - (Len(zpn) - 1)
                zpn = "0" & zpn

            Next selw
            ListBox1.Items.Add(zpn)

        Next
        Form8_Resize(sender, e)

        i = ZipPoint(SelWn)
        ' Selecting the stored index raises SelectedIndexChanged, which extracts and previews that
        ' entry.
        ListBox1.SetSelected(ZipPoint(SelWn), True)

    End Sub

    Sub Form8_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim areaWidth As Integer, areaHeight As Integer

        With Me
            .Button2.Top = .ClientSize.Height - .Button2.Height
            .Button2.Left = .ClientSize.Width - .Button2.Width
            .Button1.Top = .Button2.Top
            .Button1.Left = .Button2.Left - .Button1.Width

            .ListBox1.Top = 0
            .ListBox1.Width = 55
            .ListBox1.Left = .ClientSize.Width - .ListBox1.Width
            .ListBox1.Height = .Button2.Top - .ListBox1.Top

            With Me
                areaWidth = .ClientSize.Width - .ListBox1.Width
                areaHeight = .Button1.Top
            End With

            ' The preview keeps the picture's aspect ratio inside the area left of the list.
            ' Example: for a 400×300 area and an 800×400 picture, 1.33 < 2, so the width is 400,
            ' the height is 200 and the top is 50.
            If areaWidth / areaHeight > PictX / PictY Then
                With Me.PictureBox1
                    .Top = 0
                    .Height = Me.ClientSize.Height - Me.Button2.Height
                    If .Height < 10 Then .Height = 10
                    .Width = .Height / PictY * PictX
                    .Left = ((areaWidth - .Width) / 2)

                End With
            Else
                With Me.PictureBox1
                    .Left = 0
                    .Width = (Me.ClientSize.Width - Me.ListBox1.Width)
                    .Height = (Me.ClientSize.Width - Me.ListBox1.Width) / PictX * PictY
                    .Top = ((areaHeight - .Height) / 2)

                End With
            End If
        End With

    End Sub

    Private Sub ListBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim nn As String
        nn = PicList(SelWn).Items(ListBox1.SelectedIndex)
        ZipOpen(ZipPath(SelWn, 0), PicList(SelWn).Items(ListBox1.SelectedIndex), SelWn)
        PictureBox1.ImageLocation = IO.Path.Combine(AppFolder, "exttemp", CStr(SelWn), nn)

        ' The size read here drives the aspect-ratio fit in Form8_Resize.
        Dim image1 As Image = _
    System.Drawing.Image.FromFile( _
            IO.Path.Combine(AppFolder, "exttemp", CStr(SelWn), nn))
        PictX = image1.Width
        PictY = image1.Height
        image1.Dispose()
        Form8_Resize(sender, e)

    End Sub

End Class
