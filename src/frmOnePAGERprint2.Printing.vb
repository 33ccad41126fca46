' Prints a form panel that shows one OUTL row, and copies that panel to the clipboard.
' Fill_Form_Empty copies values from the dr row into the panel's controls. The print menu handlers
' set the shared dtPrintAll list, the IprintAll index and the formEmpty flag before calling
' PrintDocument1.Print. PrintPage then moves one row forward per page, reloads the panel through
' setForm and draws a bitmap of the panel. PrintAll instead runs its own loop and sends one print
' job per outlet, with a pause between jobs.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient


Partial Public Class frmOnePAGERprint2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each control's Tag names a column of dr. A field whose dr value differs from its dr2 value
    ''' gets dr2's value as its tooltip and is colored Chocolate. A failed lookup blanks or unchecks
    ''' only that control, so the rest of the form still fills.
    ''' </summary>
    Private Sub Fill_Form_Empty()

        Try
            'Controles
            For Each ctrl In Panel1.Controls
                If TypeOf ctrl Is TextBox Then
                    Try
                        ' A tag such as "#P1_Vol" has its leading "#" dropped, so the column read
                        ' is P1_Vol.
                        If Microsoft.VisualBasic.Left(ctrl.Tag, 1) = "#" Then
                            ctrl.text = Class1.NZ(dr(Microsoft.VisualBasic.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), "")
                            ' The values are compared with NZ defaulting to 0 but displayed with
                            ' NZ defaulting to "", so a null column shows as empty text.
                            If Class1.NZ(dr(Microsoft.VisualBasic.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0) <> Class1.NZ(dr2(Microsoft.VisualBasic.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0) Then
                                ToolTip1.SetToolTip(ctrl, Class1.NZ(dr2(Microsoft.VisualBasic.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0))
                                ctrl.ForeColor = Color.Chocolate
                            End If

                        Else
                            ctrl.Text = Class1.NZ(dr(ctrl.Tag), "")
                            If Class1.NZ(dr(ctrl.Tag), 0) <> Class1.NZ(dr2(ctrl.Tag), 0) Then
                                ToolTip1.SetToolTip(ctrl, Class1.NZ(dr2(ctrl.Tag), ""))
                                ctrl.ForeColor = Color.Chocolate
                            End If
                        End If

                    Catch ex As Exception
                        ctrl.Text = ""
                    End Try
                ElseIf TypeOf ctrl Is GroupBox Then
                    For Each item In ctrl.Controls
                        If TypeOf item Is RadioButtonDORVANEX Then
                            Try

                                ' Only the radio button whose Tag equals the stored column value
                                ' is checked. For example, a stored 2 checks the button tagged 2
                                ' and leaves its siblings alone.
                                radioDORVANEX = item
                                If radioDORVANEX.BCGfield.Length > 0 Then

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

                ElseIf TypeOf ctrl Is CheckBox Then
                    myCheckbox = CType(ctrl, CheckBox)
                    Try
                        ' Only a stored value of exactly 1 checks the box. A null value, through
                        ' NZ, becomes 0 and unchecks it.
                        If Class1.NZ(dr(myCheckbox.Tag), 0) = 1 Then
                            myCheckbox.CheckState = CheckState.Checked
                        Else
                            myCheckbox.CheckState = CheckState.Unchecked
                        End If
                        If Class1.NZ(dr(myCheckbox.Tag), 0) <> Class1.NZ(dr2(myCheckbox.Tag), 0) Then
                            ToolTip1.SetToolTip(myCheckbox, Class1.NZ(dr2(ctrl.Tag), ""))
                            myCheckbox.ForeColor = Color.Chocolate
                        End If
                    Catch ex As Exception
                        myCheckbox.CheckState = CheckState.Unchecked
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
            ' An empty table makes PrintPage skip loading any row and report no more pages, so the
            ' panel prints once exactly as it is shown.
            dtPrintAll = New DataTable
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        dtPrintAll = New DataTable
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub
    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' The dialog starts from the current defaults, and its changes are kept only when the user
        ' confirms with OK.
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
        IS_THIS_A_TACTIC = False
    End Sub

    ''' <summary>
    ''' Copies a snapshot of the whole panel, including its child controls, as a bitmap.
    ''' </summary>
    Private Sub CopyClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyClipboardToolStripMenuItem.Click
        ' Get the size of the main panel
        Dim controlWidth As Integer = Panel1.Size.Width
        Dim controlHeight As Integer = Panel1.Size.Height

        ' Create a bitmap with a matching size
        Dim controlBitmap As New Bitmap(controlWidth, controlHeight)
        Dim currentX As Integer = 0
        Dim currentY As Integer = 0
        Dim captureWidth As Integer = 100
        Dim captureHeight As Integer = 100

        ' Draw the main panel control (with its contents) to the bitmap
        Panel1.DrawToBitmap(controlBitmap, Panel1.ClientRectangle)

        ' Add the bitmap to the clipboard
        Clipboard.SetDataObject(controlBitmap, True)
        controlBitmap.Dispose()
    End Sub

    Private Sub PrintAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllToolStripMenuItem.Click
        ' Margins are in hundredths of an inch, so 10 is a tenth of an inch on each side.
        Dim margins As New Margins(10, 10, 10, 10)

        PrintDocument1.DefaultPageSettings.Margins = margins
        PrintDocument1.DefaultPageSettings.Landscape = False
        PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True
        ' Falls back to Estacion when no outlet id is set. When neither is positive, a message is
        ' shown but the loop still runs.
        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If
        Me.Text = "Atributos de la Estación - " & myOutlID
        Dim outlIdQuery As String = "Select OUTL_ID From OUTL"
        Dim dtOutl As DataTable = BD.queryDataTable(outlIdQuery)
        If dtOutl.Rows.Count > 0 Then
            ' Reads rows 0 to 3, or fewer when OUTL returns fewer rows.
            For i As Integer = 0 To Math.Min(3, dtOutl.Rows.Count - 1)
                dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & dtOutl.Rows(i).Item(0))
                ' dt2 points to the same DataTable as dt, so dr2 is the same row as dr, and the
                ' zeroed columns below appear in both.
                dt2 = dt
                ' This assumes the query returns at least one row for the id.
                dr = dt.Rows(0)

                ' Volumes, prices and opening hours are overwritten with 0 in memory before the
                ' form is filled.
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
                ' The lookup list picks the column named by Utilities.Language, and uses CODE_NAME
                ' when that column is empty. It is loaded before Fill_Form runs.
                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")
                Fill_Form()
                PrintDocument1.Print()
                ' Pauses between print jobs while still pumping window messages.
                Delay(5.0)
            Next

        End If

    End Sub
    ''' <summary>
    ''' Busy-waits while calling DoEvents, so the form stays responsive. Delay(5.0) returns once Now
    ''' is past roughly five seconds from the call.
    ''' </summary>
    Sub Delay(ByVal dblSecs As Double)
        ' 1/(60*60*24) = 1/86400, which is about 0.0000116. The value is added as seconds, so it
        ' barely changes the wait.
        Const OneSec As Double = 1.0# / (60.0# * 60.0# * 24.0#)
        Dim dblWaitTil As Date
        Now.AddSeconds(OneSec)
        dblWaitTil = Now.AddSeconds(OneSec).AddSeconds(dblSecs)
        Do Until Now > dblWaitTil
            Application.DoEvents()
        Loop
    End Sub
    Private Sub PrintAllASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllASToolStripMenuItem.Click
        ' Full data pages, one per outlet in region 'Troncal 40', with the highest id printed
        ' first.
        formEmpty = False
        IprintAll = 0
        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL where region like 'Troncal 40' order by outl_id desc")

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub

    Private Sub PrintAllEmptyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click

        ' This will Print All new Stations Without Information
        formEmpty = True
        IprintAll = 0
        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL where zona_id=2 order by zona_id, outl_id ")

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The background is white only while the bitmap is captured, so a panel that inherits the
        ' form's color prints on white. It is restored to WhiteSmoke after drawing.
        Me.BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                ' Selects a zero ID and empty id and name for the outlet, so the page comes out
                ' blank. The comment box then receives labels padded with spaces, leaving room for
                ' handwritten entries.
                setForm("SELECT 0 as ID, '' as outl_id, '' as Outl_Name from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll).Item(0))
                txtcomme.Text = "Distancia:                                               Estacion anterior:                                                                            "
            Else
                setForm("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll).Item(0))
            End If
            ' IprintAll persists between PrintPage calls and marks the next row to print.
            IprintAll += 1
        End If

        ' With 3 rows, the index moves to 1, 2 and 3 over three pages. HasMorePages is True after
        ' the first two pages and False after the third.
        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        Dim objBitmap As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(objBitmap, Panel1.ClientRectangle)

        ' Draws the panel snapshot offset by 20 units from the top-left corner of the page's
        ' drawing area.
        e.Graphics.DrawImage(objBitmap, 20, 20)
        objBitmap.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub

End Class
