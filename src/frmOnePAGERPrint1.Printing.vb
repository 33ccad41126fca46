Imports Syncfusion.WinForms.Input.Validation
Imports Syncfusion.WinForms.Input
Imports System.Drawing.Bitmap
Imports System.Reflection
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Runtime.CompilerServices
Imports Syncfusion.WinForms.Input.Rules
Imports System.Data.Common
Imports Newtonsoft.Json

Partial Public Class frmOnePAGERPrint1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blanks the form's fields for printing while marking where the two rows differ. Only text
    ''' boxes directly in Panel1 are cleared, and inside group boxes only RadioButtonDORVANEX
    ''' controls are visited. A text box whose value differs between dr and dr2 turns Chocolate and
    ''' gets dr2's value as its tooltip.
    ''' </summary>
    Private Sub Fill_Form_Empty()
        Try
            For Each ctl In Panel1.Controls
                If TypeOf ctl Is TextBox Then
                    Try
                        ' A Tag starting with "#" marks a numeric column, and the column name is
                        ' the Tag minus that character, so "#P1_VOL" reads P1_VOL.
                        If Strings.Left(ctl.Tag, 1) = "#" Then
                            ctl.Text = ""
                            ' NZ turns null into 0 on both sides, so null and 0 count as equal and
                            ' are not highlighted.
                            If NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) Then
                                ToolTip1.SetToolTip(ctl, NZ(dr2(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0))
                                ctl.ForeColor = Color.Chocolate
                            End If
                        Else
                            ctl.Text = ""
                            Dim a = NZ(dr(ctl.Tag), 0)
                            Dim a0 = NZ(dr2(ctl.Tag), 0)
                            If a <> a0 Then
                                ToolTip1.SetToolTip(ctl, NZ(dr2(ctl.Tag), ""))
                                ctl.ForeColor = Color.Chocolate
                            End If
                        End If
                    Catch ex As Exception
                        ctl.Text = ""
                    End Try
                ElseIf TypeOf ctl Is GroupBox Then
                    For Each subctl In ctl.Controls
                        If TypeOf subctl Is RadioButtonDORVANEX Then
                            Try
                                radioDORVANEX = CType(subctl, RadioButtonDORVANEX)
                                If radioDORVANEX.BCGfield.Length > 0 Then
                                    ' A radio is cleared only when dr's value for its BCGfield
                                    ' equals its Tag. A radio with an empty BCGfield is left as it
                                    ' is.
                                    If NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                        radioDORVANEX.Checked = False
                                    End If
                                End If
                            Catch ex As Exception
                                radioDORVANEX.Checked = False
                            End Try
                        End If
                    Next
                ElseIf TypeOf ctl Is CheckBox Then
                    myCheckbox = CType(ctl, CheckBox)
                    Try
                        ' Either branch below unchecks the box, so every check box ends up empty
                        ' whatever dr holds.
                        Dim tgbool = NZ(dr(myCheckbox.Tag), 0)
                        If tgbool = 1 Then
                            myCheckbox.CheckState = CheckState.Unchecked
                        Else
                            myCheckbox.CheckState = CheckState.Unchecked
                        End If
                    Catch ex As Exception
                        myCheckbox.CheckState = False
                    End Try
                End If
            Next
            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' An empty table gives PrintDocument1_PrintPage zero rows, so it loads nothing and
            ' prints the panel as it stands on a single page.
            dtPrintAll = New DataTable 'Clear Print ALL 
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        dtPrintAll = New DataTable           'Clear Print ALL 
        If (PrintDialog1.ShowDialog = DialogResult.OK) Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' The dialog opens on the current defaults, and only OK writes its settings back.
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        Try
            If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the shared flag so that later forms do not see it still set.
        IS_THIS_A_TACTIC = False
    End Sub

    Private Sub CopyClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyClipboardToolStripMenuItem.Click
        Dim parentPanelSize = Panel1.Size
        Dim bm As Bitmap = New Bitmap(parentPanelSize.Width(), parentPanelSize.Height())
        ' Only Panel1's client area is drawn, at the panel's current size.
        Panel1.DrawToBitmap(bm, Panel1.ClientRectangle)
        Clipboard.SetDataObject(bm, True)
        bm.Dispose()
    End Sub

    Private Sub PrintAllToolStripMenuItemxx_Click()
        Dim margins As System.Drawing.Printing.Margins = New System.Drawing.Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = margins
        PrintDocument1.DefaultPageSettings.Landscape = False
        PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True

        ' A positive myOutlID is kept. Otherwise Estacion is used if it is positive, and if
        ' neither is, only a message is shown and the loop below still runs.
        If myOutlID > 0 Then
        Else
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If
        Me.Text = "Atributos de la Estación - " & myOutlID
        IprintAll = 0
        Dim dt_outls As DataTable = queryDataTable("Select OUTL_ID From OUTL")
        Printing_ALL_Originals = False
        total_NUM_PAGS = dt_outls.Rows.Count     'Set Tot Pages 
        dtPrintAll = QueryView("SELECT outl_id from OUTL  order by zona_id, outl_id ")
        If (dt_outls.Rows.Count > 0) Then
            For i = 0 To dt_outls.Rows.Count - 1
                ' Each store's row is queried separately using the id from the first query.
                dt = queryDataTable("SELECT * from OUTL Where OUTL_ID= " & dt_outls.Rows(i).Item(0))
                Current_PAG = i
                ' dt2 is the same table as dt, so dr and dr2 below are the same row and any
                ' comparison between them finds equal values.
                dt2 = dt
                dr = dt.Rows(0)
                ' These columns are overwritten only in the in-memory row, so the printed sheet
                ' shows them zeroed or blank without changing the database.
                dr.Item("P1_Vol") = 0
                dr.Item("P2_Vol") = 0
                dr.Item("P3_Vol") = 0
                dr.Item("P4_Vol") = 0
                dr.Item("GAS_ATTD_GRD1_PRICE") = System.DBNull.Value
                dr.Item("GAS_ATTD_GRD2_PRICE") = System.DBNull.Value
                dr.Item("GAS_ATTD_GRD3_PRICE") = System.DBNull.Value
                dr.Item("DSL_ATTD_GRD1_PRICE") = System.DBNull.Value
                dr.Item("DSL_SELF_GRD1_PRICE") = 0
                dr.Item("HOURS_OPEN_SAT") = 0
                dr.Item("HOURS_OPEN_SUN") = 0
                dr.Item("HOURS_OPEN_MON_FRI") = System.DBNull.Value
                dr.Item("GAS_SELF_GRD1_PRICE") = 0
                dr.Item("GAS_SELF_GRD2_PRICE") = 0
                dr.Item("GAS_SELF_GRD3_PRICE") = 0
                dr.Item("CST_PRICE_1") = 0
                dr.Item("CST_PRICE_2") = 0
                dr.Item("CST_PRICE_3") = 0

                dr2 = dt2.Rows(0)
                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
                Fill_Form()

                ' The print dialog opens once for each store, and cancelling it skips only that
                ' store's page.
                If PrintDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
                    PrintDocument2.Print()
                End If
                ' Waits about five seconds between stores while still processing window messages.
                Delay(5)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Busy-waits until the clock passes the end time, calling DoEvents so the form keeps painting
    ''' and responding. Delay(5) returns just over five seconds later.
    ''' </summary>
    Sub Delay(dblSecs As Double)
        Dim endT As Date

        Dim i As Date = Now()
        i.AddSeconds(1.1574074074074073E-05)
        endT = Now().AddSeconds(1.1574074074074073E-05).AddSeconds(dblSecs)

        Do Until Now > endT
            Application.DoEvents()
        Loop

    End Sub

    Private Sub PrintAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0
        ' One page is printed for each OUTL row. PrintDocument2_PrintPage reads the id from column
        ' 0 of each row.
        dtPrintAll = QueryView("Select OUTL_ID from OUTL")                   ' Load Tot Array to print
        If PrintDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument2.Print()
        End If
        MsgBox("Printed...")
    End Sub

    Private Sub PrintAllASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintSelected_TS_MenuItem.Click
        formEmpty = False
        IprintAll = 0
        dtPrintAll = QueryView("Select * From OUTL")                 ' Load Tot Array to print
        Dim myQuery = "Select OUTL_ID  From (AREAS_OUTL) Where AREAS_OUTL.Area_ID=376"
        ' The user may edit the default query. Its first column must hold OUTL_ID, because
        ' PrintDocument1_PrintPage builds its WHERE clause from column 0, and this result replaces
        ' the table loaded just above.
        Dim rangeQuery = DORVANEXCollectDataInput1("Query to select range to be printed:", myQuery)
        dtPrintAll = QueryView(rangeQuery)
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
        MsgBox("Printed...")
    End Sub

    Private Sub PrintAllEmptyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click
        formEmpty = True
        IprintAll = 0
        ' LIMIT 1 yields a single row, so one empty form is printed.
        dtPrintAll = QueryView("Select * From OUTL Limit 1;")
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
        MsgBox("Printed...")
    End Sub

    ''' <summary>
    ''' Called once per page. Each call loads the row at IprintAll, moves IprintAll on by one and
    ''' sets HasMorePages while rows remain. With 3 rows, calls 1 and 2 return True and call 3
    ''' returns False.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' A white background is set during capture so the printed image has no grey, and
        ' WhiteSmoke is restored after drawing.
        Me.BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                ' With formEmpty set, the query returns only an empty outl_id for that store.
                SetForm_With_Overrides("SELECT '' as outl_id from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0)) 'To Print By Image:
            Else
                SetForm_With_Overrides("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0)) 'To Print By Image:
            End If
            IprintAll += 1
        End If

        ' This is tested after the increment, so the page just loaded is drawn now and
        ' HasMorePages tells the printer whether another call follows.
        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        ' The panel is captured as a bitmap at its client size and drawn 20 units from the page's
        ' top-left corner, so anything scrolled out of the panel's view is not printed.
        Dim bm As New System.Drawing.Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(bm, Panel1.ClientRectangle)
        e.Graphics.DrawImage(bm, 20, 20)
        bm.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Works like PrintDocument2_PrintPage but fills the panel through SetForm. With formEmpty set,
    ''' it loads only the id and name.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                SetForm("SELECT outl_id, OUTL_NAME from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0)) 'To Print By Image
            Else
                SetForm("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0)) 'To Print By Image
            End If
            IprintAll += 1
        End If

        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        Dim bm As New System.Drawing.Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(bm, Panel1.ClientRectangle)
        e.Graphics.DrawImage(bm, 20, 20)
        bm.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub
    Private Sub PrintBlankFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintBlankFormToolStripMenuItem.Click
        formEmpty = True
        ' formEmpty was just set, so Fill_Form_Empty is the branch taken.
        If formEmpty Then
            Fill_Form_Empty()
        Else
            Fill_Form()
        End If

        IprintAll = 0
        ' LIMIT 0 returns no rows, so the print handler skips loading and prints the blanked panel
        ' as one page.
        dtPrintAll = QueryView("SELECT 0 as aa from OUTL order by outl_id desc limit 0")
        ' This radio is cleared by hand before the panel is captured.
        RadioButtonDORVANEX10.Checked = False
        If (PrintDialog1.ShowDialog = DialogResult.OK) Then
            PrintDocument1.Print()
        End If
    End Sub
End Class
