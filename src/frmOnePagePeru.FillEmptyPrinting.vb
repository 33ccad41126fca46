Imports System.Drawing.Printing
Partial Public Class frmOnePagePeru
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blanks every TextBox, every RadioButtonDORVANEX inside a GroupBox, and every CheckBox among
    ''' the direct children of Panel1. A control turns Chocolate, with dr2's value as its tooltip,
    ''' where its bound field differs between dr and dr2. When dr and dr2 are the same row, nothing
    ''' is marked.
    ''' </summary>
    Private Sub Fill_Form_Empty()
        Try
            For Each c As Object In Panel1.Controls
                If TypeOf (c) Is Windows.Forms.TextBox Then
                    Try
                        ' A leading # means the column name is the rest of the Tag, so
                        ' "#CNG_PRICE" reads CNG_PRICE. Any other Tag is the column name as it
                        ' stands.
                        If Microsoft.VisualBasic.Left(c.Tag, 1) = "#" Then

                            c.Text = ""
                            If NZ(dr(Microsoft.VisualBasic.Right(c.Tag, Len(c.Tag) - 1)), 0) <> NZ(dr2(Microsoft.VisualBasic.Right(c.Tag, Len(c.Tag) - 1)), 0) Then
                                ToolTip1.SetToolTip(c, NZ(dr2(Microsoft.VisualBasic.Right(c.Tag, Len(c.Tag) - 1)), 0))
                                c.ForeColor = Color.Chocolate

                            End If
                        Else
                            c.Text = ""

                            If NZ(dr(c.Tag), 0) <> NZ(dr2(c.Tag), 0) Then
                                ' CStr turns the NZ result into the string SetToolTip takes.
                                ToolTip1.SetToolTip(c, CStr(NZ(dr2(c.Tag), "")))
                                c.ForeColor = Color.Chocolate
                            End If
                        End If
                    Catch ex As Exception
                        ' A Tag that is not a column of dr makes the DataRow indexer throw, so the
                        ' box stays blank and the loop continues.
                        c.Text = ""
                    End Try

                ElseIf TypeOf (c) Is Windows.Forms.GroupBox Then

                    For Each x In c.Controls

                        If TypeOf (x) Is RadioButtonDORVANEX Then
                            Try
                                radioDORVANEX = x

                                ' Buttons with an empty BCGfield are skipped. Otherwise only the
                                ' button whose Tag equals the stored value is unchecked.
                                If radioDORVANEX.BCGfield.Length > 0 Then
                                    If NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                        radioDORVANEX.Checked = False

                                    End If

                                    If NZ(dr(radioDORVANEX.BCGfield), 0) <> NZ(dr2(radioDORVANEX.BCGfield), 0) Then
                                        ToolTip1.SetToolTip(radioDORVANEX, CStr(NZ(dr2(radioDORVANEX.BCGfield), "0")))
                                        radioDORVANEX.ForeColor = Color.Chocolate
                                    End If
                                End If
                            Catch ex As Exception
                                ' radioDORVANEX is the form-level field assigned above, so this
                                ' unchecks the button that failed.
                                radioDORVANEX.Checked = False
                            End Try

                        End If
                    Next

                ElseIf TypeOf (c) Is Windows.Forms.CheckBox Then
                    ' Form-level field, reused for each CheckBox in turn.
                    myCheckbox = c

                    Try

                        ' Both branches leave the box unchecked; the stored value matters only for
                        ' the difference check below.
                        If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                            myCheckbox.CheckState = CheckState.Unchecked
                        Else
                            myCheckbox.CheckState = CheckState.Unchecked
                        End If
                        If NZ(dr(myCheckbox.Tag), 0) <> NZ(dr2(myCheckbox.Tag), 0) Then
                            ToolTip1.SetToolTip(myCheckbox, CStr(NZ(dr2(c.Tag), "")))
                            myCheckbox.ForeColor = Color.Chocolate
                        End If
                    Catch ex As Exception
                        myCheckbox.CheckState = CheckState.Unchecked
                    End Try
                End If
            Next
            ' Needs OUTL_ID and Outl_Name columns in dr. A row lacking either throws, and the
            ' handler below shows the message after the controls are already blanked.
            Me.Text = "Atributos EDS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' Zero rows mean the page handlers load nothing and report no more pages, so the
            ' preview is one page of the panel as it is now.
            dtPrintAll = New DataTable
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        ' As with preview, prints the current panel as a single page through PrintDocument1.
        dtPrintAll = New DataTable

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.PrintDocument1.Print()
        End If

    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' The dialog starts from the document's current settings; only on OK are its settings
        ' assigned back.
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings

        Try
            If PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the flag read on load to choose the tactic path, so it is not left set after this
        ' form closes.
        IS_THIS_A_TACTIC = False
    End Sub

    Private Sub CopyClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyClipboardToolStripMenuItem.Click
        Dim mySize As System.Drawing.Size
        Dim X As Integer
        Dim Y As Integer
        Dim Width As Integer
        Dim Height As Integer
        Dim Img As Bitmap
        mySize = Panel1.Size
        Width = mySize.Width
        Height = mySize.Height
        Img = New Bitmap(Width, Height)

        X = 0
        Y = 100


        ' Panel1's client area is rendered into a bitmap sized from Panel1.Size. True keeps the
        ' image on the clipboard after the program exits.
        Panel1.DrawToBitmap(Img, Panel1.ClientRectangle)

        Clipboard.SetDataObject(Img, True)
        Img.Dispose()

    End Sub
    ''' <summary>
    ''' Walks every OUTL row. For each row it loads the row into the form-level dt, overrides
    ''' volumes, prices and hours, and fills the form. It then offers PrintDialog2 and pauses five
    ''' seconds. A missing store ID only shows a message, and the loop still runs.
    ''' </summary>
    Private Sub PrintAllToolStripMenuItemxx_Click()


        Dim PS As System.Drawing.Printing.Margins = New System.Drawing.Printing.Margins(10, 10, 10, 10)

        PrintDocument1.DefaultPageSettings.Margins = PS

        PrintDocument1.DefaultPageSettings.Landscape = False
        PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True
        If Not myOutlID > 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If

        Me.Text = "Atributos de la Estación - " & myOutlID

        ' Reset once, before the loop. PrintDocument2_PrintPage advances it through dtPrintAll on
        ' every page, carrying it over from one loop pass to the next.
        IprintAll = 0

        ' This local dt hides the form's dt field inside this method; Me.dt below reaches the
        ' field.
        Dim dt As DataTable   'Estaciones
        Dim mySQL As String

        mySQL = ("Select OUTL_ID From OUTL")

        dt = BD.queryDataTable(mySQL)
        Printing_ALL_Originals = False

        total_NUM_PAGS = dt.Rows.Count

        ' Ordered by zona_id, then outl_id, unlike the loop below, which follows the order of the
        ' first query.
        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL " & " order by zona_id, outl_id ")

        If dt.Rows.Count > 0 Then

            For i As Int32 = 0 To dt.Rows.Count - 1
                Dim mySQL3 As String
                mySQL3 = ("SELECT * from OUTL Where OUTL_ID= " & dt.Rows(i).Item(0))

                Me.dt = BD.queryDataTable(mySQL3)  'Nivel 1

                Me.Current_PAG = i

                ' The same table, so dr2 is the same row as dr and the overrides below apply to
                ' both.
                Me.dt2 = Me.dt
                dr = Me.dt.Rows(0) 'Datarow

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

                dr2 = dt2.Rows(0) 'Datarow

                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")

                Fill_Form()

                If PrintDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    Me.PrintDocument2.Print()

                End If

                ' Window messages keep being processed during the pause, so the form responds
                ' between rows.
                Delay(5)
            Next

        End If

    End Sub
    ''' <summary>
    ''' Busy-waits until the clock passes an end time, calling DoEvents on each pass. Event handlers
    ''' can therefore run inside any caller of Delay.
    ''' </summary>
    Public Sub Delay(dblSecs As Double)
        Const OneSec As Double = 1.1574074074074073E-05
        Dim dblWaitTil As Date
        Now.AddSeconds(OneSec)
        ' The wait ends one fixed small offset plus dblSecs after now. Delay(5) started at time t
        ' exits on the first pass after t + 5 seconds + the offset, and zero or a negative value
        ' exits almost at once.
        dblWaitTil = Now.AddSeconds(OneSec).AddSeconds(dblSecs)
        Do Until Now > dblWaitTil
            Application.DoEvents()
        Loop
    End Sub
    Private Sub PrintAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0


        ' One page for each OUTL_ID linked to this area in AREAS_OUTL, printed through
        ' PrintDocument2 and loaded through setForm_With_Overrides.
        dtPrintAll = BD.QueryView("Select OUTL_ID from AREAS_OUTL Where AREA_ID=25909")
        If PrintDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.PrintDocument2.Print()
        End If

    End Sub

    Private Sub PrintAllASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllASToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0


        ' A fixed list of eleven OUTL_IDs, in outl_id order, printed through PrintDocument1.
        dtPrintAll = BD.QueryView("Select OUTL_ID from OUTL Where outl_id in (940,941,942,943,944,945,946,947,710,948,949) order by outl_id")
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.PrintDocument1.Print()
        End If

    End Sub

    Private Sub PrintAllEmptyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click
        formEmpty = True
        IprintAll = 0

        ' One row gives exactly one page. With formEmpty True, the page handler loads only blank
        ' outl_id and Outl_Name values for it.
        dtPrintAll = BD.QueryView("SELECT  outl_id from OUTL " & "limit 1 ")
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.PrintDocument1.Print()
        End If

    End Sub

    ''' <summary>
    ''' Runs once per page. While rows remain, it loads row IprintAll into the panel and advances
    ''' the cursor, then asks for another page if rows are left and draws Panel1 at 20,20. With two
    ''' rows, the first call loads row 0 and sets HasMorePages to True; the second loads row 1 and
    ''' sets it to False.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Me.BackColor = Color.White
        If Me.IprintAll < Me.dtPrintAll.Rows.Count Then
            If Me.formEmpty = True Then
                ' The empty variant selects only a blank outl_id column.
                setForm_With_Overrides("SELECT '' as outl_id from OUTL where outl_id=" & Me.dtPrintAll.Rows(IprintAll).Item(0))
            Else
                setForm_With_Overrides("SELECT * from OUTL where outl_id=" & Me.dtPrintAll.Rows(IprintAll).Item(0))
            End If
            Me.IprintAll += 1
        End If
        If Me.IprintAll < Me.dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        ' Sized to Panel1's client area; it is disposed once drawn onto the page.
        Dim img As Bitmap = New Bitmap(Me.Panel1.ClientRectangle.Width, Me.Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(img, Panel1.ClientRectangle)

        e.Graphics.DrawImage(img, 20, 20)
        img.Dispose()
        ' The form is white only while the panel is captured.
        Me.BackColor = Color.WhiteSmoke

    End Sub

    ''' <summary>
    ''' Same page loop as PrintDocument2_PrintPage, with rows loaded through setForm. With zero
    ''' rows, nothing is loaded and the current panel prints as one page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        If Me.IprintAll < Me.dtPrintAll.Rows.Count Then
            If Me.formEmpty = True Then
                setForm("SELECT '' as outl_id, '' as Outl_Name from OUTL where outl_id=" & Me.dtPrintAll.Rows(IprintAll).Item(0))
            Else
                setForm("SELECT * from OUTL where outl_id=" & Me.dtPrintAll.Rows(IprintAll).Item(0))
            End If
            Me.IprintAll += 1
        End If
        If Me.IprintAll < Me.dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        Dim img As Bitmap = New Bitmap(Me.Panel1.ClientRectangle.Width, Me.Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(img, Panel1.ClientRectangle)

        e.Graphics.DrawImage(img, 20, 20)
        img.Dispose()
        Me.BackColor = Color.WhiteSmoke

    End Sub

    Private Sub PrintSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintSelectedToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0
        Dim myMSG As String
        Dim mySQL As String
        mySQL = "Select OUTL.OUTL_ID From OUTL " & "Inner JOIN AREAS_OUTL On OUTL.OUTL_ID=AREAS_OUTL.OUTL_ID " & "INNER JOIN  AREAS ON AREAS.Area_ID=AREAS_OUTL.Area_ID  " & " WHERE AREAS.LEVEL2 LIKE ' LIMA'  ORDER BY Area_NAME, OUTL.OUTL_ID;"

        ' The default query is offered for editing. Whatever text comes back is run as the query,
        ' and the first column of each row is taken as the OUTL_ID to print.
        myMSG = DORVANEXInputBox.DORVANEXCollectDataInput1(("Query to select range to be printed:"), mySQL)

        dtPrintAll = BD.QueryView(myMSG)
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.PrintDocument1.Print()
        End If
        ' Shown once the dialog closes, whether the user printed or cancelled.
        MsgBox("Printed...")

    End Sub
    Private Sub BlankFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlankFormToolStripMenuItem.Click

        formEmpty = True
        If formEmpty = True Then

            ' Blanks the panel now. The zero-row dtPrintAll below then makes the page handler
            ' print this blank panel unchanged as a single page.
            Me.Fill_Form_Empty()
        Else
            Fill_Form()
        End If
        IprintAll = 0


        dtPrintAll = BD.QueryView("SELECT 0 as aa from OUTL limit 0")
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.PrintDocument1.Print()
        End If

    End Sub

End Class
