' Builds a pie chart on a ZedGraph pane from parallel arrays of values, titles and displacements,
' adding one slice per row of a DataTable, up to twelve slices. Add_Pie branches on the row count
' and adds slices in index order. Each slice is filled with the colour Brand_Color returns for its
' title and labelled with the title, the value grouped in thousands and its percentage of the pie.
' For six to ten rows it then walks the table and restyles the label of any slice whose Brand
' column equals one of the Client_Name fields, which assumes row k and array index k describe the
' same slice. The branches differ in gradient angle, label line breaks and font tweaks, so a
' change to slice styling has to be repeated in every branch that should get it.
Imports System.Data.SqlClient
Imports ZedGraph
Imports System.Drawing.Image

Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Adds the slices to the pane passed in and returns nothing; the caller keeps the pane and
    ''' redraws it. pie_val, Pie_Title and Displacement are read by position, so entry k of each
    ''' must belong to row k of dtPie, and each array must hold at least as many entries as the
    ''' branch reads (the row count, capped at twelve). Slice colours are taken from Brand_Color of
    ''' each title. Slices already on the pane stay and share the percentage total with the new
    ''' ones.
    ''' </summary>
    Public Sub Add_Pie(ByVal pie_val() As Double, ByVal Colorcito() As System.Drawing.Color, ByVal Displacement() As Double, ByVal Pie_Title() As String, ByVal dtPie As DataTable, ByVal mypane As GraphPane)

        ' Only the row count is read to choose a branch. Each branch after this one repeats the
        ' same slice pattern with a few differences, so the count decides the gradient angle,
        ' which labels end in a line feed and whether matching brands are highlighted.
        If dtPie.Rows.Count = 1 Then
            ' AddPieSlice takes the value, two gradient colours, the gradient angle, the
            ' displacement from the centre and the label text. Both colours are the same
            ' Brand_Color result, so the 45 degree angle does not change the visible fill. Format
            ' with "###,###" groups thousands and drops decimals by rounding. For example,
            ' 1234567.4 becomes "1,234,567", giving "Title - 1,234,567" plus a line feed. A value
            ' of 0 formats to an empty string, leaving "Title - ". With one slice its percentage
            ' is always 100%.
            Dim myPieitem As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###") + vbLf)
            'Draw Labels here...
            '=================================================================
            myPieitem.LabelType = PieLabelType.Name_Percent

        ElseIf dtPie.Rows.Count = 2 Then
            ' Two rows produce two slices built the same way, in row order, so pie_val(0) is drawn
            ' first. If pie_val(0) is 300 and pie_val(1) is 100, the Name_Percent labels show 75%
            ' and 25% of the 400 total.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###") + vbLf)
            ' Each label ends in vbLf, so text that ZedGraph appends after the name in
            ' Name_Percent mode starts on a new line below the title and value.
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###") + vbLf)

            'Draw Labels here...
            '=====================================================
            myPieitem1.LabelType = PieLabelType.Name_Percent
            myPieitem2.LabelType = PieLabelType.Name_Percent

        ElseIf dtPie.Rows.Count = 3 Then
            ' Three rows follow the same pattern with a 45 degree gradient angle and a trailing
            ' line feed on every label.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###") + vbLf)
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###") + vbLf)
            Dim myPieitem3 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) + " - " + Format(pie_val(2), "###,###") + vbLf)

            'Draw Labels here...
            '=====================================================
            myPieitem1.LabelType = PieLabelType.Name_Percent
            myPieitem2.LabelType = PieLabelType.Name_Percent
            myPieitem3.LabelType = PieLabelType.Name_Percent


        ElseIf dtPie.Rows.Count = 4 Then
            ' Four rows: still a uniform 45 degree angle and a line feed after every name, then
            ' Name_Percent on all four.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###") + vbLf)
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###") + vbLf)
            Dim myPieitem3 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) + " - " + Format(pie_val(2), "###,###") + vbLf)
            Dim myPieitem4 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) + " - " + Format(pie_val(3), "###,###") + vbLf)



            'Draw Labels here...
            '=====================================================
            myPieitem1.LabelType = PieLabelType.Name_Percent
            myPieitem2.LabelType = PieLabelType.Name_Percent
            myPieitem3.LabelType = PieLabelType.Name_Percent
            myPieitem4.LabelType = PieLabelType.Name_Percent


        ElseIf dtPie.Rows.Count = 5 Then
            ' Five rows. The first four slices match the four-row branch, and the fifth is built
            ' differently.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###") + vbLf)
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###") + vbLf)
            Dim myPieitem3 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) + " - " + Format(pie_val(2), "###,###") + vbLf)
            Dim myPieitem4 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) + " - " + Format(pie_val(3), "###,###") + vbLf)
            ' The fifth slice uses a 30 degree gradient angle and has no trailing vbLf, so its
            ' name and the appended percentage stay on one line instead of two.
            Dim myPieitem5 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) + " - " + Format(pie_val(4), "###,###"))



            'Draw Labels here...
            '=====================================================
            myPieitem1.LabelType = PieLabelType.Name_Percent
            myPieitem2.LabelType = PieLabelType.Name_Percent
            myPieitem3.LabelType = PieLabelType.Name_Percent
            myPieitem4.LabelType = PieLabelType.Name_Percent
            myPieitem5.LabelType = PieLabelType.Name_Percent


        ElseIf dtPie.Rows.Count = 6 Then

            ' Six rows. The first four slices get angle 45 with a trailing line feed, and slices
            ' five and six get angle 30 without one. This is the smallest count that runs the
            ' brand highlight loop.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###") + vbLf)
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###") + vbLf)
            Dim myPieitem3 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) + " - " + Format(pie_val(2), "###,###") + vbLf)
            Dim myPieitem4 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) + " - " + Format(pie_val(3), "###,###") + vbLf)
            ' Slices five and six drop the vbLf, matching the five-row branch for the fifth slice.
            Dim myPieitem5 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) + " - " + Format(pie_val(4), "###,###"))
            Dim myPieitem6 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 30, Displacement(5), Pie_Title(5) + " - " + Format(pie_val(5), "###,###"))


            'Draw Labels here...
            '=====================================================
            myPieitem1.LabelType = PieLabelType.Name_Percent
            myPieitem2.LabelType = PieLabelType.Name_Percent
            myPieitem3.LabelType = PieLabelType.Name_Percent
            myPieitem4.LabelType = PieLabelType.Name_Percent
            myPieitem5.LabelType = PieLabelType.Name_Percent
            myPieitem6.LabelType = PieLabelType.Name_Percent


            ' Walks dtPie rows in table order. k is zero based and is later mapped to the slice
            ' that was built from array index k, so the highlight only lands on the right wedge if
            ' the arrays were filled in the same row order.
            For k = 0 To dtPie.Rows.Count - 1
                Dim dr As DataRow = dtPie.Rows(k)
                ' Or does not short-circuit in Visual Basic, so all four Client_Name comparisons
                ' run for each row. Two matching names on one row still restyle its slice only
                ' once, because the Select below runs once per row.
                If dr("Brand") = Client_Name1 Or dr("Brand") = Client_Name2 Or dr("Brand") = Client_Name3 Or dr("Brand") = Client_Name4 Then



                    ' k + 1 turns the row index into the slice number used in the variable names.
                    ' This branch has no Case 1, so a match in the first row leaves that slice's
                    ' label unchanged.
                    Select Case k + 1

                        Case 2

                            ' For the second slice only the label colour changes; its size and
                            ' boldness stay as set by default.
                            myPieitem2.LabelDetail.FontSpec.FontColor = Color.Blue

                        Case 3


                            ' The third through sixth slices get blue, one point larger and bold.
                            ' The size is read back before adding, so a label at 10 points becomes
                            ' 11.
                            myPieitem3.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem3.LabelDetail.FontSpec.Size = myPieitem3.LabelDetail.FontSpec.Size + 1
                            myPieitem3.LabelDetail.FontSpec.IsBold = True


                        Case 4

                            ' Same restyle for the fourth slice; each slice's FontSpec is changed
                            ' independently, so highlighting one does not touch the others.
                            myPieitem4.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem4.LabelDetail.FontSpec.Size = myPieitem4.LabelDetail.FontSpec.Size + 1
                            myPieitem4.LabelDetail.FontSpec.IsBold = True


                        Case 5
                            ' Fifth slice: blue, one point larger, bold.
                            myPieitem5.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem5.LabelDetail.FontSpec.Size = myPieitem5.LabelDetail.FontSpec.Size + 1
                            myPieitem5.LabelDetail.FontSpec.IsBold = True


                        Case 6
                            ' Sixth slice, the last case reachable here because k + 1 never
                            ' exceeds the row count of 6.
                            myPieitem6.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem6.LabelDetail.FontSpec.Size = myPieitem6.LabelDetail.FontSpec.Size + 1
                            myPieitem6.LabelDetail.FontSpec.IsBold = True

                    End Select


                End If
            Next

        ElseIf dtPie.Rows.Count = 7 Then

            ' Seven rows. All seven slices use a 45 degree angle, and only the first four labels
            ' end in a line feed. Slices five to seven keep name and percentage on one line.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###") + vbLf)
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###") + vbLf)
            Dim myPieitem3 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) + " - " + Format(pie_val(2), "###,###") + vbLf)
            Dim myPieitem4 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) + " - " + Format(pie_val(3), "###,###") + vbLf)
            Dim myPieitem5 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 45, Displacement(4), Pie_Title(4) + " - " + Format(pie_val(4), "###,###"))
            Dim myPieitem6 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 45, Displacement(5), Pie_Title(5) + " - " + Format(pie_val(5), "###,###"))
            Dim myPieitem7 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 45, Displacement(6), Pie_Title(6) + " - " + Format(pie_val(6), "###,###"))


            'Draw Labels here...
            '=====================================================
            myPieitem1.LabelType = PieLabelType.Name_Percent
            myPieitem2.LabelType = PieLabelType.Name_Percent
            myPieitem3.LabelType = PieLabelType.Name_Percent
            myPieitem4.LabelType = PieLabelType.Name_Percent
            myPieitem5.LabelType = PieLabelType.Name_Percent
            myPieitem6.LabelType = PieLabelType.Name_Percent
            myPieitem7.LabelType = PieLabelType.Name_Percent

            ' Same highlight walk as the six-row branch, but here every position from 1 to 7 has a
            ' case, so a match on any row restyles its slice.
            For k = 0 To dtPie.Rows.Count - 1
                Dim dr As DataRow = dtPie.Rows(k)
                If dr("Brand") = Client_Name1 Or dr("Brand") = Client_Name2 Or dr("Brand") = Client_Name3 Or dr("Brand") = Client_Name4 Then

                    ' In this branch the growth differs by position: slices 1, 2 and 7 grow by two
                    ' points, and slices 3 to 6 grow by one.
                    Select Case k + 1

                        Case 1
                            myPieitem1.LabelDetail.FontSpec.FontColor = Color.Blue
                            ' Adds two points to the current size. For example, a 10 point label
                            ' becomes 12, and it turns blue and bold.
                            myPieitem1.LabelDetail.FontSpec.Size = myPieitem1.LabelDetail.FontSpec.Size + 2
                            myPieitem1.LabelDetail.FontSpec.IsBold = True


                        Case 2

                            ' Second slice gets the full highlight here, unlike the six-row branch
                            ' where it was only recoloured.
                            myPieitem2.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem2.LabelDetail.FontSpec.Size = myPieitem2.LabelDetail.FontSpec.Size + 2
                            myPieitem2.LabelDetail.FontSpec.IsBold = True


                        Case 3
                            ' Third slice, one point larger.
                            myPieitem3.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem3.LabelDetail.FontSpec.Size = myPieitem3.LabelDetail.FontSpec.Size + 1
                            myPieitem3.LabelDetail.FontSpec.IsBold = True


                        Case 4
                            myPieitem4.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem4.LabelDetail.FontSpec.Size = myPieitem4.LabelDetail.FontSpec.Size + 1
                            myPieitem4.LabelDetail.FontSpec.IsBold = True


                        Case 5
                            myPieitem5.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem5.LabelDetail.FontSpec.Size = myPieitem5.LabelDetail.FontSpec.Size + 1
                            myPieitem5.LabelDetail.FontSpec.IsBold = True


                        Case 6
                            myPieitem6.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem6.LabelDetail.FontSpec.Size = myPieitem6.LabelDetail.FontSpec.Size + 1
                            myPieitem6.LabelDetail.FontSpec.IsBold = True


                        Case 7
                            ' Seventh slice, two points larger like the first two.
                            myPieitem7.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem7.LabelDetail.FontSpec.Size = myPieitem7.LabelDetail.FontSpec.Size + 2
                            myPieitem7.LabelDetail.FontSpec.IsBold = True


                    End Select


                End If
            Next

        ElseIf dtPie.Rows.Count = 8 Then

            ' Eight rows, all at a 45 degree angle. As in the seven-row branch, only the first
            ' four labels end in vbLf.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###") + vbLf)
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###") + vbLf)
            Dim myPieitem3 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) + " - " + Format(pie_val(2), "###,###") + vbLf)
            Dim myPieitem4 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) + " - " + Format(pie_val(3), "###,###") + vbLf)
            Dim myPieitem5 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 45, Displacement(4), Pie_Title(4) + " - " + Format(pie_val(4), "###,###"))
            Dim myPieitem6 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 45, Displacement(5), Pie_Title(5) + " - " + Format(pie_val(5), "###,###"))
            Dim myPieitem7 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 45, Displacement(6), Pie_Title(6) + " - " + Format(pie_val(6), "###,###"))
            Dim myPieitem8 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 45, Displacement(7), Pie_Title(7) + " - " + Format(pie_val(7), "###,###"))


            ' In this branch the highlight loop runs before the label types are assigned, the
            ' reverse of the other branches. The FontSpec edits are made on LabelDetail directly
            ' either way.
            For k = 0 To dtPie.Rows.Count - 1
                Dim dr As DataRow = dtPie.Rows(k)
                If dr("Brand") = Client_Name1 Or dr("Brand") = Client_Name2 Or dr("Brand") = Client_Name3 Or dr("Brand") = Client_Name4 Then

                    Select Case k + 1

                        ' Every position from 1 to 8 gets the same highlight: blue, bold and two
                        ' points larger than its current size.
                        Case 1
                            myPieitem1.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem1.LabelDetail.FontSpec.Size = myPieitem1.LabelDetail.FontSpec.Size + 2
                            myPieitem1.LabelDetail.FontSpec.IsBold = True


                        Case 2

                            myPieitem2.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem2.LabelDetail.FontSpec.Size = myPieitem2.LabelDetail.FontSpec.Size + 2
                            myPieitem2.LabelDetail.FontSpec.IsBold = True


                        Case 3

                            myPieitem3.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem3.LabelDetail.FontSpec.Size = myPieitem3.LabelDetail.FontSpec.Size + 2
                            myPieitem3.LabelDetail.FontSpec.IsBold = True

                        Case 4
                            myPieitem4.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem4.LabelDetail.FontSpec.Size = myPieitem4.LabelDetail.FontSpec.Size + 2
                            myPieitem4.LabelDetail.FontSpec.IsBold = True


                        Case 5
                            myPieitem5.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem5.LabelDetail.FontSpec.Size = myPieitem5.LabelDetail.FontSpec.Size + 2
                            myPieitem5.LabelDetail.FontSpec.IsBold = True


                        Case 6
                            myPieitem6.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem6.LabelDetail.FontSpec.Size = myPieitem6.LabelDetail.FontSpec.Size + 2
                            myPieitem6.LabelDetail.FontSpec.IsBold = True


                        Case 7
                            myPieitem7.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem7.LabelDetail.FontSpec.Size = myPieitem7.LabelDetail.FontSpec.Size + 2
                            myPieitem7.LabelDetail.FontSpec.IsBold = True


                        ' The eighth slice is the last reachable case for eight rows.
                        Case 8
                            myPieitem8.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem8.LabelDetail.FontSpec.Size = myPieitem8.LabelDetail.FontSpec.Size + 2
                            myPieitem8.LabelDetail.FontSpec.IsBold = True


                    End Select
                End If
            Next
            'Draw Labels here...
            '=====================================================
            myPieitem1.LabelType = PieLabelType.Name_Percent
            ' Label types are set after the highlight here, so every slice ends up in Name_Percent
            ' mode whatever matched.
            myPieitem2.LabelType = PieLabelType.Name_Percent
            myPieitem3.LabelType = PieLabelType.Name_Percent
            myPieitem4.LabelType = PieLabelType.Name_Percent
            myPieitem5.LabelType = PieLabelType.Name_Percent
            myPieitem6.LabelType = PieLabelType.Name_Percent
            myPieitem7.LabelType = PieLabelType.Name_Percent
            myPieitem8.LabelType = PieLabelType.Name_Percent


        ElseIf dtPie.Rows.Count = 9 Then


            ' Nine rows. The gradient angle steps down by position: 45 for slices 1 to 4, 30 for
            ' slices 5 to 7 and 10 for slices 8 and 9. Only the first four labels end in a line
            ' feed.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###") + vbLf)
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###") + vbLf)
            Dim myPieitem3 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) + " - " + Format(pie_val(2), "###,###") + vbLf)
            Dim myPieitem4 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) + " - " + Format(pie_val(3), "###,###") + vbLf)
            Dim myPieitem5 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) + " - " + Format(pie_val(4), "###,###"))
            Dim myPieitem6 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 30, Displacement(5), Pie_Title(5) + " - " + Format(pie_val(5), "###,###"))
            Dim myPieitem7 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 30, Displacement(6), Pie_Title(6) + " - " + Format(pie_val(6), "###,###"))
            ' Angle 10 for the last two slices. Since both gradient colours are the same, the
            ' change does not alter the fill.
            Dim myPieitem8 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 10, Displacement(7), Pie_Title(7) + " - " + Format(pie_val(7), "###,###"))
            Dim myPieitem9 As PieItem = mypane.AddPieSlice(pie_val(8), Brand_Color(Pie_Title(8)), Brand_Color(Pie_Title(8)), 10, Displacement(8), Pie_Title(8) + " - " + Format(pie_val(8), "###,###"))


            ' All nine slices are switched to Name_Percent before the highlight loop, matching the
            ' six- and seven-row order.
            myPieitem1.LabelType = PieLabelType.Name_Percent
            myPieitem2.LabelType = PieLabelType.Name_Percent
            myPieitem3.LabelType = PieLabelType.Name_Percent
            myPieitem4.LabelType = PieLabelType.Name_Percent
            myPieitem5.LabelType = PieLabelType.Name_Percent
            myPieitem6.LabelType = PieLabelType.Name_Percent
            myPieitem7.LabelType = PieLabelType.Name_Percent
            myPieitem8.LabelType = PieLabelType.Name_Percent
            myPieitem9.LabelType = PieLabelType.Name_Percent


            ' Highlight walk for nine rows. Positions 1 to 9 all have cases, each making the label
            ' blue, bold and two points larger.
            For k = 0 To dtPie.Rows.Count - 1
                Dim dr As DataRow = dtPie.Rows(k)
                If dr("Brand") = Client_Name1 Or dr("Brand") = Client_Name2 Or dr("Brand") = Client_Name3 Or dr("Brand") = Client_Name4 Then


                    Select Case k + 1

                        Case 1
                            myPieitem1.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem1.LabelDetail.FontSpec.Size = myPieitem1.LabelDetail.FontSpec.Size + 2
                            myPieitem1.LabelDetail.FontSpec.IsBold = True


                        Case 2

                            myPieitem2.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem2.LabelDetail.FontSpec.Size = myPieitem2.LabelDetail.FontSpec.Size + 2
                            myPieitem2.LabelDetail.FontSpec.IsBold = True


                        Case 3

                            myPieitem3.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem3.LabelDetail.FontSpec.Size = myPieitem3.LabelDetail.FontSpec.Size + 2
                            myPieitem3.LabelDetail.FontSpec.IsBold = True


                        Case 4

                            myPieitem4.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem4.LabelDetail.FontSpec.Size = myPieitem4.LabelDetail.FontSpec.Size + 2
                            myPieitem4.LabelDetail.FontSpec.IsBold = True


                        Case 5

                            myPieitem5.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem5.LabelDetail.FontSpec.Size = myPieitem5.LabelDetail.FontSpec.Size + 2
                            myPieitem5.LabelDetail.FontSpec.IsBold = True


                        Case 6

                            myPieitem6.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem6.LabelDetail.FontSpec.Size = myPieitem6.LabelDetail.FontSpec.Size + 2
                            myPieitem6.LabelDetail.FontSpec.IsBold = True

                        Case 7
                            myPieitem7.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem7.LabelDetail.FontSpec.Size = myPieitem7.LabelDetail.FontSpec.Size + 2
                            myPieitem7.LabelDetail.FontSpec.IsBold = True


                        Case 8
                            myPieitem8.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem8.LabelDetail.FontSpec.Size = myPieitem8.LabelDetail.FontSpec.Size + 2
                            myPieitem8.LabelDetail.FontSpec.IsBold = True

                        Case 9
                            ' For the ninth slice IsBold is set before the size. The order does
                            ' not matter because the two properties are independent.
                            myPieitem9.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem9.LabelDetail.FontSpec.IsBold = True
                            myPieitem9.LabelDetail.FontSpec.Size = myPieitem9.LabelDetail.FontSpec.Size + 2
                    End Select
                End If
            Next


        ElseIf dtPie.Rows.Count = 10 Then
            ' Ten rows. Every slice uses a 0.1 degree gradient angle instead of the stepped angles
            ' of nearby branches. Only the first four labels end in vbLf.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 0.1, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###") + vbLf)
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 0.1, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###") + vbLf)
            Dim myPieitem3 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 0.1, Displacement(2), Pie_Title(2) + " - " + Format(pie_val(2), "###,###") + vbLf)
            Dim myPieitem4 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 0.1, Displacement(3), Pie_Title(3) + " - " + Format(pie_val(3), "###,###") + vbLf)
            Dim myPieitem5 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 0.1, Displacement(4), Pie_Title(4) + " - " + Format(pie_val(4), "###,###"))
            Dim myPieitem6 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 0.1, Displacement(5), Pie_Title(5) + " - " + Format(pie_val(5), "###,###"))
            Dim myPieitem7 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 0.1, Displacement(6), Pie_Title(6) + " - " + Format(pie_val(6), "###,###"))
            Dim myPieitem8 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 0.1, Displacement(7), Pie_Title(7) + " - " + Format(pie_val(7), "###,###"))
            Dim myPieitem9 As PieItem = mypane.AddPieSlice(pie_val(8), Brand_Color(Pie_Title(8)), Brand_Color(Pie_Title(8)), 0.1, Displacement(8), Pie_Title(8) + " - " + Format(pie_val(8), "###,###"))
            Dim myPieitem10 As PieItem = mypane.AddPieSlice(pie_val(9), Brand_Color(Pie_Title(9)), Brand_Color(Pie_Title(9)), 0.1, Displacement(9), Pie_Title(9) + " - " + Format(pie_val(9), "###,###"))


            ' The formatted value is stored in Tag for the first six slices only, so slices 7 to
            ' 10 keep whatever Tag ZedGraph gives a new item. Tag is not read anywhere in this
            ' method.
            myPieitem1.Tag = Format(pie_val(0), "###,###")
            myPieitem2.Tag = Format(pie_val(1), "###,###")
            myPieitem3.Tag = Format(pie_val(2), "###,###")
            myPieitem4.Tag = Format(pie_val(3), "###,###")
            myPieitem5.Tag = Format(pie_val(4), "###,###")
            myPieitem6.Tag = Format(pie_val(5), "###,###")


            ' Name_Percent on all ten slices before the highlight loop runs.
            myPieitem1.LabelType = PieLabelType.Name_Percent
            myPieitem2.LabelType = PieLabelType.Name_Percent
            myPieitem3.LabelType = PieLabelType.Name_Percent
            myPieitem4.LabelType = PieLabelType.Name_Percent
            myPieitem5.LabelType = PieLabelType.Name_Percent
            myPieitem6.LabelType = PieLabelType.Name_Percent
            myPieitem7.LabelType = PieLabelType.Name_Percent
            myPieitem8.LabelType = PieLabelType.Name_Percent
            myPieitem9.LabelType = PieLabelType.Name_Percent
            myPieitem10.LabelType = PieLabelType.Name_Percent



            ' Highlight walk for ten rows, with a case for every position from 1 to 10.
            For k = 0 To dtPie.Rows.Count - 1
                Dim dr As DataRow = dtPie.Rows(k)
                If dr("Brand") = Client_Name1 Or dr("Brand") = Client_Name2 Or dr("Brand") = Client_Name3 Or dr("Brand") = Client_Name4 Then


                    Select Case k + 1

                        Case 1
                            ' First slice: blue, bold, two points larger.
                            myPieitem1.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem1.LabelDetail.FontSpec.Size = myPieitem1.LabelDetail.FontSpec.Size + 2
                            myPieitem1.LabelDetail.FontSpec.IsBold = True


                        Case 2

                            myPieitem2.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem2.LabelDetail.FontSpec.Size = myPieitem2.LabelDetail.FontSpec.Size + 2
                            myPieitem2.LabelDetail.FontSpec.IsBold = True


                        Case 3

                            myPieitem3.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem3.LabelDetail.FontSpec.Size = myPieitem3.LabelDetail.FontSpec.Size + 2
                            myPieitem3.LabelDetail.FontSpec.IsBold = True


                        Case 4

                            myPieitem4.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem4.LabelDetail.FontSpec.Size = myPieitem4.LabelDetail.FontSpec.Size + 2
                            myPieitem4.LabelDetail.FontSpec.IsBold = True


                        Case 5

                            myPieitem5.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem5.LabelDetail.FontSpec.Size = myPieitem5.LabelDetail.FontSpec.Size + 2
                            myPieitem5.LabelDetail.FontSpec.IsBold = True


                        Case 6

                            myPieitem6.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem6.LabelDetail.FontSpec.Size = myPieitem6.LabelDetail.FontSpec.Size + 2
                            myPieitem6.LabelDetail.FontSpec.IsBold = True

                        Case 7
                            myPieitem7.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem7.LabelDetail.FontSpec.Size = myPieitem7.LabelDetail.FontSpec.Size + 2
                            myPieitem7.LabelDetail.FontSpec.IsBold = True


                        Case 8
                            myPieitem8.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem8.LabelDetail.FontSpec.Size = myPieitem8.LabelDetail.FontSpec.Size + 2
                            myPieitem8.LabelDetail.FontSpec.IsBold = True

                        Case 9
                            myPieitem9.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPieitem9.LabelDetail.FontSpec.IsBold = True
                            myPieitem9.LabelDetail.FontSpec.Size = myPieitem9.LabelDetail.FontSpec.Size + 2

                        Case 10

                            ' The tenth slice is only recoloured blue; its size and boldness are
                            ' not changed in the loop.
                            myPieitem10.LabelDetail.FontSpec.FontColor = Color.Blue

                    End Select
                End If
            Next

            ' These fixed sizes run after the loop and override it. A highlighted ninth slice at
            ' 10 points goes to 12 in the loop, then ends at 5 here while staying blue and bold.
            ' Slices 8 to 10 end at 5 points whether they matched or not.
            myPieitem8.LabelDetail.FontSpec.Size = 5
            myPieitem9.LabelDetail.FontSpec.Size = 5
            myPieitem10.LabelDetail.FontSpec.Size = 5

        ElseIf dtPie.Rows.Count = 11 Then


            ' Eleven rows. Angles are 45 for slices 1 to 4, 30 for 5 to 7, 10 for 8 to 10 and 30
            ' for slice 11. Here the first five labels end in a line feed, one more than in the
            ' other branches.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###") + vbLf)
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###") + vbLf)
            Dim myPieitem3 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) + " - " + Format(pie_val(2), "###,###") + vbLf)
            Dim myPieitem4 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) + " - " + Format(pie_val(3), "###,###") + vbLf)
            ' Unlike the five- to nine-row branches, the fifth slice here keeps a trailing vbLf.
            Dim myPieitem5 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) + " - " + Format(pie_val(4), "###,###") + vbLf)
            Dim myPieitem6 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 30, Displacement(5), Pie_Title(5) + " - " + Format(pie_val(5), "###,###"))
            Dim myPieitem7 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 30, Displacement(6), Pie_Title(6) + " - " + Format(pie_val(6), "###,###"))
            Dim myPieitem8 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 10, Displacement(7), Pie_Title(7) + " - " + Format(pie_val(7), "###,###"))
            Dim myPieitem9 As PieItem = mypane.AddPieSlice(pie_val(8), Brand_Color(Pie_Title(8)), Brand_Color(Pie_Title(8)), 10, Displacement(8), Pie_Title(8) + " - " + Format(pie_val(8), "###,###"))
            Dim myPieitem10 As PieItem = mypane.AddPieSlice(pie_val(9), Brand_Color(Pie_Title(9)), Brand_Color(Pie_Title(9)), 10, Displacement(9), Pie_Title(9) + " - " + Format(pie_val(9), "###,###"))
            ' The eleventh slice goes back to a 30 degree angle and has no line feed.
            Dim myPieitem11 As PieItem = mypane.AddPieSlice(pie_val(10), Brand_Color(Pie_Title(10)), Brand_Color(Pie_Title(10)), 30, Displacement(10), Pie_Title(10) + " - " + Format(pie_val(10), "###,###"))


            ' There is no highlight loop for eleven rows, so a Brand matching a Client_Name leaves
            ' every label at its default font.
            myPieitem1.LabelType = PieLabelType.Name_Percent
            myPieitem2.LabelType = PieLabelType.Name_Percent
            myPieitem3.LabelType = PieLabelType.Name_Percent
            myPieitem4.LabelType = PieLabelType.Name_Percent
            myPieitem5.LabelType = PieLabelType.Name_Percent
            myPieitem6.LabelType = PieLabelType.Name_Percent
            myPieitem7.LabelType = PieLabelType.Name_Percent
            myPieitem8.LabelType = PieLabelType.Name_Percent
            myPieitem9.LabelType = PieLabelType.Name_Percent
            myPieitem10.LabelType = PieLabelType.Name_Percent
            myPieitem11.LabelType = PieLabelType.Name_Percent

        ElseIf dtPie.Rows.Count = 12 Then

            ' Twelve rows. No label ends in vbLf, so every name and its appended percentage share
            ' one line. The angles follow the eleven-row pattern, with slice 12 also at 30.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###"))
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###"))
            Dim myPieitem3 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) + " - " + Format(pie_val(2), "###,###"))
            Dim myPieitem4 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) + " - " + Format(pie_val(3), "###,###"))
            Dim myPieitem5 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) + " - " + Format(pie_val(4), "###,###"))
            Dim myPieitem6 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 30, Displacement(5), Pie_Title(5) + " - " + Format(pie_val(5), "###,###"))
            Dim myPieitem7 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 30, Displacement(6), Pie_Title(6) + " - " + Format(pie_val(6), "###,###"))
            Dim myPieitem8 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 10, Displacement(7), Pie_Title(7) + " - " + Format(pie_val(7), "###,###"))
            Dim myPieitem9 As PieItem = mypane.AddPieSlice(pie_val(8), Brand_Color(Pie_Title(8)), Brand_Color(Pie_Title(8)), 10, Displacement(8), Pie_Title(8) + " - " + Format(pie_val(8), "###,###"))
            Dim myPieitem10 As PieItem = mypane.AddPieSlice(pie_val(9), Brand_Color(Pie_Title(9)), Brand_Color(Pie_Title(9)), 10, Displacement(9), Pie_Title(9) + " - " + Format(pie_val(9), "###,###"))
            Dim myPieitem11 As PieItem = mypane.AddPieSlice(pie_val(10), Brand_Color(Pie_Title(10)), Brand_Color(Pie_Title(10)), 30, Displacement(10), Pie_Title(10) + " - " + Format(pie_val(10), "###,###"))
            ' The twelfth slice is the highest index this method ever reads from the arrays.
            Dim myPieitem12 As PieItem = mypane.AddPieSlice(pie_val(11), Brand_Color(Pie_Title(11)), Brand_Color(Pie_Title(11)), 30, Displacement(11), Pie_Title(11) + " - " + Format(pie_val(11), "###,###"))


            'Draw Labels here...
            '=====================================================
            myPieitem1.LabelType = PieLabelType.Name_Percent
            myPieitem2.LabelType = PieLabelType.Name_Percent
            myPieitem3.LabelType = PieLabelType.Name_Percent
            myPieitem4.LabelType = PieLabelType.Name_Percent
            myPieitem5.LabelType = PieLabelType.Name_Percent
            myPieitem6.LabelType = PieLabelType.Name_Percent
            myPieitem7.LabelType = PieLabelType.Name_Percent
            myPieitem8.LabelType = PieLabelType.Name_Percent
            myPieitem9.LabelType = PieLabelType.Name_Percent
            myPieitem10.LabelType = PieLabelType.Name_Percent
            myPieitem11.LabelType = PieLabelType.Name_Percent
            myPieitem12.LabelType = PieLabelType.Name_Percent


        ElseIf dtPie.Rows.Count > 12 Then

            ' More than twelve rows: only array entries 0 to 11 become slices, and later rows are
            ' not drawn. Percentages are taken over the slices on the pane, so with 15 rows the
            ' three left out are not in the total and the twelve shown still add up to 100%.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###"))
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###"))
            Dim myPieitem3 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) + " - " + Format(pie_val(2), "###,###"))
            Dim myPieitem4 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) + " - " + Format(pie_val(3), "###,###"))
            Dim myPieitem5 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) + " - " + Format(pie_val(4), "###,###"))
            Dim myPieitem6 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 30, Displacement(5), Pie_Title(5) + " - " + Format(pie_val(5), "###,###"))
            Dim myPieitem7 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 30, Displacement(6), Pie_Title(6) + " - " + Format(pie_val(6), "###,###"))
            Dim myPieitem8 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 10, Displacement(7), Pie_Title(7) + " - " + Format(pie_val(7), "###,###"))
            Dim myPieitem9 As PieItem = mypane.AddPieSlice(pie_val(8), Brand_Color(Pie_Title(8)), Brand_Color(Pie_Title(8)), 10, Displacement(8), Pie_Title(8) + " - " + Format(pie_val(8), "###,###"))
            Dim myPieitem10 As PieItem = mypane.AddPieSlice(pie_val(9), Brand_Color(Pie_Title(9)), Brand_Color(Pie_Title(9)), 10, Displacement(9), Pie_Title(9) + " - " + Format(pie_val(9), "###,###"))
            Dim myPieitem11 As PieItem = mypane.AddPieSlice(pie_val(10), Brand_Color(Pie_Title(10)), Brand_Color(Pie_Title(10)), 30, Displacement(10), Pie_Title(10) + " - " + Format(pie_val(10), "###,###"))
            ' The twelfth slice is built like its counterpart in the twelve-row branch; only its
            ' label type differs below.
            Dim myPieitem12 As PieItem = mypane.AddPieSlice(pie_val(11), Brand_Color(Pie_Title(11)), Brand_Color(Pie_Title(11)), 30, Displacement(11), Pie_Title(11) + " - " + Format(pie_val(11), "###,###"))


            'Draw Labels here...
            '=====================================================
            myPieitem1.LabelType = PieLabelType.Name_Percent
            myPieitem2.LabelType = PieLabelType.Name_Percent
            myPieitem3.LabelType = PieLabelType.Name_Percent
            myPieitem4.LabelType = PieLabelType.Name_Percent
            myPieitem5.LabelType = PieLabelType.Name_Percent
            myPieitem6.LabelType = PieLabelType.Name_Percent
            myPieitem7.LabelType = PieLabelType.Name_Percent
            myPieitem8.LabelType = PieLabelType.Name_Percent
            myPieitem9.LabelType = PieLabelType.Name_Percent
            myPieitem10.LabelType = PieLabelType.Name_Percent
            myPieitem11.LabelType = PieLabelType.Name_Percent
            ' The twelfth slice shows only its percentage, without the title and value text. In
            ' the twelve-row branch it gets Name_Percent instead.
            myPieitem12.LabelType = PieLabelType.Percent


        Else
            ' Reached only when dtPie has no rows, since every positive count is handled above. It
            ' still reads indexes 0 to 11 of pie_val, Pie_Title and Displacement. If any of those
            ' arrays has fewer than twelve entries, an IndexOutOfRangeException is thrown, so an
            ' empty table needs twelve-entry arrays.
            Dim myPieitem1 As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) + " - " + Format(pie_val(0), "###,###"))
            Dim myPieitem2 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) + " - " + Format(pie_val(1), "###,###"))
            Dim myPieitem3 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) + " - " + Format(pie_val(2), "###,###"))
            Dim myPieitem4 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) + " - " + Format(pie_val(3), "###,###"))
            Dim myPieitem5 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) + " - " + Format(pie_val(4), "###,###"))
            Dim myPieitem6 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 30, Displacement(5), Pie_Title(5) + " - " + Format(pie_val(5), "###,###"))
            Dim myPieitem7 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 30, Displacement(6), Pie_Title(6) + " - " + Format(pie_val(6), "###,###"))
            Dim myPieitem8 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 10, Displacement(7), Pie_Title(7) + " - " + Format(pie_val(7), "###,###"))
            Dim myPieitem9 As PieItem = mypane.AddPieSlice(pie_val(8), Brand_Color(Pie_Title(8)), Brand_Color(Pie_Title(8)), 10, Displacement(8), Pie_Title(8) + " - " + Format(pie_val(8), "###,###"))
            Dim myPieitem10 As PieItem = mypane.AddPieSlice(pie_val(9), Brand_Color(Pie_Title(9)), Brand_Color(Pie_Title(9)), 10, Displacement(9), Pie_Title(9) + " - " + Format(pie_val(9), "###,###"))
            Dim myPieitem11 As PieItem = mypane.AddPieSlice(pie_val(10), Brand_Color(Pie_Title(10)), Brand_Color(Pie_Title(10)), 30, Displacement(10), Pie_Title(10) + " - " + Format(pie_val(10), "###,###"))
            ' The slice set matches the twelve-row branch exactly, with no line feeds and no
            ' highlight.
            Dim myPieitem12 As PieItem = mypane.AddPieSlice(pie_val(11), Brand_Color(Pie_Title(11)), Brand_Color(Pie_Title(11)), 30, Displacement(11), Pie_Title(11) + " - " + Format(pie_val(11), "###,###"))


            'Draw Labels here...
            '=====================================================
            myPieitem1.LabelType = PieLabelType.Name_Percent
            myPieitem2.LabelType = PieLabelType.Name_Percent
            myPieitem3.LabelType = PieLabelType.Name_Percent
            myPieitem4.LabelType = PieLabelType.Name_Percent
            myPieitem5.LabelType = PieLabelType.Name_Percent
            myPieitem6.LabelType = PieLabelType.Name_Percent
            myPieitem7.LabelType = PieLabelType.Name_Percent
            myPieitem8.LabelType = PieLabelType.Name_Percent
            myPieitem9.LabelType = PieLabelType.Name_Percent
            myPieitem10.LabelType = PieLabelType.Name_Percent
            myPieitem11.LabelType = PieLabelType.Name_Percent
            myPieitem12.LabelType = PieLabelType.Name_Percent


        End If

    End Sub

End Class
