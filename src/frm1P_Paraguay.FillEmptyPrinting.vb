Imports System.Drawing.Printing
Imports ZALLALIA.Class1
Imports System.Data.OleDb
Imports System.Data
Imports System.Math
Imports System.Web
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Array
Imports System.Xml.XPath
Imports ZALLALIA.DORVANEXDataset
Imports WindowsApplication1
Partial Public Class frm1P_Paraguay
    Inherits System.Windows.Forms.Form

    Private Sub Fill_Form_Empty()
        Try
            For Each ctl As Control In Panel1.Controls
                If TypeOf ctl Is TextBox Then
                    Try
                        If Strings.Left(ctl.Tag, 1) = "#" Then
                            ctl.Text = ""
                            ' A tag starting with "#" names its column without that first
                            ' character, so "#LATY_NUM" reads LATY_NUM. The text is blanked, but a
                            ' field whose dr and dr2 values differ still gets the dr2 tooltip and
                            ' the Chocolate colour, so a blank form keeps its difference marks.
                            If NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) Then
                                ToolTip1.SetToolTip(ctl, NZ(dr2(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0))
                                ctl.ForeColor = Color.Chocolate
                            End If
                        Else
                            ctl.Text = ""
                            Dim record_A = NZ(dr.Item(ctl.Tag), 0)
                            If record_A <> NZ(dr2.Item(ctl.Tag), 0) Then
                                ToolTip1.SetToolTip(ctl, NZ(dr2.Item(ctl.Tag), ""))
                                ctl.ForeColor = Color.Chocolate
                            End If
                        End If
                    Catch ex As Exception

                        ' A failed column lookup or comparison only blanks the text, and the loop
                        ' goes on with the next control.
                        ctl.Text = ""
                    End Try
                ElseIf TypeOf ctl Is GroupBox Then
                    ' Fill_Form checks a radio whose field value equals its Tag; this unchecks
                    ' that same radio and leaves the others as they are.
                    For Each ct As Control In ctl.Controls
                        If TypeOf ct Is RadioButtonDORVANEX Then
                            Try
                                radioDORVANEX = CType(ct, RadioButtonDORVANEX)
                                If radioDORVANEX.BCGfield.Length > 0 Then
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
                    ' Every path here, the catch included, leaves the box unchecked, so the stored
                    ' value never changes the result.
                    myCheckbox = CType(ctl, CheckBox)
                    Try
                        Dim valor As Object = dr(myCheckbox.Tag)
                        If NZ(valor, 0) = 1 Then
                            myCheckbox.CheckState = CheckState.Unchecked
                        Else
                            myCheckbox.CheckState = CheckState.Unchecked
                        End If
                    Catch ex As Exception
                        myCheckbox.CheckState = CheckState.Unchecked
                    End Try
                End If
            Next
            ' The caption still shows dr's id and name. If either column is missing, the outer
            ' catch reports it, after the controls have already been blanked.
            Me.Text = "Atributos EDS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' An empty table makes the page handlers skip reloading and end after one page, so the
            ' preview shows the panel as it is now.
            dtPrintAll = New DataTable
            PrintPreviewDialog1.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        dtPrintAll = New DataTable

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            With PrintDocument1
                ' PrintToFile sends the output to a file rather than straight to the printer.
                PrintDocument1.PrinterSettings.PrintToFile = True
                ' This uses the last entry of PrinterResolutions, so the collection must hold at
                ' least one entry.
                .DefaultPageSettings.PrinterResolution = .PrinterSettings.PrinterResolutions.Item(.PrinterSettings.PrinterResolutions.Count - 1)
                .Print()
            End With
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        With PageSetupDialog1
            ' The dialog opens with the document's current settings, and only OK copies the edited
            ' settings back.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With

        Try
            If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        IS_THIS_A_TACTIC = False

    End Sub

    Private Sub CopyClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyClipboardToolStripMenuItem.Click
        With Panel1
            Dim myWidth As Integer = .Size.Width
            Dim myHeight As Integer = .Size.Height
            ' The bitmap matches Panel1's full size, and DrawToBitmap paints the panel's client
            ' area into it.
            Dim myBitmap As New Bitmap(myWidth, myHeight)
            With Panel1
                .DrawToBitmap(myBitmap, .ClientRectangle)
            End With
            ' True keeps the image on the clipboard after the application exits.
            Clipboard.SetDataObject(myBitmap, True)
            myBitmap.Dispose()
        End With
    End Sub

    Private Sub PrintAllToolStripMenuItemxx_Click()
        ' Margins are in hundredths of an inch, so this gives a tenth of an inch on every side.
        Dim myMargins As New System.Drawing.Printing.Margins(10, 10, 10, 10) '(left,right,top,bottom)
        PrintDocument1.DefaultPageSettings.Margins = myMargins
        PrintDocument1.DefaultPageSettings.Landscape = False
        PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True

        ' When neither myOutlID nor Estacion is positive, the message appears but the method still
        ' goes on.
        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If

        Me.Text = "Atributos de la Estación - " & myOutlID
        IprintAll = 0
        Dim dataTAB As DataTable = BD.queryDataTable("Select OUTL_ID From OUTL")
        Printing_ALL_Originals = False
        total_NUM_PAGS = dataTAB.Rows.Count
        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL  order by zona_id, outl_id ")
        If dataTAB.Rows.Count > 0 Then
            For i = 0 To dataTAB.Rows.Count - 1
                ' Each id from the unordered list is loaded again as a full row.
                dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & dataTAB.Rows(i)(0))
                Current_PAG = i
                ' dt2 is the same table as dt, so dr and dr2 are the same row. The edits below
                ' therefore change both, and Fill_Form finds no differences to mark.
                dt2 = dt
                dr = dt.Rows(0)
                'to avoid a bug
                dr.Item("P1_Vol") = 0
                dr.Item("P2_Vol") = 0
                dr.Item("P3_Vol") = 0
                dr.Item("P4_Vol") = 0
                ' The price and hours fields are set to zero or null for this printout only, in
                ' the loaded row and not in the database.
                dr.Item("GAS_ATTD_GRD1_PRICE") = DBNull.Value
                dr.Item("GAS_ATTD_GRD2_PRICE") = DBNull.Value
                dr.Item("GAS_ATTD_GRD3_PRICE") = DBNull.Value
                dr.Item("DSL_ATTD_GRD1_PRICE") = DBNull.Value
                dr.Item("DSL_SELF_GRD1_PRICE") = 0
                dr.Item("HOURS_OPEN_SAT") = 0
                dr.Item("HOURS_OPEN_SUN") = 0
                dr.Item("HOURS_OPEN_MON_FRI") = DBNull.Value
                dr.Item("GAS_SELF_GRD1_PRICE") = 0
                dr.Item("GAS_SELF_GRD2_PRICE") = 0
                dr.Item("GAS_SELF_GRD3_PRICE") = 0
                dr.Item("CST_PRICE_1") = 0
                dr.Item("CST_PRICE_2") = 0
                dr.Item("CST_PRICE_3") = 0

                dr2 = dt2.Rows(0)
                'Fill the Combobox tabComboDORVANEX
                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")
                'fill combobox tabComboDORVANEX with the right DORVANEX
                Fill_Form()
                ' The print dialog opens once for every outlet. PrintDocument2's handler moves
                ' IprintAll through dtPrintAll, and this loop never resets IprintAll.
                If PrintDialog2.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    PrintDocument2.Print()
                End If
                ' This gives the previous job five seconds before the next outlet is loaded.
                Delay(5)
            Next
        End If
    End Sub


    Public Sub Delay(dblSecs As Double)
        Dim dblWaitTil As Date
        ' The deadline is dblSecs plus a tiny fixed extra from now, so Delay(5) waits just over
        ' five seconds.
        dblWaitTil = Now.AddSeconds(1.1574074074074073E-05).AddSeconds(dblSecs)
        ' This loop keeps running until the deadline passes. DoEvents lets the form repaint and
        ' lets other handlers, clicks included, run during the wait.
        Do Until Now > dblWaitTil
            Application.DoEvents() 'Allow windows messages to be processed
        Loop
    End Sub


    Private Sub PrintAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllToolStripMenuItem.Click
        '******************************************************
        ' ----------------- IMPRIMIR REALMENTE - PRINT REALLY
        '            All the Estaciones

        formEmpty = False
        ' The page handler starts at the first row and moves one row forward per page.
        IprintAll = 0
        dtPrintAll = BD.QueryView("Select OUTL_ID from OUTL")
        ' PrintDocument2 reloads each page through setForm_With_Overrides rather than setForm.
        If PrintDialog2.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDocument2.Print()
        End If
        ' The message appears even when the dialog is cancelled.
        MsgBox("Printed...")
    End Sub

    Private Sub PrintAllASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintSelected_TS_MenuItem.Click
        '******************************************************
        ' ----------------- IMPRIMIR REALMENTE - PRINT REALLY
        '            All in AREA (mysql prologue)

        formEmpty = False
        IprintAll = 0
        dtPrintAll = BD.QueryView("Select * From OUTL")
        ' This default query is only a suggestion that the user can edit.
        Dim myWup = "SELECT OUTL_ID from OUTL where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=25930), point( LATY_NUM, LONX_NUM));"
        Dim whereUp As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Query to select range to be printed:", myWup)

        ' Whatever query the user returns replaces the earlier full table. Column 0 of each row
        ' must be an outlet id, because the page handler builds its query from it.
        dtPrintAll = BD.QueryView(whereUp)
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

        MsgBox("Printed...")
    End Sub

    Private Sub PrintAllEmptyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click
        '******************************************************
        ' ----------------- IMPRIMIR REALMENTE - PRINT REALLY
        '            All The Empty Estaciones

        formEmpty = True
        IprintAll = 0
        ' Limit 1 gives a single row, so this job prints one page.
        dtPrintAll = BD.QueryView("Select * From OUTL Limit 1;")
        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
        MsgBox("Printed...")
    End Sub

    Private Sub PrintDocument2_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' The form background is white while the panel is captured and goes back to WhiteSmoke
        ' afterwards.
        Me.BackColor = Color.White
        ' Each page event loads one row and then moves forward. With three rows, the first call
        ' loads row 0 and sets IprintAll to 1 with more pages to come. The second loads row 1 and
        ' sets it to 2. The third loads row 2 and sets it to 3, so HasMorePages is False and three
        ' pages print. With no rows, nothing is loaded and one page shows the panel unchanged.
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                ' With formEmpty set, the query returns only an empty outl_id for the matching
                ' outlet.
                setForm_With_Overrides("SELECT '' as outl_id from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            Else
                setForm_With_Overrides("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            End If
            IprintAll += 1
        End If
        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        With Panel1
            'printing code
            Dim myBitmap As New Bitmap(.ClientRectangle.Width, .ClientRectangle.Height)
            Panel1.DrawToBitmap(myBitmap, Panel1.ClientRectangle)

            e.Graphics.DrawImage(myBitmap, 20, 20)
            myBitmap.Dispose()

        End With
        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        ' This works like the PrintDocument2 handler, but it reloads through setForm instead.
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                ' With formEmpty set, the query returns empty outl_id and Outl_Name values.
                setForm("SELECT '' as outl_id, '' as Outl_Name from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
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

        With Panel1
            'printing code
            Dim myBitmap As New Bitmap(.ClientRectangle.Width, .ClientRectangle.Height)
            Panel1.DrawToBitmap(myBitmap, Panel1.ClientRectangle)

            e.Graphics.DrawImage(myBitmap, 20, 20)
            myBitmap.Dispose()

        End With
        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintBlankFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintBlankFormToolStripMenuItem.Click
        ' Setting formEmpty here decides the branch just below, and it also affects
        ' PrintDocument1's page handler.
        formEmpty = True
        'printing the blank form only
        If formEmpty Then
            Fill_Form_Empty()
            ' Clearing the photo keeps the previous outlet's picture off the blank form.
            PictureBox3.Image = Nothing
        Else
            Fill_Form()
        End If
        IprintAll = 0
        ' Limit 0 returns no rows, so PrintDocument1's handler loads nothing and prints exactly
        ' one page of the panel as it was just blanked.
        dtPrintAll = BD.QueryView("SELECT 0 as aa from OUTL order by outl_id desc limit 0")
        ' This radio is unchecked explicitly before printing.
        RadioButtonDORVANEX10.Checked = False
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()

        End If

    End Sub


End Class
