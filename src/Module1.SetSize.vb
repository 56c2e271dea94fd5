' Lays out the viewer form Form2 for the current grid of panes. It docks the bottom and right
' toolbars, picks background shades, and shows or hides each PanelPic from HideWin. It then sizes
' and places the panes in one of three modes: mode 0 stacks them into columns of WnCountY+1
' consecutive indices, mode 1 lines them up in rows of WnCountX+1, and mode 2 maps each pane
' through CstWnLoc onto a scaled canvas shown by PictureBox3. Pane aspect comes from PlayCtl
' columns 3 and 4, and the shared Clearance value is the gap between panes and at the edges. The
' selection frame, label, inner media controls and border copies are fitted to the pane bounds
' only after the mode switch, so that order must be kept.
Partial Module Module1
    ''' <summary>
    ''' The scratch arrays below hold indices 0 to 17, so WnCount, WindowCount and the grid size
    ''' must stay within 18 panes; PlayCtl columns 3, 4, 7 and 8 are used as divisors for the panes
    ''' laid out.
    ''' </summary>
    Public Sub SetSize()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim RowCheck(,) As Integer
        Dim m As Integer
        Dim l As Integer
        Dim XValTRow As Integer
        ' The selection frame's visibility is saved so the frame can be hidden while panes move
        ' and then restored from this value near the end.
        Dim PictureBox1Vis As Boolean = Form2.PictureBox1.Visible
        Dim icount As Integer

        Dim ScnRatio As Single
        Dim MediaPicRow() As Single
        Dim MediaPanelWT As Integer
        Dim MediaPanelHeight As Integer
        Dim ColVal() As Integer
        Dim RowWiSel() As Integer
        Dim MediaPicRow1 As Single
        Dim ColLvlLoop As Single
        Dim WTot As Single
        Dim RowHiSel() As Single
        Dim ColWi1 As Single
        Dim ColT As Integer
        Dim ColWi As Single
        Dim ColLoop() As Single
        Dim MediaPanelHW As Single
        Dim PictureBox7Copy As Single
        Dim W1 As Single
        Dim Wn1 As Single
        Dim ColLvl As Single
        Dim KG As Integer

        Dim XVal() As Integer
        Dim MediaPanelWT1 As Single
        Dim MediaPanelHeight1 As Single
        Dim SortVal() As String
        Dim ColWi2 As Integer
        Dim PanelW As Single
        Dim RowWiSelLvl() As Integer
        Dim WTot1 As Single
        Dim ListListZroLen As Integer
        Dim ListStr As String
        Dim ListStr1 As String
        Dim ListZro As String
        Dim ListListZro As String
        Dim PanelH As Single
        Dim PanelWT As Single
        Dim ScnRatio2 As Single

        Dim MicPicRow() As Single
        Dim RowVal() As Integer
        Dim TemColWi As Single
        Dim TemColWi1 As Single
        Dim ColCount As Integer
        Dim PanelH1 As Single
        Dim RowWi As Single
        Dim LvlWRtoL() As Integer

        Dim HPic As Integer
        Dim WPic As Integer

        Dim Wn1X As Single

        Form2.PictureBox1.Visible = False
        With Form2
            ' Panel1 is docked along the bottom edge at full client width, and Panel2 sits in the
            ' top-right corner; both keep their designed heights.
            .Panel1.Left = 0
            .Panel1.Top = .ClientSize.Height - .Panel1.Height
            .Panel1.Width = .ClientSize.Width
            .Panel2.Top = 0
            .Panel2.Left = .ClientSize.Width - .Panel2.Width

            ' The buttons are chained left to right, each starting where the previous one ends,
            ' with 3 or 6 pixel gaps; Button13 and Button3 are instead right-aligned against
            ' Panel2's width, with Button3 just left of Button13.
            .Button11.Left = 3
            .Button1.Left = .Button11.Left + .Button11.Width
            .Button2.Left = .Button1.Left + .Button1.Width

            .Button12.Left = .Button2.Left + .Button2.Width
            .Button9.Left = .Button12.Left + .Button12.Width + 6
            .Button7.Left = .Button9.Left + .Button9.Width + 3

            .Button8.Left = .Button7.Left + .Button7.Width + 3
            .Button13.Left = .Panel2.Width - .Button13.Width - 3
            .Button3.Left = .Button13.Left - .Button3.Width


            ' The scroll bar fills the space after Button8 and leaves room for Button10 plus gaps
            ' at the right end. Button10 is placed afterwards because its Left depends on the
            ' scroll bar's final width. Example: client width 1000, scroll bar Left 400 and
            ' Button10 width 40 give 1000-400-3-40-6 = 551.
            .HScrollBar1.Left = .Button8.Left + .Button8.Width + 3
            .HScrollBar1.Width = .ClientSize.Width - .HScrollBar1.Left - 3 - .Button10.Width - 6


            .Button10.Left = .HScrollBar1.Left + .HScrollBar1.Width + 3

            ' Modes 0 and 1 hide PictureBox3 again, so it stays visible in mode 2.
            .PictureBox3.Visible = True

            .Timer1.Enabled = True

        End With

        ' i sets the form's gray level and j the selection frame's. A maximized form counts shown
        ' panes (HideWin = 1) to choose its scheme.
        Select Case Form2.WindowState
            Case FormWindowState.Maximized
                j = 0
                For k = 0 To WnCount
                    If HideWin(k) = 1 Then
                        j = j + 1
                    End If
                Next k
                ' With zero or one shown pane, a maximized form goes fully black, frame included;
                ' with two or more it uses gray 20 and a frame of gray 120. Any other window state
                ' gets gray 50 and a white frame.
                If j <= 1 Then
                    i = 0
                    j = 0
                Else
                    i = 20
                    j = 120
                End If

            Case Else
                i = 50
                j = 255
        End Select

        With Form2 'Background color based on i
            ' Example: i = 20 gives the form RGB(20,20,20) and PictureBox3 RGB(30,30,30), so the
            ' canvas stays one step lighter than the form.
            .BackColor = Color.FromArgb(i, i, i)
            .PictureBox3.BackColor = Color.FromArgb(i + 10, i + 10, i + 10)
            .PictureBox1.BackColor = Color.FromArgb(j, j, j)
            .Panel1.BackColor = .BackColor
            .Panel2.BackColor = .BackColor


        End With

        ' RowCheck is indexed (column, row) here, and HideWin is read in row-major order with
        ' index = row*(WnCountX+1)+column. With WnCountX = 2, column 1 of row 2 is index 7. Mode 1
        ' reads RowCheck in this form, while mode 0 refills it transposed.
        ReDim RowCheck(17, 17)
        For m = 0 To WnCountY
            For l = 0 To WnCountX
                XValTRow = m * (WnCountX + 1) + l
                RowCheck(l, m) = HideWin(XValTRow) 'Assign the status of physical aligment in left to right order
            Next l
        Next m
        'Create a for loop to hide or show the panel based on the status of the check box
        For m = 0 To WnCountY
            For l = 0 To WnCountX
                XValTRow = m * (WnCountX + 1) + l

                With PanelPic(XValTRow)


                    ' HideWin 0 hides the pane. A shown pane also shows its MediaWn, and shows its
                    ' PictureBoxPic only when an image location is set; hiding a pane leaves its
                    ' MediaWn as it was.
                    If HideWin(XValTRow) = 0 Then
                        If .Visible = True Then
                            .Visible = False
                        End If
                    Else
                        .Visible = True
                        MediaWn(XValTRow).Visible = True
                        If PictureBoxPic(XValTRow).ImageLocation <> "" Then
                            PictureBoxPic(XValTRow).Visible = True
                        Else
                            PictureBoxPic(XValTRow).Visible = False
                        End If

                    End If

                End With
            Next l
        Next m
        ' Panes outside the grid are not shown.
        For XValTRow = WnCount + 1 To WindowCount
            PanelPic(XValTRow).Visible = False
        Next
        ' SetSizeMode picks the layout, but ModeCtl = 0 forces the row layout of mode 1; code
        ' after the switch still reads SetSizeMode directly.
        icount = SetSizeMode
        If ModeCtl = 0 Then icount = 1

        Select Case icount
            Case 0
                Form2.PictureBox3.Visible = False

                ' Mode 0 refills RowCheck as (row, column) and copies it into RowWiSel in the same
                ' linear order, so RowWiSel(n) ends equal to HideWin(n) for each grid index n.
                ' From here on, mode 0 treats each run of WnCountY+1 consecutive indices as one
                ' column, so pane n belongs to column n \ (WnCountY+1).
                For k = 0 To WnCountY
                    For j = 0 To WnCountX
                        XValTRow = k * (WnCountX + 1) + j

                        RowCheck(k, j) = HideWin(XValTRow)
                    Next j
                Next k
                ReDim MediaPicRow(17), RowWiSel(17)

                For j = 0 To WnCountY
                    For k = 0 To WnCountX
                        RowWiSel(k + (WnCountX + 1) * j) = RowCheck(j, k)
                    Next k
                Next j

                ' ColVal(k) counts the shown panes in column k. A column with a count of zero
                ' keeps MediaPicRow at 0 and so ends up with no width.
                ReDim ColVal(17)
                For k = 0 To WnCountX
                    ColVal(k) = 0

                    For j = 0 To WnCountY
                        If RowWiSel(k * (WnCountY + 1) + j) = 1 Then ColVal(k) = ColVal(k) + 1
                    Next j
                Next k
                ' MediaPicRow(k) is the column's width per pixel of height when its shown panes
                ' share one width and are stacked: the inverse of their summed height-over-width
                ' ratios. Two shown 16:9 panes give 1 / (9/16 + 9/16) ≈ 0.889, so a 900 pixel tall
                ' stack is 800 pixels wide.
                For k = 0 To WnCountX
                    If ColVal(k) > 0 Then
                        MediaPicRow(k) = 0

                        For j = 0 To WnCountY
                            XValTRow = k * (WnCountY + 1) + j

                            MediaPicRow(k) = MediaPicRow(k) + (PlayCtl(XValTRow, 4) * RowWiSel(XValTRow)) / PlayCtl(XValTRow, 3)
                        Next j
                        MediaPicRow(k) = 1 / MediaPicRow(k)
                    End If

                Next k
                ' MediaPicRow1 ends as the smallest width per height among non-empty columns; 1000
                ' only seeds the minimum.
                MediaPicRow1 = 1000
                For k = 0 To WnCountX
                    If ColVal(k) > 0 Then

                        If MediaPicRow1 > MediaPicRow(k) Then MediaPicRow1 = MediaPicRow(k)
                    End If
                Next k

                ' The usable area is the client size minus one Clearance for each column or row
                ' plus one more, which leaves a gap on both outer edges and between neighbours.
                MediaPanelWT = Form2.ClientSize.Width - (Clearance * (WnCountX + 1 + 1))
                MediaPanelHeight = Form2.ClientSize.Height - (Clearance * (WnCountY + 1 + 1))
                ScnRatio = MediaPanelWT / MediaPanelHeight
                ' RowHiSel(k) here is the width column k would take if its stack filled the full
                ' usable height. WTot sums those widths, and empty columns add the zero left by
                ' ReDim.
                WTot = 0
                ReDim RowHiSel(17)
                For k = 0 To WnCountX
                    If ColVal(k) > 0 Then
                        ColWi = 0
                        For j = 0 To WnCountY
                            XValTRow = k * (WnCountY + 1) + j
                            ColWi = ColWi + (PlayCtl(XValTRow, 4) / PlayCtl(XValTRow, 3)) * RowWiSel(XValTRow)
                        Next j
                        RowHiSel(k) = (MediaPanelHeight * 1) / ColWi
                    End If
                    WTot = WTot + RowHiSel(k)
                Next k

                ' ColLvl becomes the sum of MediaPicRow over the non-empty columns, because
                ' multiplying and then dividing by the height cancels out.
                ColWi1 = 0
                ColLvlLoop = MediaPanelHeight
                For k = 0 To WnCountX
                    If ColVal(k) > 0 Then
                        ColWi1 = ColWi1 + (ColLvlLoop * MediaPicRow(k))
                    End If
                Next k

                ColLvl = (ColWi1 / ColLvlLoop)


                ' ColT ends one less than the number of non-empty columns.
                ColT = 0
                For k = 0 To WnCountX
                    If ColVal(k) > 0 Then
                        ColT = ColT + 1
                    End If
                Next k
                ColT = ColT - 1 'Minus zero'
                ' When full-height columns would be wider than the usable width, the layout is
                ' width-bound. Each pane gets MediaPanelWT * MediaPicRow(its column) / ColLvl,
                ' which shares the width in proportion to each column's width per height, so every
                ' column gets the same stack height. Example: columns with 0.889 and 1.778 sharing
                ' 1200 pixels get 400 and 800, both 450 tall.
                If (MediaPanelWT < WTot) Then
                    MediaPanelHW = MediaPanelWT / (ColT + 1)
                    ReDim ColLoop(17)
                    For XValTRow = 0 To WnCount

                        W1 = PlayCtl(XValTRow, 3) / PlayCtl(XValTRow, 4)
                        PanelPic(XValTRow).Width = MediaPanelWT * MediaPicRow(XValTRow \ (WnCountY + 1)) / ColLvl

                        ' Height follows from the width and the pane's PlayCtl(,3)/PlayCtl(,4)
                        ' ratio; a ratio that is not positive leaves the old height.
                        If W1 > 0 Then PanelPic(XValTRow).Height = PanelPic(XValTRow).Width / W1
                    Next XValTRow
                    ' ColLoop(k) builds up the column's shown heights plus gaps, starting from one
                    ' leading Clearance.
                    For k = 0 To WnCountX
                        If ColVal(k) > 0 Then
                            ColLoop(k) = ColLoop(k) + Clearance
                            For j = 0 To WnCountY
                                XValTRow = k * (WnCountY + 1) + j
                                ColLoop(k) = ColLoop(k) + (PanelPic(XValTRow).Height * HideWin(XValTRow)) + Clearance
                            Next j

                        End If
                    Next k
                    ' PictureBox7Copy is the running left edge. It starts one Clearance from the
                    ' form edge and advances by each column's width plus Clearance.
                    PictureBox7Copy = Clearance
                    For k = 0 To WnCountX
                        If ColVal(k) > 0 Then


                            ' RowHiSel(k) is reused: it first holds the column's total height
                            ' (Clearance plus each shown pane's height and gap) and then the top
                            ' that centres that total. Example: a 1000 pixel client with two shown
                            ' 450 pixel panes and Clearance 10 gives 10+460+460 = 930, so the
                            ' stack starts at 35.
                            RowHiSel(k) = Clearance
                            For KG = 0 To WnCountY
                                XValTRow = (k * (WnCountY + 1)) + KG

                                RowHiSel(k) = RowHiSel(k) + ((PanelPic(XValTRow).Height + Clearance) * HideWin(XValTRow))
                            Next KG
                            RowHiSel(k) = (Form2.ClientSize.Height - RowHiSel(k)) / 2 'Center the display vertically

                            Wn1 = 0

                            ' Every pane in the column takes the current top, but only shown panes
                            ' push it down, so a hidden pane shares the next pane's position. Wn1
                            ' keeps the last pane's width, which is the column width because all
                            ' panes in a column share it.
                            For KG = 0 To WnCountY
                                XValTRow = (k * (WnCountY + 1)) + KG

                                With PanelPic(XValTRow)

                                    .Left = PictureBox7Copy
                                    .Top = RowHiSel(k)
                                    RowHiSel(k) = RowHiSel(k) + ((PanelPic(XValTRow).Height + Clearance) * (HideWin(XValTRow)))
                                    Wn1 = .Width
                                End With
                            Next KG
                            PictureBox7Copy = PictureBox7Copy + Wn1 + Clearance
                        End If
                    Next k
                Else
                    ' Otherwise the layout is height-bound, and columns are ranked by MediaPicRow
                    ' using Form1.ListBox1 as a string sorter. Each value is padded to six integer
                    ' digits and followed by a dash and the column index padded to three digits,
                    ' so text order tracks numeric order. Example: 0.889 in column 2 becomes
                    ' 000000.889-002.
                    ReDim XVal(17)

                    For k = 0 To WnCountX
                        If ColVal(k) > 0 Then XVal(k) = 1
                    Next k
                    Form1.ListBox1.Items.Clear()
                    ReDim SortVal(18)
                    For k = 0 To WnCountX
                        ListStr = CStr(MediaPicRow(k))
                        ListStr1 = CStr(k)

                        ' ListListZroLen is the position of the decimal point, or one past the end
                        ' when there is none, so the loop below adds 7 minus that position in
                        ' leading zeros.
                        ListListZroLen = Len(ListStr) + 1
                        For l = 1 To Len(ListStr)
                            If Mid(ListStr, l, 1) = "." Then ListListZroLen = l
                        Next l
                        ListListZro = ""
                        For l = ListListZroLen To 6
                            ListListZro = ListListZro & "0"
                        Next l
                        ListListZro = ListListZro & ListStr & "-"
                        ListListZroLen = Len(ListStr1) + 1
                        ListZro = ""

                        ' The index likewise gets 3 minus its length in zeros, so 2 becomes 002.
                        For l = ListListZroLen To 3
                            ListZro = ListZro & "0"
                        Next l
                        ListStr1 = ListZro & ListStr1
                        ListListZro = ListListZro & ListStr1
                        Form1.ListBox1.Items.Add(ListListZro)
                        SortVal(k) = ListListZro
                    Next k

                    ' Setting Sorted after the items are added makes the ListBox reorder them in
                    ' place in ascending order.
                    Form1.ListBox1.Sorted = True

                    ' RowWiSelLvl maps rank to column: entry k is the column index read from the
                    ' last three characters of the k-th sorted item, narrowest column first. Slots
                    ' past WnCountX stay -1.
                    ReDim RowWiSelLvl(17)
                    For k = 0 To WindowCount
                        RowWiSelLvl(k) = -1
                    Next k

                    For k = 0 To WnCountX
                        RowWiSelLvl(k) = CInt(Val(Mid(Form1.ListBox1.Items(k), Len(Form1.ListBox1.Items(k)) - 2, 3)))

                    Next k
                    ' The usable width here subtracts gaps only for the non-empty columns (ColT +
                    ' 2), while the usable height still uses the full row count.
                    MediaPanelHeight1 = Form2.ClientSize.Height - (Clearance * (WnCountY + 2))
                    MediaPanelWT1 = Form2.ClientSize.Width - (Clearance * (ColT + 2))
                    ReDim RowHiSel(17)
                    ColWi2 = 0
                    For k = 0 To WnCountX
                        Wn1 = MediaPanelHeight1 * MediaPicRow(RowWiSelLvl(k))

                        ' Greedy fill starting from the narrowest column. If giving this width to
                        ' every remaining column would overflow, the remaining width is split
                        ' evenly among them and the loop stops. With 900 px left, three columns
                        ' and a need of 400, each gets 300. Empty columns sort first, so every
                        ' column from k on has a visible panel.
                        If Wn1 * (WnCountX - k + 1) > MediaPanelWT1 Then
                            Wn1 = MediaPanelWT1 / (WnCountX - k + 1)
                            For j = k To WnCountX
                                RowHiSel(RowWiSelLvl(j)) = Wn1
                            Next j

                            Exit For
                        Else
                            ' A column that fits keeps its full-height width, and that width is
                            ' removed from what remains for the columns after it.
                            RowHiSel(RowWiSelLvl(k)) = Wn1
                            MediaPanelWT1 = MediaPanelWT1 - Wn1
                            ColWi2 = ColWi2 + 1
                        End If
                    Next k
                    ' WTot1 totals the chosen widths of the non-empty columns; when it is below
                    ' the usable width, the first left edge moves in by half the leftover.
                    ' Example: client 1000, Clearance 10 and two columns totalling 800 give
                    ' (1000-800-40)/2+10 = 90.
                    PanelW = Clearance
                    For k = 0 To WnCountX
                        If ColVal(k) > 0 Then
                            WTot1 = WTot1 + RowHiSel(k)
                        End If
                    Next k
                    MediaPanelWT1 = Form2.ClientSize.Width - (Clearance * (ColT + 2))
                    If WTot1 < MediaPanelWT1 Then PanelW = ((Form2.ClientSize.Width - WTot1 - (Clearance * (ColT + 2))) / 2) + Clearance 'Center the display horizontally if total width is less than the ctl window's width

                    ' Each pane takes its column's width and the height implied by its own ratio.
                    ' The column is then centred vertically from its summed shown heights plus
                    ' Clearance*(WnCountY+2), and each shown pane moves the top down by its height
                    ' and a gap.
                    For k = 0 To WnCountX
                        If ColVal(k) > 0 Then
                            PanelH = 0
                            For j = 0 To WnCountY
                                XValTRow = k * (WnCountY + 1) + j

                                With PanelPic(XValTRow)
                                    .Left = PanelW
                                    ScnRatio2 = PlayCtl(XValTRow, 3) / PlayCtl(XValTRow, 4)
                                    .Width = RowHiSel(k)
                                    .Height = .Width / ScnRatio2
                                    PanelH = PanelH + (.Height * (HideWin(XValTRow)))
                                End With
                            Next j

                            PanelH = PanelH + (Clearance * (WnCountY + 2)) 'Create margin on top and bottom
                            PanelWT = ((Form2.ClientSize.Height - PanelH) / 2) + Clearance 'Start off with the first one
                            For j = 0 To WnCountY
                                XValTRow = k * (WnCountY + 1) + j

                                PanelPic(XValTRow).Top = PanelWT
                                PanelWT = PanelWT + ((PanelPic(XValTRow).Height + Clearance) * HideWin(XValTRow))
                            Next j
                            PanelW = PanelW + RowHiSel(k) + Clearance
                        End If
                    Next k
                End If

            ' Mode 1 works on rows of the row-major grid, index = row*(WnCountX+1)+column, the
            ' same order the visibility loop used. RowVal(j) counts the shown panes in row j.
            Case 1
                Form2.PictureBox3.Visible = False
                ReDim RowVal(17)
                For j = 0 To WnCountY
                    RowVal(j) = 0
                    For k = 0 To WnCountX
                        XValTRow = j * (WnCountX + 1) + k

                        If HideWin(XValTRow) = 1 Then RowVal(j) = RowVal(j) + 1
                    Next k
                Next j
                ' MicPicRow(j) is the row's height per pixel of width when its shown panes share
                ' one height: the inverse of their summed width-over-height ratios, read through
                ' RowCheck as it was filled before the mode switch. Two 16:9 panes give 1 / (32/9)
                ' ≈ 0.281, so a 1000 pixel wide row is about 281 tall.
                ReDim MicPicRow(17)
                For j = 0 To WnCountY
                    If RowVal(j) > 0 Then
                        MicPicRow(j) = 0

                        For k = 0 To WnCountX
                            XValTRow = j * (WnCountX + 1) + k
                            MicPicRow(j) = MicPicRow(j) + (PlayCtl(XValTRow, 3) * RowCheck(k, j)) / PlayCtl(XValTRow, 4)
                        Next k
                        MicPicRow(j) = 1 / MicPicRow(j)
                    End If
                Next j
                ' MediaPicRow1 takes the smallest height per width among the non-empty rows.
                MediaPicRow1 = 1000
                For k = 0 To WnCountY
                    If RowVal(k) > 0 Then


                        If MediaPicRow1 > MicPicRow(k) Then MediaPicRow1 = MicPicRow(k)

                    End If
                Next k
                MediaPanelWT = Form2.ClientSize.Width - (Clearance * (WnCountX + 1 + 1))
                MediaPanelHeight = Form2.ClientSize.Height - (Clearance * (WnCountY + 1 + 1))
                ScnRatio = MediaPanelHeight / MediaPanelWT
                TemColWi = MediaPanelWT
                TemColWi1 = 0

                For k = 0 To WnCountY
                    If RowVal(k) > 0 Then
                        TemColWi1 = TemColWi1 + (TemColWi * MicPicRow(k))
                    End If
                Next k

                ColLvl = (TemColWi1 / TemColWi)
                ' ColCount ends one less than the number of non-empty rows.
                ColCount = 0
                For k = 0 To WnCountY
                    If RowVal(k) > 0 Then
                        ColCount = ColCount + 1
                    End If
                Next k
                ColCount = ColCount - 1 'Minus zero'
                ' Equal row heights are tried first: the usable height is divided by the row
                ' count, and the row with the least height per width needs the widest span at that
                ' height. If that span fits the usable width, every row uses the equal height.
                ' Example: 900 pixels over two rows gives 450; with a minimum of 0.281 that row
                ' needs about 1600 pixels, so a 1000 pixel width goes to the else branch.
                If ((MediaPanelHeight / (ColCount + 1)) / MediaPicRow1) < MediaPanelWT Then

                    ReDim ColLoop(17)
                    ' Every pane in the grid, hidden or not, gets the equal height and the width
                    ' implied by its ratio.
                    For XValTRow = 0 To WnCount
                        PanelH1 = PlayCtl(XValTRow, 4) / PlayCtl(XValTRow, 3)

                        PanelPic(XValTRow).Height = MediaPanelHeight / (ColCount + 1)
                        If PanelH1 > 0 Then PanelPic(XValTRow).Width = PanelPic(XValTRow).Height / PanelH1
                    Next XValTRow
                    For k = 0 To WnCountY
                        If RowVal(k) > 0 Then
                            ColLoop(k) = ColLoop(k) + Clearance

                            For j = 0 To WnCountX
                                XValTRow = k * (WnCountX + 1) + j

                                ColLoop(k) = ColLoop(k) + PanelPic(XValTRow).Width + Clearance

                            Next j
                        End If
                    Next k

                    ' PictureBox7Copy is now the running top. Each row is centred horizontally
                    ' from Clearance plus each shown pane's width and gap, and only shown panes
                    ' move the left edge on.
                    PictureBox7Copy = Clearance
                    For k = 0 To WnCountY
                        If RowVal(k) > 0 Then
                            RowWi = Clearance
                            For j = 0 To WnCountX
                                XValTRow = (k * (WnCountX + 1)) + j

                                RowWi = RowWi + ((PanelPic(XValTRow).Width + Clearance) * HideWin(XValTRow))

                            Next j

                            RowWi = (Form2.ClientSize.Width - RowWi) / 2 'Center the display horizontally
                            For j = 0 To WnCountX
                                XValTRow = (k * (WnCountX + 1)) + j

                                With PanelPic(XValTRow)
                                    .Top = PictureBox7Copy
                                    .Left = RowWi
                                    RowWi = RowWi + ((.Width + Clearance) * (HideWin(XValTRow)))
                                End With
                            Next j
                            ' Rows move down by the equal row height plus Clearance.
                            PictureBox7Copy = PictureBox7Copy + (MediaPanelHeight / (ColCount + 1)) + Clearance
                        End If
                    Next k
                Else
                    ' Otherwise rows are ranked by MicPicRow through the same padded-string sort
                    ' in Form1.ListBox1, and LvlWRtoL maps rank to row index, with the least
                    ' height per width first.
                    ReDim XVal(17)
                    For k = 0 To WnCountY
                        If RowVal(k) > 0 Then XVal(k) = 1
                    Next k
                    Form1.ListBox1.Items.Clear()
                    ReDim SortVal(18)

                    For k = 0 To WnCountY
                        ListStr = CStr(MicPicRow(k))
                        ListStr1 = CStr(k)
                        ListListZroLen = Len(ListStr) + 1
                        For l = 1 To Len(ListStr)
                            If Mid(ListStr, l, 1) = "." Then ListListZroLen = l
                        Next l

                        ListListZro = ""
                        For l = ListListZroLen To 6
                            ListListZro = ListListZro & "0"
                        Next l
                        ListListZro = ListListZro & ListStr & "-"
                        ListListZroLen = Len(ListStr1) + 1
                        ListZro = ""
                        For l = ListListZroLen To 3
                            ListZro = ListZro & "0"
                        Next l
                        ListStr1 = ListZro & ListStr1
                        ListListZro = ListListZro & ListStr1
                        Form1.ListBox1.Items.Add(ListListZro)
                        SortVal(k) = ListListZro
                    Next k

                    Form1.ListBox1.Sorted = True
                    ReDim LvlWRtoL(17)
                    For k = 0 To WindowCount
                        LvlWRtoL(k) = -1
                    Next k

                    For k = 0 To WnCountY
                        LvlWRtoL(k) = CInt(Val(Mid(Form1.ListBox1.Items(k), Len(Form1.ListBox1.Items(k)) - 2, 3)))
                    Next k

                    ' The gap counts swap here: the width subtracts gaps for all columns, and the
                    ' height only for the non-empty rows.
                    MediaPanelWT1 = Form2.ClientSize.Width - (Clearance * (WnCountX + 2))
                    MediaPanelHeight1 = Form2.ClientSize.Height - (Clearance * (ColCount + 2))
                    ReDim RowHiSel(17)
                    ColWi2 = 0
                    ' This greedy fill over height mirrors the mode 0 loop. Empty rows are
                    ' skipped, and ColCount - ColWi2 + 1 is the number of non-empty rows still
                    ' unplaced. Once the next row's full-width height times that number would
                    ' overflow, the remaining height is split evenly. Example: 500 pixels left for
                    ' two rows that each need 300 gives 250 each.
                    For k = 0 To WnCountY
                        If RowVal(LvlWRtoL(k)) > 0 Then
                            TemColWi = MediaPanelWT1 * MicPicRow(LvlWRtoL(k))
                            If TemColWi * (ColCount - ColWi2 + 1) > MediaPanelHeight1 Then
                                TemColWi = MediaPanelHeight1 / (ColCount - ColWi2 + 1)

                                For j = k To WnCountY
                                    RowHiSel(LvlWRtoL(j)) = TemColWi
                                Next j

                                Exit For
                            Else
                                RowHiSel(LvlWRtoL(k)) = TemColWi
                                MediaPanelHeight1 = MediaPanelHeight1 - TemColWi
                                ColWi2 = ColWi2 + 1
                            End If
                        End If
                    Next k

                    ' PanelWT totals the chosen heights of the non-empty rows, starting from zero;
                    ' a smaller total moves the first top down by half the leftover height.
                    PictureBox7Copy = Clearance
                    For k = 0 To WnCountY
                        If RowVal(k) > 0 Then PanelWT = PanelWT + RowHiSel(k)
                    Next k
                    MediaPanelHeight1 = Form2.ClientSize.Height - (Clearance * (ColCount + 2))

                    If PanelWT < MediaPanelHeight1 Then
                        PictureBox7Copy = ((Form2.ClientSize.Height - PanelWT - (Clearance * (ColCount + 2))) / 2) + Clearance
                    End If

                    ' Within each row, panes take the row height and the width implied by their
                    ' ratio, and the row is centred horizontally from its summed shown widths plus
                    ' Clearance*(WnCountX+2).
                    For k = 0 To WnCountY
                        If RowVal(k) > 0 Then
                            PanelW = 0

                            For j = 0 To WnCountX
                                XValTRow = k * (WnCountX + 1) + j

                                With PanelPic(XValTRow)
                                    .Top = PictureBox7Copy 'Start off with the first one
                                    ScnRatio2 = PlayCtl(XValTRow, 4) / PlayCtl(XValTRow, 3)
                                    .Height = RowHiSel(k)
                                    .Width = .Height / ScnRatio2

                                    PanelW = PanelW + (.Width * HideWin(XValTRow))
                                End With

                            Next j
                            PanelW = PanelW + (Clearance * (WnCountX + 2)) 'Create margin on left and right
                            PanelH = ((Form2.ClientSize.Width - PanelW) / 2) + Clearance  'Start off with the first one
                            For j = 0 To WnCountX
                                XValTRow = k * (WnCountX + 1) + j

                                PanelPic(XValTRow).Left = PanelH

                                PanelH = PanelH + ((PanelPic(XValTRow).Width + Clearance) * HideWin(XValTRow)) 'Only count visible panels and add clearance as well

                            Next j
                            PictureBox7Copy = PictureBox7Copy + RowHiSel(k) + Clearance
                        End If
                    Next k
                End If
            ' Mode 2 places panes on a virtual canvas of MainCamX by MainCamY units, shown
            ' letterboxed in PictureBox3. ColT counts panes whose stored x or y in CstWnLoc is -1,
            ' which the code treats as unset.
            Case 2
                Form2.PictureBox3.Visible = True

                ColT = 0
                For k = 0 To WindowCount
                    If CstWnLoc(k, 0) = -1 Or CstWnLoc(k, 1) = -1 Then ColT = ColT + 1
                Next k
                ' When every pane from 0 to WindowCount is unset, the canvas is rebuilt from the
                ' client size with its longer side scaled to 65535 units. Example: a 1600 by 900
                ' client gives MainCamX 65535 and MainCamY about 36863.
                If (ColT - 1) = WindowCount Then
                    MainCamX = Form2.ClientSize.Width
                    MainCamY = Form2.ClientSize.Height
                    If MainCamX > MainCamY Then
                        MainCamY = (65535 * MainCamY) / MainCamX
                        MainCamX = 65535
                    Else
                        MainCamX = (65535 * MainCamX) / MainCamY
                        MainCamY = 65535

                    End If

                End If
                ' A 0 by 0 canvas is rebuilt the same way before MainCamX and MainCamY are used as
                ' divisors below.
                If MainCamX = 0 And MainCamY = 0 Then
                    MainCamX = Form2.ClientSize.Width
                    MainCamY = Form2.ClientSize.Height
                    If MainCamX > MainCamY Then
                        MainCamY = (65535 * MainCamY) / MainCamX
                        MainCamX = 65535
                    Else
                        MainCamX = (65535 * MainCamX) / MainCamY
                        MainCamY = 65535

                    End If
                End If
                ' The canvas is fitted inside the client at its own aspect, with HPic holding the
                ' shown width and WPic the shown height. A canvas wider than the client takes the
                ' full client width; otherwise it takes the full height. Example: a 65535 by 36863
                ' canvas in a 1000 by 1000 client becomes 1000 by about 562.
                If MainCamX / MainCamY > Form2.ClientSize.Width / Form2.ClientSize.Height Then
                    HPic = Form2.ClientSize.Width
                    WPic = (MainCamY * HPic) / MainCamX
                Else
                    WPic = Form2.ClientSize.Height
                    HPic = (MainCamX * WPic) / MainCamY
                End If

                With Form2.PictureBox3
                    .Left = (Form2.ClientSize.Width - HPic) / 2 'Calculate left for camputs
                    .Top = (Form2.ClientSize.Height - WPic) / 2 'Calculate top for camputs
                    .Width = HPic
                    .Height = WPic
                End With
                ' Unless CampusSkip is -1, each pane whose first CstWnLoc value is -1 stores its
                ' current pixel rectangle, as left by earlier layout, converted into canvas units
                ' relative to PictureBox3.
                If CampusSkip <> -1 Then
                    For KG = 0 To WindowCount

                        If CstWnLoc(KG, 0) = -1 Or CstWnLoc(KG, 0) = -1 Then

                            CstWnLoc(KG, 0) = ((PanelPic(KG).Left - Form2.PictureBox3.Left) * MainCamX) / Form2.PictureBox3.Width
                            CstWnLoc(KG, 1) = ((PanelPic(KG).Top - Form2.PictureBox3.Top) * MainCamY) / Form2.PictureBox3.Height
                            CstWnLoc(KG, 2) = (PanelPic(KG).Width * MainCamX) / Form2.PictureBox3.Width
                            CstWnLoc(KG, 3) = (PanelPic(KG).Height * MainCamY) / Form2.PictureBox3.Height
                        End If
                    Next KG
                End If

                ' Each pane in the grid is then mapped back from canvas units to pixels inside
                ' PictureBox3. Example: x = 32768 on a 65535-wide canvas shown 1600 pixels wide
                ' lands about 800 pixels right of the canvas's left edge.
                If CampusSkip <> -1 Then
                    For KG = 0 To WnCount
                        PanelPic(KG).Left = Form2.PictureBox3.Left + ((CstWnLoc(KG, 0) * HPic) / MainCamX)
                        PanelPic(KG).Top = (Form2.PictureBox3.Top) + ((CstWnLoc(KG, 1) * WPic) / MainCamY)

                        PanelPic(KG).Width = (CstWnLoc(KG, 2) * HPic) / MainCamX
                        PanelPic(KG).Height = (CstWnLoc(KG, 3) * WPic) / MainCamY

                    Next KG
                End If
        End Select
        ' The selection frame surrounds pane SelWn with one extra pixel on every side.
        With Form2.PictureBox1 'Hides the pictbox border 1

            .Left = PanelPic(SelWn).Left - 1
            .Width = PanelPic(SelWn).Width + 2
            .Top = PanelPic(SelWn).Top - 1
            .Height = PanelPic(SelWn).Height + 2

        End With
        ' LinePaint runs only after every pane has its final bounds.
        LinePaint()
        ' In mode 2 the label sits at the top; otherwise it sits one pixel above pane 0 when there
        ' is room, and at the top when there is not. This test uses SetSizeMode, so with ModeCtl =
        ' 0 and mode 2 the label still goes to the top even though the row layout ran.
        With Form2.Label1
            If SetSizeMode = 2 Then
                .Top = 0
            Else
                If PanelPic(0).Top > (.Height + 1) Then
                    .Top = PanelPic(0).Top - .Height - 1
                Else
                    .Top = 0
                End If
            End If
        End With
        Form2.PictureBox1.Visible = PictureBox1Vis
        ' Each pane acts as a window onto a larger PictureBoxPic and MediaWn. PlayCtl(,7) is the
        ' span shown, PlayCtl(,8) by PlayCtl(,9) the full size in the same units, and PlayCtl(,5)
        ' and PlayCtl(,6) the offset, all scaled by the pane's pixels per unit.
        For XValTRow = 0 To WnCount
            With PanelPic(XValTRow)
                ' Example: a 480 pixel pane with PlayCtl 5 to 9 of 480, 270, 960, 1920 and 1080
                ' gives a scale of 0.5, a 960 by 540 child and an offset of -240, -135; the
                ' vertical offset uses the same horizontal scale.
                Wn1X = PlayCtl(XValTRow, 8) / PlayCtl(XValTRow, 7)
                MediaPanelHW = .Width / PlayCtl(XValTRow, 7)

                PictureBoxPic(XValTRow).Width = .Width * Wn1X

                PictureBoxPic(XValTRow).Height = (PictureBoxPic(XValTRow).Width * PlayCtl(XValTRow, 9)) / PlayCtl(XValTRow, 8)
                PictureBoxPic(XValTRow).Left = -PlayCtl(XValTRow, 5) * MediaPanelHW
                PictureBoxPic(XValTRow).Top = -PlayCtl(XValTRow, 6) * MediaPanelHW

                MediaWn(XValTRow).Width = .Width * Wn1X
                MediaWn(XValTRow).Height = (MediaWn(XValTRow).Width * PlayCtl(XValTRow, 9)) / PlayCtl(XValTRow, 8)
                MediaWn(XValTRow).Left = -PlayCtl(XValTRow, 5) * MediaPanelHW
                MediaWn(XValTRow).Top = -PlayCtl(XValTRow, 6) * MediaPanelHW

                ' Images are stretched to their box only when an image location is set.
                If PictureBoxPic(XValTRow).ImageLocation <> "" Then PictureBoxPic(XValTRow).SizeMode = PictureBoxSizeMode.StretchImage


                ' MediaWn is shown along with a visible pane but is not hidden here.
                If .Visible = True Then MediaWn(XValTRow).Visible = True
                ' AddCopyPic surrounds each pane with the 2 pixel margin held in j on every side.
                j = 2
                AddCopyPic(XValTRow).Width = PanelPic(XValTRow).Width + (2 * j)
                AddCopyPic(XValTRow).Height = PanelPic(XValTRow).Height + (2 * j)
                AddCopyPic(XValTRow).Left = PanelPic(XValTRow).Left - j
                AddCopyPic(XValTRow).Top = PanelPic(XValTRow).Top - j

            End With
        Next XValTRow
        ' PictureBox4 and PictureBox5 are one-pixel strips across the top and bottom client edges,
        ' painted in the form's background color.
        With Form2.PictureBox4
            .Left = 0
            .Top = 0
            .Height = 1
            .Width = Form2.ClientSize.Width
            .BackColor = Form2.BackColor
        End With
        With Form2.PictureBox5
            .Left = 0
            .Top = Form2.ClientSize.Height - 1
            .Height = 1
            .Width = Form2.ClientSize.Width
            .BackColor = Form2.BackColor
        End With

    End Sub
End Module
