' Fills the controls on Panel1 from a record and prints Panel1 as a picture, one page per record,
' or copies it to the clipboard. The menu handlers set formEmpty, reset IprintAll to 0 and load
' dtPrintAll with outlet IDs, then start PrintDocument1 or PrintDocument2. Each PrintPage event
' loads the row at IprintAll into the form, moves the index on and asks for another page while
' rows remain. IprintAll and dtPrintAll are shared by all print jobs, so every entry point resets
' them before printing. When a value in dr differs from the one in DR2, the control shows
' Chocolate text and a tooltip with the DR2 value.
Imports System.Drawing.Printing

Partial Public Class frmOnePAGERColombia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks only the direct children of Panel1. Each control's Tag names the column it shows.
    ''' </summary>
    Private Sub Fill_Form_Empty()

        Try
            For Each item In Panel1.Controls

                If TypeOf item Is TextBox Then
                    Try

                        ' A leading "#" is stripped before the lookup, so the Tag "#P1_Vol" reads
                        ' column "P1_Vol".
                        If Strings.Left(item.Tag, 1) = "#" Then
                            item.Text = Class1.NZ(dr(Strings.Right(item.Tag, Len(item.Tag) - 1)), "")
                            ' Both sides fall back to 0 through NZ, so two missing values count as
                            ' equal and are not flagged.
                            If Class1.NZ(dr(Strings.Right(item.Tag, Len(item.Tag) - 1)), 0) <> Class1.NZ(DR2(Strings.Right(item.Tag, Len(item.Tag) - 1)), 0) Then
                                ToolTip1.SetToolTip(item, Class1.NZ(DR2(Strings.Right(item.Tag, Len(item.Tag) - 1)), 0))
                                item.ForeColor = Color.Chocolate
                            End If
                        Else
                            item.Text = Class1.NZ(dr(item.Tag), "")
                            Dim k As Object = Class1.NZ(dr(item.Tag), 0)
                            If k <> Class1.NZ(DR2(item.Tag), 0) Then
                                ToolTip1.SetToolTip(item, Class1.NZ(DR2(item.Tag), ""))
                                item.ForeColor = Color.Chocolate
                            End If
                        End If
                    Catch ex As Exception
                        ' A failed lookup, such as a Tag that names no column, blanks only this
                        ' box and the loop goes on.
                        item.text = ""
                    End Try
                ElseIf TypeOf item Is GroupBox Then
                    'radiobutons

                    For Each ctrl As Object In item.Controls
                        ' Only RadioButtonDORVANEX controls inside a GroupBox are handled.
                        ' BCGfield names the column and Tag holds the value that selects this
                        ' button.
                        If TypeOf ctrl Is RadioButtonDORVANEX Then
                            Try
                                radioDORVANEX = ctrl
                                ' A button with an empty BCGfield is skipped entirely.
                                If radioDORVANEX.BCGfield.Length > 0 Then


                                    ' For example, if the column holds 2, only the button whose
                                    ' Tag is 2 gets checked.
                                    If Class1.NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                        radioDORVANEX.Checked = True
                                    End If
                                    If Class1.NZ(dr(radioDORVANEX.BCGfield), 0) <> Class1.NZ(dr2(radioDORVANEX.BCGfield), 0) Then
                                        ToolTip1.SetToolTip(radioDORVANEX, Class1.NZ(dr2(radioDORVANEX.BCGfield), "0"))
                                        radioDORVANEX.ForeColor = Color.Chocolate
                                    End If
                                End If
                            Catch ex As Exception
                                radioDORVANEX.Checked = False
                            End Try
                        End If
                    Next
                ElseIf TypeOf item Is Checkbox Then

                    myCheckbox = item
                    Try
                        ' Only the value 1 checks the box. Any other value, or a missing one,
                        ' leaves it unchecked.
                        If Class1.NZ(dr(myCheckbox.Tag), 0) = 1 Then
                            myCheckbox.CheckState = CheckState.Checked
                        Else
                            myCheckbox.CheckState = CheckState.Unchecked
                        End If
                        'comparing
                        If Class1.NZ(dr(myCheckbox.Tag), 0) <> Class1.NZ(DR2(myCheckbox.Tag), 0) Then
                            ToolTip1.SetToolTip(myCheckbox, Class1.NZ(DR2(item.Tag), ""))
                            myCheckbox.ForeColor = Color.Chocolate
                        End If
                    Catch ex As Exception
                        myCheckbox.CheckState = CheckState.Unchecked
                    End Try
                End If

            Next

            ' Errors outside the per-control Try blocks, such as a missing OUTL_ID column here,
            ' end up in this message box.
            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub


    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click

        Try
            ' With an empty table, the first PrintPage loads no row and sets HasMorePages to
            ' False, so the preview shows the panel as it stands, on one page.
            dtPrintAll = New DataTable
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        ' Resets the shared table so that PrintDocument1_PrintPage prints just the current panel.
        dtPrintAll = New DataTable
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' The dialog opens on the current defaults, and they change only when the user confirms
        ' with OK.
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        Try
            If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the shared flag when this form closes.
        IS_THIS_A_TACTIC = False
    End Sub

    Private Sub CopyClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyClipboardToolStripMenuItem.Click

        Dim printArea As Size = Me.Panel1.Size

        Dim w As Integer = printArea.Width
        Dim h As Integer = printArea.Height
        Dim b As New Bitmap(w, h)

        Dim X As Integer = 0
        Dim Y As Integer = 100

        ' Captures the client area at the panel's size, so only the visible panel is copied.
        Panel1.DrawToBitmap(b, Panel1.ClientRectangle)
        Clipboard.SetDataObject(b, True)
        b.Dispose()

    End Sub

    ''' <summary>
    ''' Prints every OUTL row in turn. For each row it loads the record, zeroes or clears the listed
    ''' fields, refills the form and shows a print dialog for that page alone.
    ''' </summary>
    Private Sub PrintAllToolStripMenuItemxx_Click()
        Dim Mymargins As New Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = Mymargins
        PrintDocument1.DefaultPageSettings.Landscape = False
        PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True
        ' Falls back to Estacion when no positive ID is set. Otherwise the user only gets a
        ' message and the loop still runs.
        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If

        End If
        Me.Text = "Atributos de la Estación - " & myOutlID
        IprintAll = 0

        Dim dtOutl As DataTable = BD.queryDataTable("Select OUTL_ID From OUTL")
        Printing_ALL_Originals = False
        total_NUM_PAGS = dtOutl.Rows.Count

        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL  order by zona_id, outl_id ")
        If dtOutl.Rows.Count > 0 Then
            For i = 0 To dtOutl.Rows.Count - 1
                ' dt.Rows(0) below expects the query to return at least one row for each ID.
                dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & dtOutl.Rows(i)(0))

                Current_PAG = i

                dt2 = dt
                dr = dt.Rows(0)
                'before PRINTING ALL, set the values to cero
                dr("P1_Vol") = 0
                dr("P2_Vol") = 0
                dr("P3_Vol") = 0
                dr("P4_Vol") = 0
                dr("GAS_ATTD_GRD1_PRICE") = DBNull.Value
                dr("GAS_ATTD_GRD2_PRICE") = DBNull.Value
                dr("GAS_ATTD_GRD3_PRICE") = DBNull.Value
                dr("DSL_ATTD_GRD1_PRICE") = DBNull.Value
                dr("DSL_SELF_GRD1_PRICE") = 0
                dr("HOURS_OPEN_SAT") = 0
                dr("HOURS_OPEN_SUN") = 0
                dr("HOURS_OPEN_MON_FRI") = DBNull.Value
                dr("GAS_SELF_GRD1_PRICE") = 0
                dr("GAS_SELF_GRD2_PRICE") = 0
                dr("GAS_SELF_GRD3_PRICE") = 0
                dr("CST_PRICE_1") = 0
                dr("CST_PRICE_2") = 0
                dr("CST_PRICE_3") = 0

                dr2 = dt2.Rows(0)
                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")
                Fill_Form()

                If PrintDialog2.ShowDialog() = DialogResult.OK Then
                    PrintDocument2.Print()
                End If
                ' Waits about five seconds between records before loading the next one.
                Delay(5)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Busy-waits while pumping window messages through DoEvents, so the form keeps repainting. A
    ''' call with 5 returns once the clock passes start plus 5 seconds.
    ''' </summary>
    Public Sub Delay(ByVal dblSecs As Double)
        Dim halfSec As DateTime = Now.AddSeconds(1 / 86400)

        Dim StartTime As DateTime = Now().AddSeconds(1 / 86400)
        Dim EndTime As DateTime = StartTime.AddSeconds(dblSecs)
        Do Until Now > EndTime
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>
    ''' Uses PrintDocument2, whose pages load rows through setForm_With_Overrides instead of
    ''' setForm.
    ''' </summary>
    Private Sub PrintAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0
        dtPrintAll = BD.QueryView("Select OUTL_ID from AREAS_OUTL Where AREA_ID=25909")
        If PrintDialog2.ShowDialog() = DialogResult.OK Then
            PrintDocument2.Print()
        End If
    End Sub

    Private Sub PrintAllASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllASToolStripMenuItem.Click

        formEmpty = False
        IprintAll = 0
        ' Prints the listed outlets in ascending ID order through PrintDocument1.
        dtPrintAll = BD.QueryView("Select OUTL_ID from OUTL Where outl_id in (940,941,942,943,944,945,946,947,710,948,949) order by outl_id")
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintAllEmptyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click

        formEmpty = True
        IprintAll = 0
        ' With formEmpty set, the row holds only an empty outl_id and name, giving one blank template page.
        dtPrintAll = BD.QueryView("SELECT  outl_id from OUTL limit 1 ")
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument2_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' The background turns White only while the panel is captured and goes back to WhiteSmoke
        ' at the end.
        BackColor = Color.White
        ' Loads the next row only while rows remain. An empty table prints the current panel as it
        ' is.
        If IprintAll < dtPrintAll.Rows.Count Then

            If formEmpty = True Then
                Me.setForm_With_Overrides("SELECT '' as outl_id from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            Else
                setForm_With_Overrides("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            End If

            ' The index moves on after loading. With 3 rows, the third call loads row 2, IprintAll
            ' becomes 3 and HasMorePages turns False.
            IprintAll += 1
        End If
        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
        ' Each page is a snapshot of the panel, drawn 20 units from the top-left corner.
        Dim bmp As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(bmp, Panel1.ClientRectangle)
        e.Graphics.DrawImage(bmp, 20, 20)
        bmp.Dispose()
        BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Works like PrintDocument2_PrintPage but loads through setForm. Its blank query also returns
    ''' an empty Outl_Name.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty = True Then
                ' Only the empty outl_id and Outl_Name come back, so every other bound control has
                ' no column to read.
                Me.setForm("SELECT '' as outl_id, '' as Outl_Name from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            Else
                setForm("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            End If
            IprintAll += 1
        End If
        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else

            e.HasMorePages = False
        End If
        Dim bmp As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(bmp, Panel1.ClientRectangle)

        e.Graphics.DrawImage(bmp, 20, 20)
        bmp.Dispose()
        BackColor = Color.WhiteSmoke
    End Sub

End Class
