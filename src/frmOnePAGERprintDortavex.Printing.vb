' Fills a panel of data-bound controls from rows of the OUTL table and prints, previews or copies
' that panel as an image. Every printed page is Panel1 drawn to a bitmap in the PrintPage handler.
' The multi-record menu items load outlet ids into dtPrintAll, reset IprintAll to zero and start
' PrintDocument1. Each PrintPage call then loads the next id through setForm, advances IprintAll
' and requests another page while ids remain, with formEmpty choosing a reduced column list or the
' full row. PrintAll works differently: it loops over rows itself, filling the form and starting
' one print job per row.
#Region "Imports"

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color

Imports System.Drawing.Printing
Imports System.Reflection
Imports system.Data.SqlClient
Imports System.Environment
Imports System.Linq.Expressions

Imports Catfood.Shapefile
Imports Microsoft

Imports Newtonsoft

Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Imports GoogleDirections

Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports MySqlBackup
Imports Syncfusion.XlsIO.Implementation.Collections.UnionSet
Imports System.Windows.Interop
Imports Syncfusion.XlsIO.Parser.Biff_Records
Imports MySql.Data.Types
Imports Syncfusion.Chart
Imports Syncfusion.XlsIO
Imports Syncfusion.Windows.Forms.MonthCalendar
Imports System.Xml.Linq

#End Region


