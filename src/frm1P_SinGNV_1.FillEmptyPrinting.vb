Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms
Partial Public Class frm1P_SinGNV_1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blanks Panel1's controls for an empty form but still marks fields where dr and dr2 differ,
    ''' using the same Tag-to-column scheme as Fill_Form. An exception outside the per-control
    ''' handlers ends the pass with a message box.
    ''' </summary>
    Private Sub Fill_Form_Empty()
        Try
            For Each MyControl In Panel1.Controls
                If TypeOf MyControl Is TextBox Then
                    Try

                        ' A Tag starting with "#" names a numeric column, and the column is the
                        ' Tag minus its first character, so "#P1_Vol" reads P1_Vol. The box is
                        ' cleared either way; only the tooltip and colour reflect the data.
                        If Microsoft.VisualBasic.Left(MyControl.Tag, 1) = "#" Then
                            MyControl.Text = ""
                            If NZ(dr(Microsoft.VisualBasic.Right(MyControl.Tag, Microsoft.VisualBasic.Len(MyControl.Tag) - 1)), 0) <> NZ(dr2(Microsoft.VisualBasic.Right(MyControl.Tag, Microsoft.VisualBasic.Len(MyControl.Tag) - 1)), 0) Then
                                ' The tooltip shows dr2's value, with null shown as 0 here but as
                                ' an empty string for plain Tags below.
                                ToolTip1.SetToolTip(MyControl, NZ(dr2(Microsoft.VisualBasic.Right(MyControl.Tag, Microsoft.VisualBasic.Len(MyControl.Tag) - 1)), 0))
                                MyControl.ForeColor = Color.Chocolate
                            End If
                        Else
                            MyControl.Text = ""
                            Dim ctrlValue = NZ(dr.Item(MyControl.Tag), 0)

                            If ctrlValue <> NZ(dr2.Item(MyControl.Tag), 0) Then
                                ToolTip1.SetToolTip(MyControl, NZ(dr2.Item(MyControl.Tag), ""))
                                MyControl.ForeColor = Color.Chocolate
                            End If
                        End If

                    Catch ex As Exception
                        ' A Tag that names no column throws inside this handler, so that box is
                        ' simply blanked and the loop goes on.
                        MyControl.Text = ""
                    End Try

                ElseIf TypeOf MyControl Is GroupBox Then
                    ' Only radio buttons directly inside a GroupBox are visited; containers nested
                    ' deeper are not searched.
                    For Each Mycontrol2 In MyControl.Controls
                        If TypeOf Mycontrol2 Is RadioButtonDORVANEX Then
                            Try
                                radioDORVANEX = Mycontrol2
                                If radioDORVANEX.BCGfield.Length > 0 Then
                                    ' The button whose Tag equals the field value is unchecked,
                                    ' removing the stored selection. Buttons that don't match keep
                                    ' whatever state they had.
                                    If NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                        radioDORVANEX.Checked = False
                                    End If
                                End If
                            Catch ex As Exception
                                radioDORVANEX.Checked = False
                            End Try
                        End If
                    Next

                ElseIf TypeOf MyControl Is CheckBox Then
                    myCheckbox = MyControl
                    Try
                        ' Both outcomes leave the box unchecked, and a missing column does the
                        ' same through the catch, so every direct CheckBox ends unchecked.
                        If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                            myCheckbox.CheckState = CheckState.Unchecked
                        Else

                            myCheckbox.CheckState = CheckState.Unchecked

                        End If
                    Catch ex As Exception
                        myCheckbox.CheckState = CheckState.Unchecked
                    End Try
                End If
            Next

            ' The title needs OUTL_ID and Outl_Name in dr. If either column is absent, the outer
            ' catch shows the error after the controls have already been blanked.
            Me.Text = "Atributos EDS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try

            ' An empty table has zero rows, so the PrintPage handlers load no store and the
            ' preview shows Panel1 as it currently stands, on a single page.
            dtPrintAll = New DataTable

            PrintPreviewDialog1.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#Region "PRINT PREVIEW_PRINT_ COMMANDS"
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click

        ' As with preview, zero rows means PrintDocument1 prints the form as currently filled,
        ' once.
        dtPrintAll = New DataTable


        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            With PrintDocument1
                ' Output goes to a file, as the printer settings direct, instead of straight to
                ' the device.
                .PrinterSettings.PrintToFile = True

                ' Uses the last entry of the printer's reported resolution list for the page.
                .DefaultPageSettings.PrinterResolution = .PrinterSettings.PrinterResolutions(.PrinterSettings.PrinterResolutions.Count - 1)
                .Print()
            End With

        End If

    End Sub
    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        With PageSetupDialog1
            ' The dialog edits the document's current settings, and the OK branch below copies
            ' them back, so Cancel keeps the previous margins and orientation.
            .PageSettings = PrintDocument1.DefaultPageSettings

        End With
        Try
            If PageSetupDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the tactic flag on close, so code that reads it afterwards sees the non-tactic
        ' state.
        IS_THIS_A_TACTIC = False

    End Sub

    Private Sub CopyClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyClipboardToolStripMenuItem.Click

        Dim myScreenSize As Size = Panel1.Size
        Dim MyWidth As Integer = myScreenSize.Width
        Dim MyHeight As Integer = myScreenSize.Height

        ' The capture covers Panel1's client rectangle at its on-screen pixel size.
        Dim b As New Bitmap(MyWidth, MyHeight)
        Dim x As Integer = 0
        Dim y As Integer = 100

        With Panel1
            .DrawToBitmap(b, .ClientRectangle)

        End With

        ' Passing True asks the clipboard to keep the data after the application exits.
        Clipboard.SetDataObject(b, True)
        b.Dispose()

    End Sub
#Region "PRINT ALL"
    ''' <summary>
    ''' Walks every store in OUTL one at a time. Each row is reloaded, some fields are overwritten
    ''' in memory (volumes and self-serve prices set to 0, others set to null), the form is
    ''' refilled, a print dialog is shown for that store, and then there is a five-second pause.
    ''' </summary>
    Private Sub PrintAllToolStripMenuItemxx_Click()
        Dim myMargins As New System.Drawing.Printing.Margins(10, 10, 10, 10)


        PrintDocument1.DefaultPageSettings.Margins = myMargins
        PrintDocument1.DefaultPageSettings.Landscape = False

        PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True

        ' Falls back to Estacion when myOutlID is not positive. With neither positive, only a
        ' message is shown and the title gets the non-positive ID.
        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If

        End If
        Me.Text = "Atributos de la Estación - " & myOutlID
        IprintAll = 0
        Dim dtTotal_Pages As DataTable

        dtTotal_Pages = BD.queryDataTable("Select OUTL_ID From OUTL")

        Printing_ALL_Originals = False
        ' total_NUM_PAGS counts the unordered ID list that the loop walks, while dtPrintAll holds
        ' the same IDs ordered by zone.
        total_NUM_PAGS = dtTotal_Pages.Rows.Count
        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL  order by zona_id, outl_id ")

        If dtTotal_Pages.Rows.Count > 0 Then

            For i = 0 To (dtTotal_Pages.Rows.Count - 1)

                dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & dtTotal_Pages.Rows(i).Item(0))
                Current_PAG = i
                dt2 = dt
                ' Rows(0) assumes the ID still exists. The assignments below change only the
                ' in-memory DataRow.
                dr = dt.Rows(0)
                dr.Item("P1_Vol") = 0
                dr.Item("P2_Vol") = 0
                dr.Item("P3_Vol") = 0
                dr.Item("P4_Vol") = 0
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

                ' dr2 comes from the same table as dr, so both see the overwritten values and no
                ' field is marked as different.
                dr2 = dt2.Rows(0)
                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & ZALLALIA.Utilities.Language & " = '',CODE_NAME," & ZALLALIA.Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")

                Fill_Form()


                If PrintDialog2.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    PrintDocument2.Print()

                End If

                ' Waits five seconds between stores while the UI keeps pumping messages.
                Delay(5)

            Next
        End If

    End Sub

    ''' <summary>
    ''' Spins until the clock passes the end time, calling DoEvents on each pass so the form
    ''' repaints and handles input. A zero or negative value returns almost at once.
    ''' </summary>
    Sub Delay(ByVal dblSecs As Double)
        Dim endtm As Date
        Now.AddSeconds(1.1574074074074073E-05)
        endtm = Now.AddSeconds(1.1574074074074073E-05).AddSeconds(dblSecs)
        Do Until Now > endtm
            Application.DoEvents()
        Loop
    End Sub


    ''' <summary>
    ''' Queues all store IDs, unordered, for PrintDocument2, whose PrintPage handler loads one store
    ''' per page starting from index 0.
    ''' </summary>
    Private Sub PrintAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0
        dtPrintAll = BD.QueryView("Select OUTL_ID from OUTL")

        If PrintDialog2.ShowDialog = DialogResult.OK Then
            PrintDocument2.Print()
        End If
        MsgBox("Printed...")
    End Sub
    Private Sub PrintAllASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintSelected_TS_MenuItem.Click
        formEmpty = False
        IprintAll = 0
        dtPrintAll = BD.QueryView("Select * From OUTL")

        ' The input box is prefilled with a query for outlet IDs whose point lies inside area
        ' 2620's bounds, at most 150 rows. Whatever query the user confirms replaces dtPrintAll,
        ' and its first column is read as the outlet ID on each page.
        Dim mySQL As String = "Select OUTL_ID  From OUTL Where ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=2620), point( LATY_NUM, LONX_NUM)) Limit 0, 150"

        Dim myQuery As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Query to select range to be printed:", mySQL)

        dtPrintAll = BD.QueryView(myQuery)

        Dim myMargins As New System.Drawing.Printing.Margins(10, 10, 10, 10)

        With PrintDialog1
            .AllowSomePages = True
            .ShowHelp = True
        End With
        With PrintDocument1.DefaultPageSettings

            .Margins = myMargins
            .Landscape = False

            With .PrinterSettings
                .FromPage = 0
                .ToPage = 10
                .MaximumPage = 170
                .DefaultPageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages
            End With
        End With

        ThisPage = 0
        LastPage = 10
        Try

            With Me.PrintDialog1

                'prepare the printer settings for the dialog
                'Or the result will be lost inside the dialog?
                'or if the user select A printer - some may be incapable of landscape and a or such
                'you get a wrong or you lose the setting you want.
                .AllowPrintToFile = True
                .AllowSelection = True
                .AllowSomePages = True
                .Document = Me.PrintDocument1

                With .PrinterSettings
                    ' Offers pages 1 to 100 in the dialog. The PrintPage handler below does not
                    ' read FromPage or ToPage; it stops when dtPrintAll's rows run out.
                    .PrintRange = PrintRange.SomePages
                    .FromPage = 1
                    .ToPage = 100
                    .MinimumPage = 1
                    .MaximumPage = 100
                End With


                If (.ShowDialog() = DialogResult.OK) Then
                    Me.PrintDocument1.Print()
                End If


            End With


        Catch ex As Exception
            MsgBox(ex.Message)
            ' Returns before the "Printed..." message when printing throws.
            Exit Sub
        End Try

        MsgBox("Printed...")
    End Sub

    Private Sub PrintAllEmptyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click
        formEmpty = True
        IprintAll = 0
        ' One row only, so a single page. With formEmpty set, the handler queries just outl_id and
        ' OUTL_NAME for that row.
        dtPrintAll = BD.QueryView("Select * From OUTL Limit 1;")

        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.Print()
        End If
        MsgBox("Printed...")
    End Sub
    ''' <summary>
    ''' Runs once per page. It loads the row at IprintAll if any remain, advances the index, then
    ''' reports whether more rows follow. With three rows, pages one and two set HasMorePages True;
    ''' page three loads the last row, makes IprintAll 3 and sets it False.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' The form is white while Panel1 is captured and WhiteSmoke again afterwards, so a panel
        ' taking its colour from the form prints on white.
        Me.BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                ' With formEmpty set, the query selects an empty string named outl_id, so the form
                ' is filled from a row holding only that column.
                setForm_With_Overrides("SELECT '' as outl_id from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll).Item(0))
            Else
                setForm_With_Overrides("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll).Item(0))
            End If

            IprintAll += 1
        End If

        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        Dim MybitMap As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(MybitMap, Panel1.ClientRectangle)

        ' The panel image is drawn 20 units in from the page's top-left corner, in the page's
        ' graphics units, without scaling to fit the page.
        e.Graphics.DrawImage(MybitMap, 20, 20)
        MybitMap.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        ' When dtPrintAll has no rows, nothing is loaded and HasMorePages is False, so exactly one
        ' page of Panel1 as it stands is printed.
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                setForm("SELECT outl_id, OUTL_NAME from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll).Item(0))
            Else
                setForm("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll).Item(0))
            End If

            IprintAll += 1
        End If

        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        Dim MybitMap As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(MybitMap, Panel1.ClientRectangle)

        e.Graphics.DrawImage(MybitMap, 20, 20)
        MybitMap.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub
    Private Sub PrintBlankFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintBlankFormToolStripMenuItem.Click
        formEmpty = True
        If formEmpty Then
            Fill_Form_Empty()
            ' The photo is removed so the blank form prints without the previous store's picture.
            PictureBox3.Image = Nothing
        Else
            Fill_Form()

        End If


        IprintAll = 0
        ' LIMIT 0 yields no rows, so PrintDocument1 prints the blanked panel as a single page.
        dtPrintAll = BD.QueryView("SELECT 0 as aa from OUTL order by outl_id desc limit 0")

        ' This one radio button is cleared by name right before printing.
        RadioButtonDORVANEX10.Checked = False
        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub
#End Region

End Class
