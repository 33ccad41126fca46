Imports System.Data.OleDb
Imports MySql.Data.Types

Partial Public Class frmOnePageNicaragua20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by PrintAllToolStripMenuItemxx_Click. total_NUM_PAGS holds the number of OUTL rows
    ''' it loops over, and Current_PAG the index of the row being filled.
    ''' </summary>
    Private total_NUM_PAGS As Integer
    Private Current_PAG As Integer
    ''' <summary>
    ''' Cursor into dtPrintAll. Each print menu handler resets it to 0, and each PrintPage call
    ''' loads row IprintAll and then adds 1, so it counts the rows already placed on pages.
    ''' </summary>
    Private IprintAll As Integer
    ''' <summary>
    ''' The first column of each row holds the OUTL_ID for one page. An empty table makes the page
    ''' handlers print the panel as it stands, on a single page.
    ''' </summary>
    Private dtPrintAll As DataTable

    ''' <summary>
    ''' Blanks every TextBox, every RadioButtonDORVANEX inside a GroupBox, and every CheckBox among
    ''' the direct children of Panel1 and Panel3. A control turns Chocolate, with dr2's value as its
    ''' tooltip, where its field differs between dr and dr2. In the tactic path of Load, dr is the
    ''' OUTL_TAC row and dr2 the OUTL row, so the tooltip shows the base value. Where dt2 is dt, the
    ''' two rows are one and nothing is marked.
    ''' </summary>
    Private Sub Fill_Form_Empty()
        Try
            For Each ctrl As Object In Panel1.Controls.Cast(Of Control).Concat(Panel3.Controls.Cast(Of Control))
                If TypeOf ctrl Is TextBox Then
                    Try
                        ' A Tag starting with # names its field after the #, so Tag "#P1_Vol"
                        ' reads column P1_Vol. A Tag without # is used as the column name
                        ' unchanged.
                        If Strings.Left(ctrl.Tag, 1) = "#" Then
                            ctrl.Text = ""
                            If NZ(dr(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0) Then
                                ToolTip1.SetToolTip(ctrl, NZ(dr2(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0))
                                ctrl.ForeColor = Color.Chocolate
                            End If
                        Else
                            ctrl.Text = ""
                            If NZ(dr(ctrl.Tag), 0) <> NZ(dr2(ctrl.Tag), 0) Then
                                ToolTip1.SetToolTip(ctrl, NZ(dr2(ctrl.Tag), ""))
                                ctrl.ForeColor = Color.Chocolate
                            End If
                        End If

                    Catch ex As Exception
                        ' A Tag that is not a column of dr makes the DataRow indexer throw
                        ' ArgumentException, so the box stays blank and the loop goes on to the
                        ' next control.
                        ctrl.Text = ""
                    End Try
                ElseIf TypeOf ctrl Is GroupBox Then
                    For Each rBtn As Object In ctrl.Controls
                        If TypeOf rBtn Is RadioButtonDORVANEX Then
                            Try
                                radioDORVANEX = rBtn
                                ' An empty BCGfield leaves the button alone. Otherwise only the
                                ' button whose Tag equals the stored value is unchecked.
                                If radioDORVANEX.BCGfield.Length > 0 Then
                                    If NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                        radioDORVANEX.Checked = False
                                    End If
                                    If NZ(dr(radioDORVANEX.BCGfield), 0) <> NZ(dr2(radioDORVANEX.BCGfield), 0) Then
                                        ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2(radioDORVANEX.BCGfield), "0"))
                                        radioDORVANEX.ForeColor = Color.Chocolate
                                    End If
                                End If
                            Catch ex As Exception
                                ' radioDORVANEX is the form-level field assigned above, so this
                                ' unchecks the button whose lookup failed.
                                radioDORVANEX.Checked = False
                            End Try
                        End If
                    Next
                ElseIf TypeOf ctrl Is CheckBox Then
                    ' myCheckbox is a form-level field, reused for each CheckBox in turn.
                    myCheckbox = ctrl
                    Try
                        ' Whatever the stored value, the box ends unchecked; only the difference
                        ' check below depends on the data.
                        If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                            myCheckbox.CheckState = CheckState.Unchecked
                        Else
                            myCheckbox.CheckState = CheckState.Unchecked
                        End If
                        If NZ(dr(myCheckbox.Tag), 0) <> NZ(dr2(myCheckbox.Tag), 0) Then
                            ToolTip1.SetToolTip(myCheckbox, NZ(dr2(ctrl.Tag), ""))
                            myCheckbox.ForeColor = Color.Chocolate
                        End If
                    Catch ex As Exception
                        myCheckbox.CheckState = CheckState.Unchecked
                    End Try
                End If
            Next
            ' The title needs OUTL_ID and Outl_Name in dr. A row lacking either throws, and the
            ' outer handler shows the message after all controls are already blanked.
            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        Catch ex As Exception
            ' Reached by any error not caught per control; controls after the failing point keep
            ' their previous state.
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' An empty table gives the PrintPage handlers zero rows, so they load nothing and set
            ' HasMorePages to False. The preview is one page of the panel as currently shown.
            dtPrintAll = New DataTable
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        ' As with preview, zero rows give one page of the current panel, printed through
        ' PrintDocument1.
        dtPrintAll = New DataTable

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        With PageSetupDialog1
            ' The dialog starts from the document's current page settings; only on OK do its
            ' settings become the document's defaults.
            .PageSettings = Me.PrintDocument1.DefaultPageSettings
        End With
        Try
            If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the flag that Load reads to take the OUTL_TAC path, so it is not left set after
        ' this form closes.
        IS_THIS_A_TACTIC = False
    End Sub

    Private Sub CopyClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyClipboardToolStripMenuItem.Click
        With Me.Panel1.Size
            Dim Width As Integer = .Width
            Dim Height As Integer = .Height

            Dim bm As New Bitmap(Width, Height)
            Dim bounds As New Rectangle(0, 100, Width, Height)
            ' Panel1 is rendered off screen into the bitmap. Passing True to SetDataObject keeps
            ' the image on the clipboard after the program exits.
            Panel1.DrawToBitmap(bm, Panel1.ClientRectangle)
            Clipboard.SetDataObject(bm, True)
            bm.Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Loops over every OUTL row. For each row it loads the row, overrides the volume, price and
    ''' hours columns, and fills the form. It then offers PrintDialog2 and waits five seconds before
    ''' the next row. A missing store ID only shows a message, and the loop still runs.
    ''' </summary>
    Private Sub PrintAllToolStripMenuItemxx_Click()
        Dim myMargins As New System.Drawing.Printing.Margins(10, 10, 10, 10)
        Me.PrintDocument1.DefaultPageSettings.Margins = myMargins
        Me.PrintDocument1.DefaultPageSettings.Landscape = False
        Me.PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True

        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If


        Me.Text = "Atributos de la Estación - " & myOutlID

        ' Reset once, before the loop. PrintDocument2_PrintPage then advances it through
        ' dtPrintAll on each page it prints, carrying over from one loop pass to the next.
        Me.IprintAll = 0

        Dim dtOutl As DataTable = BD.queryDataTable("Select OUTL_ID From OUTL")

        Printing_ALL_Originals = False

        total_NUM_PAGS = dtOutl.Rows.Count

        ' dtPrintAll is ordered by zona_id, then outl_id, while the loop below walks dtOutl in the
        ' order the query returns.
        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL  order by zona_id, outl_id ")

        If dtOutl.Rows.Count > 0 Then
            For i = 0 To dtOutl.Rows.Count - 1
                dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & dtOutl.Rows.Item(i).Item(0))
                Current_PAG = i
                ' dt2 is the same table as dt, so the overrides below also land in dr2 and the two
                ' rows stay equal.
                dt2 = dt

                dr = dt.Rows.Item(0)
                ' Volumes, self-service gas prices, custom prices, the diesel self price and the
                ' weekend hours become 0. Attended prices and weekday hours become DBNull.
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

                dr2 = dt2.Rows.Item(0)
                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
                Fill_Form()
                If PrintDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
                    PrintDocument2.Print()
                End If
                ' Delay keeps processing window messages during the pause, so the form still
                ' responds between rows.
                Delay(5)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Busy-waits until the clock passes an end time, calling DoEvents on each pass. Other event
    ''' handlers can therefore run inside any caller of Delay.
    ''' </summary>
    Public Sub Delay(ByVal dblSecs As Double)
        Dim endTime As Date
        Dim startTime As Date
        startTime = Now
        startTime.AddSeconds(1.1574074074074073E-05)
        startTime = Now()
        ' The end time is the start plus a small fixed offset plus dblSecs, so Delay(5) started at
        ' time t returns on the first pass after t + 5 seconds + the offset. A zero or negative
        ' dblSecs returns almost at once.
        startTime = startTime.AddSeconds(1.1574074074074073E-05)
        endTime = startTime.AddSeconds(dblSecs)
        Do Until Now() > endTime
            System.Windows.Forms.Application.DoEvents()
        Loop
    End Sub

    Private Sub PrintAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0

        ' Prints one page for each OUTL_ID linked to this area in AREAS_OUTL, through
        ' PrintDocument2. Its handler loads each row through setForm_With_Overrides, so volumes
        ' and grade prices print blank.
        dtPrintAll = BD.QueryView("Select OUTL_ID from AREAS_OUTL Where AREA_ID=25909")
        If PrintDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument2.Print()
        End If

    End Sub

    Private Sub PrintAllASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllASToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0

        ' A fixed list of eleven OUTL_IDs, in outl_id order, printed through PrintDocument1 with
        ' their stored values.
        dtPrintAll = BD.QueryView("Select OUTL_ID from OUTL Where outl_id in (940,941,942,943,944,945,946,947,710,948,949) order by outl_id")
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If


    End Sub
    Private Sub PrintAllEmptyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click
        formEmpty = True
        IprintAll = 0

        ' One row gives one page. With formEmpty True, the PrintDocument1 handler loads a row
        ' holding only a blank outl_id and Outl_Name, so every other field lookup throws and each
        ' control is left blank or unchecked.
        dtPrintAll = BD.QueryView("SELECT  outl_id from OUTL limit 1 ")
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If


    End Sub
    ''' <summary>
    ''' Runs once per printed page. While rows remain, it loads row IprintAll into the panel and
    ''' advances the cursor. It then sets HasMorePages if rows are still left and draws Panel1 at
    ''' 20,20. With three rows, calls one to three load rows 0 to 2 and the third sets HasMorePages
    ''' to False.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' The form is white while Panel1 is captured and goes back to WhiteSmoke afterwards.
        Me.BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                ' The empty variant selects a blank outl_id alone, so the loaded row has no other
                ' column.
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

        ' Sized to Panel1's client area, and disposed once it is drawn onto the page.
        Dim newBmp As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(newBmp, Panel1.ClientRectangle)
        e.Graphics.DrawImage(newBmp, 20, 20)
        newBmp.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub
    ''' <summary>
    ''' Same page loop as PrintDocument2_PrintPage, but rows go through setForm, so values print as
    ''' stored unless formEmpty is set.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                ' The blank outl_id and Outl_Name columns keep the title line of Fill_Form_Empty
                ' from throwing while all other fields are absent.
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

        Dim newBmp As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(newBmp, Panel1.ClientRectangle)
        e.Graphics.DrawImage(newBmp, 20, 20)
        newBmp.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintSelectedToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0

        ' Offered to the user as a default. Whatever text comes back is run as the query, and the
        ' first column of each returned row is taken as the OUTL_ID to print.
        Dim SQL_Default As String = "Select OUTL.OUTL_ID From OUTL " +
                                    "Inner JOIN AREAS_OUTL On OUTL.OUTL_ID=AREAS_OUTL.OUTL_ID " +
                                    "INNER JOIN  AREAS ON AREAS.Area_ID=AREAS_OUTL.Area_ID " +
                                    "  WHERE AREAS.LEVEL2 LIKE ' LIMA' " +
                                    " ORDER BY Area_NAME, OUTL.OUTL_ID;"

        Dim AdminQRY As String = DORVANEXCollectDataInput1("Query to select range to be printed:", SQL_Default)
        dtPrintAll = BD.QueryView(AdminQRY)

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
        ' Shown once the dialog closes, whether the user printed or cancelled.
        MsgBox("Printed...")

    End Sub

    Private Sub BlankFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlankFormToolStripMenuItem.Click
        formEmpty = True
        ' Blanks the panel at once. The zero-row dtPrintAll then makes the page handler skip
        ' loading, so it prints this blank panel as one page.
        If formEmpty Then
            Fill_Form_Empty()
        Else
            Fill_Form()
        End If
        IprintAll = 0
        dtPrintAll = BD.QueryView("SELECT 0 as aa from OUTL limit 0")
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

End Class
