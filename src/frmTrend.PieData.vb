' Fills a set of row-indexed arrays (Pie_val, Pie_Title, Colorcito, Color2, Displacement) from a
' DataTable so that each table row gives one pie entry: its value, its label, two colors and an
' offset. The value column is chosen by a numeric mode. The colors and offset come from a fixed
' brand lookup, and a random color is used for any brand not in that list. A separate toolbar
' handler switches the X-axis label angle of the first graph pane and redraws the graph.
Imports ZedGraph
Imports ZALLALIA.Market_Share_Calculations
Partial Public Class frmTrend
    Inherits Syncfusion.Windows.Forms.MetroForm

#Region "VARIABLES"

#End Region

#Region "PIE"
    ''' <summary>
    ''' Row i of dt_pie fills index i of every array, so each array must hold at least Rows.Count
    ''' slots or the assignment throws. Vol_or_out 1 reads zero-based column 3 and 2 reads column 4.
    ''' Any other value leaves Pie_val(i) holding whatever it held before, while the title, colors
    ''' and offset are still overwritten.
    ''' </summary>
    Sub Pie_Stuff(dt_pie As DataTable, Vol_or_out As Integer)

        ' An empty table writes nothing, so the arrays keep the contents of any earlier call.
        If Not dt_pie.Rows.Count = 0 Then

            Dim r As DataRow

            For i = 0 To dt_pie.Rows.Count - 1

                r = dt_pie.Rows(i)

                ' The value column is reached by position, not by name, so reordering the table's
                ' columns changes which figure is charted.
                If Vol_or_out = 1 Then
                    Pie_val(i) = r.Item(3)

                ElseIf Vol_or_out = 2 Then

                    Pie_val(i) = r.Item(4)
                End If
                ' The title keeps the raw Brand text, but the color lookup below trims it first. A
                ' brand stored as " ESSO " is therefore colored red and still labelled with its
                ' spaces.
                Pie_Title(i) = r.Item("Brand")

                ' Colorcito and Color2 are always set as a pair for each row. Displacement is 0.1
                ' only for TERPEL, ACCEL, GAZEL and COINSOL, and 0 for every other brand,
                ' including unknown ones.
                Select Case Trim(r.Item("Brand"))
                    Case "ESSO"
                        Colorcito(i) = Color.Red
                        Color2(i) = Color.Red
                        Displacement(i) = 0

                    Case "TEXACO"
                        Colorcito(i) = Color.Black
                        Color2(i) = Color.Gray
                        Displacement(i) = 0
                    Case "MOBIL"
                        Colorcito(i) = Color.Blue
                        Color2(i) = Color.WhiteSmoke
                        Displacement(i) = 0
                    Case "TERPEL"
                        Colorcito(i) = Color.Yellow
                        Color2(i) = Color.OrangeRed
                        Displacement(i) = 0.1
                    Case "ACCEL"
                        Colorcito(i) = Color.Red
                        Color2(i) = Color.Yellow
                        Displacement(i) = 0.1
                    Case "CARREFOUR"
                        Colorcito(i) = Color.GreenYellow
                        Color2(i) = Color.GreenYellow
                        Displacement(i) = 0

                    Case "PETROBRAS"
                        Colorcito(i) = Color.Green
                        Color2(i) = Color.Green
                        Displacement(i) = 0
                    Case "ECOSPETROLEO"
                        Colorcito(i) = Color.LightYellow
                        Color2(i) = Color.LightYellow
                        Displacement(i) = 0
                    Case "SAVE"
                        Colorcito(i) = Color.LightGreen
                        Color2(i) = Color.LightGreen
                        Displacement(i) = 0
                    Case "BIOMAX"
                        Colorcito(i) = Color.DarkGreen
                        Color2(i) = Color.DarkGreen
                        Displacement(i) = 0
                    Case "BRIO"
                        Colorcito(i) = Color.LawnGreen
                        Color2(i) = Color.LawnGreen
                        Displacement(i) = 0
                    Case "PETROMIL"
                        Colorcito(i) = Color.LightBlue
                        Color2(i) = Color.LightBlue
                        Displacement(i) = 0
                    Case "FULLGAS"
                        Colorcito(i) = Color.Firebrick
                        Color2(i) = Color.WhiteSmoke
                        Displacement(i) = 0
                    Case "ZEUSS"
                        Colorcito(i) = Color.WhiteSmoke
                        Color2(i) = Color.WhiteSmoke
                        Displacement(i) = 0
                    Case "SHELL"
                        Colorcito(i) = Color.Yellow
                        Color2(i) = Color.LightGoldenrodYellow
                        Displacement(i) = 0
                    Case "ECOMAXX"
                        Colorcito(i) = Color.Green
                        Color2(i) = Color.LightGoldenrodYellow
                        Displacement(i) = 0
                    Case "WHITE FLAG"
                        Colorcito(i) = Color.WhiteSmoke
                        Color2(i) = Color.White
                        Displacement(i) = 0
                    Case "TOTAL"
                        Colorcito(i) = Color.Red
                        Color2(i) = Color.Plum
                        Displacement(i) = 0
                    Case "PUMA"
                        Colorcito(i) = Color.Red
                        Color2(i) = Color.Green
                        Displacement(i) = 0
                    Case "TORAL"
                        Colorcito(i) = Color.Orange
                        Color2(i) = Color.Green
                        Displacement(i) = 0
                    Case "EXITO"
                        Colorcito(i) = Color.Yellow
                        Color2(i) = Color.WhiteSmoke
                        Displacement(i) = 0
                    Case "GAZEL"
                        Colorcito(i) = Color.OliveDrab
                        Color2(i) = Color.Gray
                        Displacement(i) = 0.1
                    Case "INDEPENDIENTE"
                        Colorcito(i) = Color.White
                        Color2(i) = Color.WhiteSmoke
                        Displacement(i) = 0

                    Case "GN AUTO"
                        Colorcito(i) = Color.RoyalBlue
                        Color2(i) = Color.Blue
                        Displacement(i) = 0
                    Case "ON THE RUN"
                        Colorcito(i) = Color.Yellow
                        Color2(i) = Color.LightYellow
                        Displacement(i) = 0
                    Case "PULPERÍA A"
                        Colorcito(i) = Color.SlateBlue
                        Color2(i) = Color.RoyalBlue
                        Displacement(i) = 0
                    Case "MERCADITO"
                        Colorcito(i) = Color.Tomato
                        Color2(i) = Color.White
                        Displacement(i) = 0
                    Case "TIENDA CONV"
                        Colorcito(i) = Color.Black
                        Color2(i) = Color.Gray
                        Displacement(i) = 0
                    Case "SUPER 7"
                        Colorcito(i) = Color.OrangeRed
                        Color2(i) = Color.Red
                        Displacement(i) = 0
                    Case "FLASH MART"
                        Colorcito(i) = Color.Gray
                        Color2(i) = Color.LightBlue
                        Displacement(i) = 0
                    Case "FOOD MART"
                        Colorcito(i) = Color.Red
                        Color2(i) = Color.Black
                        Displacement(i) = 0
                    Case "COINSOL"
                        Colorcito(i) = Color.ForestGreen
                        Color2(i) = Color.ForestGreen
                        Displacement(i) = 0.1
                    ' "Otros" and "Other" get the same dark violet, so either spelling of the
                    ' catch-all row looks identical.
                    Case "Otros"
                        Colorcito(i) = Color.DarkViolet
                        Color2(i) = Color.DarkViolet
                        Displacement(i) = 0
                    Case "Other"
                        Colorcito(i) = Color.DarkViolet
                        Color2(i) = Color.DarkViolet
                        Displacement(i) = 0

                    ' An unmatched brand gets one opaque random color, because Next(256) yields
                    ' 0–255 for each channel, and Color2 is copied from it so the pair matches.
                    ' The colors can differ between calls, so the same unlisted brand may change
                    ' color on each redraw.
                    Case Else
                        Dim r1 As New Random()
                        ' Each unmatched row adds 100 ms to the loop. For example, five unknown
                        ' brands delay the method by about half a second.
                        System.Threading.Thread.Sleep(100) 'To make sure that the Random isn't repeated
                        Colorcito(i) = Color.FromArgb(r1.Next(256), r1.Next(256), r1.Next(256))
                        Color2(i) = Colorcito(i)
                        Displacement(i) = 0
                End Select

            Next
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Only the first pane of the master pane is changed: a checked box turns X-axis scale labels
    ''' to 90 degrees, and an unchecked one sets them to 75.
    ''' </summary>
    Private Sub ToolStripCheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles TS_Vertical_labels.CheckedChanged
        If TS_Vertical_labels.Checked Then
            zg1.MasterPane(0).XAxis.Scale.FontSpec.Angle = 90
        Else
            zg1.MasterPane(0).XAxis.Scale.FontSpec.Angle = 75
        End If
        ' Changing FontSpec alone does not repaint the control, so Invalidate is needed for the
        ' new angle to appear.
        zg1.Invalidate()
    End Sub

End Class