Partial Public Class frmOnePAGERprintDortavex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies values from the row dr into the controls of Panel1. Wherever dr differs from dr2, the
    ''' control gets a Chocolate foreground and a tooltip showing dr2's value.
    ''' </summary>
    Private Sub Fill_Form_Empty()


        Try
            ' PRIMEIRO ENCHER VERSUS VAZIO
            For Each myField As Object In Panel1.Controls
                If TypeOf myField Is TextBox Then
                    Try
                        ' A Tag starting with "#" names its column after that first character, so
                        ' Tag "#CITY" reads column CITY; any other Tag is used whole as the column
                        ' name.
                        If Microsoft.VisualBasic.Left(CStr(myField.Tag), 1) = "#" Then
                            myField.Text = NZ(dr(Microsoft.VisualBasic.Right(myField.Tag, Microsoft.VisualBasic.Len(myField.Tag) - 1)), "")
                            ' Both sides default to 0 when null, so a null compared with a 0
                            ' counts as equal and is not highlighted.
                            If NZ(dr(Microsoft.VisualBasic.Right(myField.Tag, Microsoft.VisualBasic.Len(myField.Tag) - 1)), 0) <> NZ(dr2(Microsoft.VisualBasic.Right(myField.Tag, Microsoft.VisualBasic.Len(myField.Tag) - 1)), 0) Then
                                ToolTip1.SetToolTip(myField, NZ(dr2(Microsoft.VisualBasic.Right(myField.Tag, Microsoft.VisualBasic.Len(myField.Tag) - 1)), 0))
                                myField.ForeColor = Color.Chocolate
                            End If
                        Else


                            myField.Text = NZ(dr.Item(myField.Tag), "")
                            If NZ(dr.Item(myField.Tag), 0) <> NZ(dr2.Item(myField.Tag), 0) Then
                                ToolTip1.SetToolTip(myField, NZ(dr2.Item(myField.Tag), ""))
                                myField.ForeColor = Color.Chocolate
                            End If
                        End If
                    Catch ex As Exception
                        ' Any failure for this textbox, such as a Tag naming no column, blanks it
                        ' and lets the loop go on to the next control.
                        myField.Text = ""

                    End Try
                ElseIf TypeOf myField Is GroupBox Then
                    ' Only radio buttons placed directly inside a GroupBox are visited; controls
                    ' inside deeper containers are not reached.
                    For Each obj As Object In myField.Controls
                        If TypeOf obj Is RadioButtonDORVANEX Then
                            Try
                                radioDORVANEX = obj
                                ' A radio button with an empty BCGfield is skipped. Otherwise it
                                ' is checked when its column value equals its Tag, so several
                                ' radios can share one column, each with its own code.
                                If radioDORVANEX.BCGfield.Length > 0 Then
                                    ' basta aparte do preenchimento da BD. Deve ser tratado por código
                                    If NZ(dr.Item(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                        radioDORVANEX.Checked = True
                                    End If
                                    If NZ(dr.Item(radioDORVANEX.BCGfield), 0) <> NZ(dr2.Item(radioDORVANEX.BCGfield), 0) Then
                                        ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2.Item(radioDORVANEX.BCGfield), "0"))
                                        radioDORVANEX.ForeColor = Color.Chocolate
                                    End If
                                End If
                            Catch ex As Exception
                                radioDORVANEX.Checked = False

                            End Try
                        End If
                    Next
                ElseIf TypeOf myField Is CheckBox Then
                    myCheckbox = myField
                    Try

                        ' basta aparte do preenchimento da BD. Deve ser tratado por código
                        If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                            myCheckbox.CheckState = CheckState.Checked
                        Else
                            myCheckbox.CheckState = CheckState.Unchecked
                        End If

                        If NZ(dr.Item(myCheckbox.Tag), 0) <> NZ(dr2.Item(myCheckbox.Tag), 0) Then
                            ' myField and myCheckbox are the same control here, so the tooltip
                            ' reads the same column as the comparison above.
                            ToolTip1.SetToolTip(myCheckbox, NZ(dr2.Item(myField.Tag), ""))
                            myCheckbox.ForeColor = Color.Chocolate
                        End If

                    Catch ex As Exception
                        myCheckbox.CheckState = CheckState.Unchecked
                    End Try

                End If
            Next

            ' Building the title from OUTL_ID and Outl_Name fails if dr lacks those columns; the
            ' outer handler then only shows the message.
            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click

        Try
            ' With an empty DataTable, PrintPage counts zero rows, loads nothing, prints the panel
            ' as it stands once and reports no more pages.
            dtPrintAll = New DataTable
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        dtPrintAll = New DataTable
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' The dialog starts from the current defaults, and its settings are kept only when the
        ' user confirms with OK.
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        Try
            If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub OnePAGER_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Resets this shared flag whenever the form closes, however it was opened.
        IS_THIS_A_TACTIC = False

    End Sub
    Private Sub CopyClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyClipboardToolStripMenuItem.Click
        ' get the bounds of the panel including the portion that has been scrolled
        ' out of view
        Dim s As Size = Panel1.Size
        Dim iImageWidth As Integer = s.Width
        Dim iImageHeight As Integer = s.Height


        ' draw the panel, scrolled position and all, to the in-memory bitmap
        ' I don't think there is any need to set the bitmap size to the
        ' scrollMaximum since the draw operation does not result in that
        ' portion of the control ever being put in the bitmap
        Dim theImage As Bitmap = New Bitmap(iImageWidth, iImageHeight)
        Dim x As Integer = 0
        Dim y As Integer = 100
        With Panel1
            ' Only the client rectangle is drawn, so the copied image has the visible panel size.
            .DrawToBitmap(theImage, .ClientRectangle)
            Clipboard.SetDataObject(theImage, True)
            theImage.Dispose()
        End With
    End Sub

    Private Sub PrintAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAllToolStripMenuItem.Click
        ' Define the default landscape print setting.
        Dim myMargins As New Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = myMargins
        PrintDocument1.DefaultPageSettings.Landscape = False
        ' These margins, orientation and print-to-file settings become the defaults for every
        ' later print through PrintDocument1.
        PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True


        ' Print the report.
        If myOutlID > 0 Then

        Else
            MsgBox("Store Id missing...")
        End If

        ' The title is updated even when myOutlID is missing.
        Me.Text = "Atributos de la Estación - " & myOutlID


        Dim tmpOUTL_ID As DataTable = BD.queryDataTable("Select OUTL_ID From OUTL")

        If tmpOUTL_ID.Rows.Count > 0 Then
            ' At most four rows are printed: with 10 rows i runs 0 to 3, and with 2 rows it runs 0
            ' to 1.
            For i As Integer = 0 To Math.Min(3, tmpOUTL_ID.Rows.Count - 1)
                dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & tmpOUTL_ID.Rows(i)(0))
                ' dt2 refers to the same table, so dr2 is the same row as dr and the zeroed values
                ' appear in both.
                dt2 = dt

                dr = dt.Rows(0)

                ' These volume, price and hours columns are set to 0 only in the in-memory row
                ' before the form is filled.
                dr("P1_Vol") = 0
                dr("P2_Vol") = 0
                dr("P3_Vol") = 0
                dr("P4_Vol") = 0
                dr("GAS_ATTD_GRD1_PRICE") = 0
                dr("GAS_ATTD_GRD2_PRICE") = 0
                dr("GAS_ATTD_GRD3_PRICE") = 0
                dr("HOURS_OPEN_SAT") = 0
                dr("HOURS_OPEN_SUN") = 0
                dr("HOURS_OPEN_MON_FRI") = 0
                dr("GAS_SELF_GRD1_PRICE") = 0
                dr("GAS_SELF_GRD2_PRICE") = 0
                dr("GAS_SELF_GRD3_PRICE") = 0


                dr("CST_PRICE_1") = 0
                dr("CST_PRICE_2") = 0
                dr("CST_PRICE_3") = 0

                dr2 = dt2.Rows(0)

                ' Picks the column named by Language when it is non-empty, otherwise CODE_NAME;
                ' Language's value is placed directly into the SQL text.
                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

                Fill_Form()

                ' Each row is sent as its own print job, followed by a five-second pause.
                PrintDocument1.Print()
                Delay(5)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Busy-waits for dblSecs seconds while calling DoEvents, so the form keeps repainting and
    ''' handling input between jobs.
    ''' </summary>
    Sub Delay(ByVal dblSecs As Double)

        Dim Start As Date = Now
        Start.AddSeconds(1.1574074074074073E-05)

        Start = Now
        Start = Start.AddSeconds(1.1574074074074073E-05)
        ' The end time is the adjusted start plus dblSecs, so Delay(5) loops for about five
        ' seconds.
        Dim EndTime As Date = Start.AddSeconds(dblSecs)

        Do While Now <= EndTime
            Application.DoEvents()
        Loop
    End Sub

    Private Sub PrintAllASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAllASToolStripMenuItem.Click
        ' With formEmpty False, each page loads the full OUTL row, and resetting IprintAll makes
        ' paging start at the first id.
        formEmpty = False
        IprintAll = 0


        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL  order by outl_id ")


        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintAllEmptyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click
        formEmpty = True
        IprintAll = 0

        ' Selects only outlets whose region matches this text, ordered by descending id, and
        ' prints them with the reduced column list.
        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL where region like 'Troncal 40' order by outl_id desc ")
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub


    ''' <summary>
    ''' Runs once per page. Each call loads at most one outlet, so the number of pages equals the
    ''' number of ids in dtPrintAll.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' The background is white while the panel is captured and is set back to WhiteSmoke
        ' afterwards.
        Me.BackColor = Color.White

        Dim myCount As Integer = 0
        If dtPrintAll Is Nothing Then
            myCount = 0
        Else
            myCount = dtPrintAll.Rows.Count
        End If
        If IprintAll < myCount Then
            If formEmpty Then
                ' The reduced query reads the id by position 0, while the full query reads it by
                ' the column name outl_id.
                Call setForm("SELECT outl_id,OUTL_NAME, P1_BR_NAME,TYPE_LOCATION, laty_num, lonx_num, ADDRESS, city, suburb from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll).Item(0))
            Else
                Call setForm("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll).Item("outl_id"))
            End If
            IprintAll += 1
        End If

        ' With 3 ids, page 1 loads id 0 and leaves IprintAll at 1, so more pages follow; page 3
        ' loads id 2, sets IprintAll to 3 and ends the job.
        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        ' The bitmap matches the panel's client size and is drawn 20 units in from the page's
        ' top-left corner.
        Dim bmp As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(bmp, Panel1.ClientRectangle)
        e.Graphics.DrawImage(bmp, 20, 20)
        bmp.Dispose()

        Me.BackColor = Color.WhiteSmoke

    End Sub

    Private Sub PrintAllByAreasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintAllByAreasToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0

        ' Selects only outlets linked to this single area id in AREAS_OUTL.
        dtPrintAll = BD.QueryView("SELECT OUTL.* from OUTL where outl_id in (select outl_id from AREAS_OUTL WHERE Area_ID=72127)  order by outl_id ")
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

End Class
