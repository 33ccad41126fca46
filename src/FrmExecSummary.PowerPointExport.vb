' Builds charts in the ZedGraph control zg1 and exports a series of them to a new PowerPoint
' presentation through late-bound COM automation. Checkbox and color-picker handlers change the
' x-axis label angle and the pane background. Pie_Stuff fills the shared arrays Pie_val,
' Pie_Title, Displacement, Colorcito and Color2 from a DataTable and the BRAND_COLORS table.
' Generate_EX_Summary_PPT steps TS_CBO_VARIABLE through indexes 0 to 12, redraws zg1 for each one,
' copies its image through the clipboard and pastes it, centered, onto a new slide.
Imports Syncfusion.Windows.Forms
Imports ZedGraph
Imports Microsoft.Web.WebView2.WinForms
Imports Microsoft.Office.Core
Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm

    ' =============================================================================================================================
    ' ======================================================  PAIE GRAPH  =========================================================
    ' =============================================================================================================================


    Private Sub ToolStripCheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles TS_Vertical_labels.CheckedChanged
        Dim pp As GraphPane
        pp = zg1.MasterPane(0)

        ' Checked gives fully vertical labels (90 degrees); unchecked gives slanted labels (75
        ' degrees). Invalidate makes the new angle show on the next repaint.
        If TS_Vertical_labels.Checked = True Then
            pp.XAxis.Scale.FontSpec.Angle = 90
        Else
            pp.XAxis.Scale.FontSpec.Angle = 75
        End If

        zg1.Invalidate()
    End Sub

    Private Sub TS_CKBX_BACHGRND_CheckedChanged(sender As Object, e As EventArgs) Handles TS_CKBX_BACHGRND.CheckedChanged
        ' The picker is shown only while the background option is checked, and its ColorSelected
        ' handler checks that option again.
        colorPickerButton1.Visible = TS_CKBX_BACHGRND.Checked

    End Sub

    ''' <summary>
    ''' Arrays are indexed by row position, so each must hold at least dt_pie.Rows.Count entries.
    ''' Vol_or_out picks the value column: 1 reads column 3, 2 reads column 4, 3 reads column 1. Any
    ''' other value leaves Pie_val(i) unchanged. An empty table writes nothing.
    ''' </summary>
    Public Sub Pie_Stuff(dt_pie As DataTable, Vol_or_out As Integer, producto As Integer)
        Dim dra As DataRow
        Dim color_table As DataTable = BD.queryDataTable("SELECT * From BRAND_COLORS;")

        If dt_pie.Rows.Count <> 0 Then
            For i As Integer = 0 To dt_pie.Rows.Count - 1
                dra = dt_pie.Rows(i)

                If Vol_or_out = 1 Then 'VOLUMEN
                    Pie_val(i) = dra(3)

                ElseIf Vol_or_out = 2 Then 'IMPORTE
                    Pie_val(i) = dra(4)

                ElseIf Vol_or_out = 3 Then 'TIP
                    Pie_val(i) = dra(1)

                End If

                Pie_Title(i) = dra("Brand")

                ' Reset first, so only the client's own brand is pulled out of the pie. producto 0
                ' compares against Client_Name1 and uses 0.21. producto 1 to 3 use 0.1. Any other
                ' producto leaves every slice at 0.
                Displacement(i) = 0
                Select Case producto + 1
                    Case 1
                        If Client_Name1 = dra("Brand") Then
                            Displacement(i) = 0.21
                        End If
                    Case 2
                        If Client_Name2 = dra("Brand") Then
                            Displacement(i) = 0.1
                        End If
                    Case 3
                        If Client_Name3 = dra("Brand") Then
                            Displacement(i) = 0.1
                        End If
                    Case 4
                        If Client_Name4 = dra("Brand") Then
                            Displacement(i) = 0.1
                        End If
                End Select

                ' The row brand is trimmed and upper-cased, but BR_NAME is only upper-cased. If
                ' several rows match, the last one wins. With no match, Colorcito(i) and Color2(i)
                ' keep whatever they held before.
                For v As Integer = 0 To color_table.Rows.Count - 1
                    If Trim(dra("Brand").ToString.ToUpper()) = color_table.Rows(v).Item("BR_NAME").ToString.ToUpper Then
                        Colorcito(i) = ColorTranslator.FromHtml(color_table.Rows(v).Item("COLOR").ToString())
                        Color2(i) = ColorTranslator.FromHtml(color_table.Rows(v).Item("COLOR").ToString())
                    End If
                Next


            Next

        End If
    End Sub



    Public Sub Generate_EX_Summary_PPT()
        Try

        Dim titulo As String

        ' ======================================== [CREA POWERPOINT PRESENTACION NVA] ======================================== 
            Dim ms_power_point_App = CreateObject("PowerPoint.Application")
            Dim ms_power_point_Presentation As Object 'Microsoft.Office.Interop.PowerPoint.Presentation
            Dim sld As Object 'Microsoft.Office.Interop.PowerPoint.slide

            ms_power_point_Presentation = ms_power_point_App.Presentations.Add(1)

            ms_power_point_App.Visible = True

            Try
            ' The template path is resolved against the current working directory. If it fails, a
            ' message is shown and the export continues with the default design.
            ms_power_point_Presentation.ApplyTemplate(System.IO.Directory.GetCurrentDirectory() + "\DORVANEX_Template.potx")


            Catch ex As Exception
            MsgBox("Cant apply template")
        End Try

        ' ======================================== [CREA DIAPOSITIVA FORMATO 2] ======================================== 
        Try
            Dim i As Integer
            i = 0
            ' Runs 13 passes, i = 0 to 12. Each pass adds its slide at position i + 1, so the
            ' slides come out in selection order.
            Do While (i <= 12)


                TS_CBO_VARIABLE.SelectedIndex = i
                ' ======================================== [CREA  PASTEL PARA TIP ] ======================================== 
                If Marcas.Checked = True Then
                    ' With Marcas, indexes 0 and 1 draw pies and the rest draw bars. With TYP_OP,
                    ' index 12 draws nothing new, yet a slide is still made from whatever zg1
                    ' already shows.
                    If i = 0 Or i = 1 Then
                        CreatePieGraph(zg1)
                    Else
                        If TS_CBO_VARIABLE.SelectedIndex > 1 Then
                            Bar_Graphs(zg1)
                        End If
                    End If


                    ' ======================================== [CREA  GRAFICOS DE BARRAS PARA CADA CATEGORIA ] ========================================
                ElseIf TYP_OP.Checked = True Then
                    If TS_CBO_VARIABLE.SelectedIndex <> 12 Then 'CategorÃ­as
                        CreateTypeOpGraph(zg1)
                    End If
                End If

                Dim pp As GraphPane
                pp = zg1.MasterPane(0)

                If TS_Vertical_labels.Checked = True Then
                    pp.XAxis.Scale.FontSpec.Angle = 90
                Else
                    pp.XAxis.Scale.FontSpec.Angle = 75
                End If

                zg1.Invalidate()


                ' ======================================== [FIJA LAS DIMENSIONES DEL GRAFICO] ======================================== 
                SetSize()

                    ' ======================================== [CREA DIAPOSITIVA FORMATO 2] ======================================== 
                    sld = ms_power_point_Presentation.Slides.Add(i + 1, 11)
                ' The title is left empty, but its font is still set on the first shape of the new
                ' slide.
                titulo = ""
                sld.Shapes.Title.TextFrame.TextRange.Text = titulo.ToUpper
                sld.Shapes(1).TextFrame.TextRange.Font.Name = "ARIAL"
                sld.Shapes(1).TextFrame.TextRange.Font.Size = 24
                sld.Shapes(1).TextFrame.TextRange.Font.Color.RGB = RGB(0, 0, 0)
                sld.Shapes(1).TextFrame.TextRange.Font.Bold = True
                sld.Shapes(1).TextFrame.TextRange.Font.Shadow = False


                ' ======================================== [COPIA LA IMAGEN DEL GRAFICO AL PORTAPAPELES] ======================================== 
                Delay(3)
                ' Clearing first stops an earlier image from being pasted. If the capture fails,
                ' the error is shown and the loop still goes on to the paste.
                Try
                    Clipboard.Clear()
                    Dim im As Image = zg1.GetImage
                    Clipboard.SetImage(im)

                Catch ex As Exception
                    MessageBox.Show("Image failed: " + ex.Message, "-DORVANEX-", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' ======================================== [PEGA EL OBJETO EN POWERPOINT] ======================================== 

                Dim type_iii As Integer = 1
                Dim pasteDataType As Object
                ' Pastes the clipboard image as unlinked content, so the slide does not depend on
                ' this program afterward.
                pasteDataType = sld.Shapes.PasteSpecial(DataType:=type_iii, Link:=MsoTriState.msoFalse)

                    ' ======================================== [MODIFICA TAMAÃ‘O Y POSICION DEL GRAFICO EN POWERPOINT] ======================================== 
                    With sld.Shapes(2)
                        ' Shapes(2) is taken to be the pasted picture, which holds only if the
                        ' layout adds exactly one shape first. Height is fixed at 300 and the
                        ' locked aspect ratio scales the width. Left and top center the shape with
                        ' integer division. For example, a 720 by 540 slide and a 400-wide shape
                        ' give left 360 - 200 = 160 and top 270 - 150 + 17 = 137, placing it 17
                        ' points below center.
                        .LockAspectRatio = MsoTriState.msoCTrue
                        .Height = 300
                        .Left = ms_power_point_Presentation.PageSetup.SlideWidth \ 2 - .Width \ 2
                        .Top = ms_power_point_Presentation.PageSetup.SlideHeight \ 2 - .Height \ 2 + 17
                    End With
                    ' Clears the overlay polygons so the next chart starts without this chart's
                    ' overlay.
                    Circle_Overlay.Polygons.Clear()

                    i = i + 1

                Loop
            Catch EX As Exception
            ' Any error in the loop shows its message and leaves the method. PowerPoint stays open
            ' with the slides made so far, and the success message is skipped.
            MsgBox(EX.Message)
            Exit Sub
        End Try

        ' Only drops this reference. The visible PowerPoint window stays open for the user.
        ms_power_point_App = Nothing
        MsgBox("Finished ok...")

        Catch ex As Exception
            MsgBox("Something went wrong..." + ex.Message)

        End Try

    End Sub


    Private Sub btn_Gen_PPT_Click(sender As Object, e As EventArgs) Handles TS_btn_PPT.Click
        Generate_EX_Summary_PPT()
    End Sub

    Private Sub colorPickerButton1_ColorSelected(sender As Object, e As EventArgs) Handles colorPickerButton1.ColorSelected
        If TS_CKBX_BACHGRND.Checked = True Then
            Dim color_Menu As Color = colorPickerButton1.SelectedColor
            ' Giving all three colors the same value at angle 45 produces a flat, solid fill on
            ' both the master pane and the chart pane. Refresh repaints the chart at once.
            zg1.MasterPane.Fill = New Fill(color_Menu, color_Menu, color_Menu, 45)
            zg1.MasterPane(0).Fill = New Fill(color_Menu, color_Menu, color_Menu, 45)
            zg1.Refresh()
        End If
    End Sub


End Class
