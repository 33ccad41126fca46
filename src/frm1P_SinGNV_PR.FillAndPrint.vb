Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Drawing.Printing
Partial Public Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the station view from the current dr and dr2 rows, then replaces the photo. Any
    ''' exception, such as a missing column or an unreadable image, is caught and shown in a message
    ''' box, and the rest of the method, including the title, is skipped.
    ''' </summary>
    Private Sub Fill_Form()
        Try
            ' Only Panel1's direct children and the children of its direct child panels are passed
            ' to fillControls; controls nested any deeper are not visited here.
            For Each ctl In Panel1.Controls
                If TypeOf ctl Is Panel Then
                    For Each c In ctl.Controls
                        fillControls(c)
                    Next
                Else
                    fillControls(ctl)
                End If
            Next

            ' The old image is disposed before either branch runs. If no photo is found
            ' afterwards, the picture box stays empty rather than keeping the previous station's
            ' photo.
            If PictureBox3.Image IsNot Nothing Then PictureBox3.Image.Dispose()
            PictureBox3.Image = Nothing

            ' ToLower makes the market match case-insensitive. Guatemala reads a local copy of the
            ' "L" photo; every other market downloads the "A" photo from Photos_Dir.
            If Market_Name.ToLower.Contains("guatemala") Then
                'mostrar la imagen guardada en el computador
                myOutlID = dr.Item("OUTL_ID")
                Dim DirX As String = ""
                If My.Computer.Name = "DEV-PC01" Then
                    DirX = "C:\DORVANEX\2017"
                Else
                    DirX = "X:\DORVANEX_AREA\Market 2017"
                End If
                ' The existence check builds the path from dr2's OUTL_ID, while the size checks
                ' below use myOutlID taken from dr. Both name the same file when dr and dr2 point
                ' at the same row.
                If (IO.File.Exists(DirX & "\Guatemala\L\" & dr2.Item("OUTL_ID") & "L.JPG")) = True Then
                    Dim Bitmap1 As Bitmap = Bitmap.FromFile(DirX & "\Guatemala\L\" & dr2.Item("OUTL_ID") & "L.JPG")
                    PictureBox3.SizeMode = PictureBoxSizeMode.Zoom
                    Dim X, width, height, tomarY, tomarX As Integer
                    tomarY = 0
                    tomarX = 0
                    ' The crop is chosen from the file's byte length. A 160,000-byte file is not
                    ' above 204800 but is above 153600, so an 800x300 area starting 250 pixels
                    ' down is kept. X is the vertical offset because it is passed as the
                    ' Rectangle's y.
                    If New IO.FileInfo(DirX & "\Guatemala\L\" & myOutlID & "L.JPG").Length > 300 * 1024 Then
                        X = 320
                        width = 900
                        height = 425
                    ElseIf New IO.FileInfo(DirX & "\Guatemala\L\" & myOutlID & "L.JPG").Length > 200 * 1024 Then
                        X = 290
                        width = 800
                        height = 325
                    ElseIf New IO.FileInfo(DirX & "\Guatemala\L\" & myOutlID & "L.JPG").Length > 150 * 1024 Then
                        X = 250
                        width = 800
                        height = 300
                    ElseIf New IO.FileInfo(DirX & "\Guatemala\L\" & myOutlID & "L.JPG").Length > 100 * 1024 Then
                        X = 210
                        width = 680
                        height = 260
                    Else
                        X = 200
                        width = 490
                        height = 240
                    End If
                    Dim croppedBitmap As Bitmap = New Bitmap(width, height)
                    Using g As Graphics = Graphics.FromImage(croppedBitmap)
                        Dim croppedRectangle As Rectangle = New Rectangle(tomarX, X, width, height)
                        Dim newRectangle As Rectangle = New Rectangle(0, 0, width, height)
                        g.DrawImage(Bitmap1, newRectangle, croppedRectangle, GraphicsUnit.Pixel)
                    End Using
                    PictureBox3.Image = croppedBitmap
                    ' Bitmap.FromFile keeps the file locked until the bitmap is disposed.
                    ' Disposing it after the crop has been drawn releases the file, and the
                    ' picture box keeps only the independent cropped copy.
                    Bitmap1.Dispose()
                    croppedBitmap = Nothing
                    Bitmap1 = Nothing
                End If
            Else
                myOutlID = dr.Item("OUTL_ID")
                If Web_Exist(Photos_Dir & myOutlID & "A.JPG") Then
                    Using wc As New System.Net.WebClient()
                        ' The MemoryStream is left open because GDI+ needs the source stream for
                        ' as long as a bitmap built from it is in use. Disposing the WebClient
                        ' does not affect the bitmap.
                        Dim Bitmap1 As Bitmap = New Bitmap(New IO.MemoryStream(wc.DownloadData(Photos_Dir & myOutlID & "A.JPG")))
                        PictureBox3.Image = Bitmap1
                    End Using
                    Refresh()
                Else
                    PictureBox3.Image = Nothing
                End If
            End If
            Text = "Atributos EDS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the form for printing. Checkboxes inside third-level panels are not simply cleared:
    ''' they are set from dr. dr must therefore still hold a row, or the exception is caught and
    ''' shown.
    ''' </summary>
    Private Sub Fill_Form_Empty()
        ' The two text box tags are reassigned on every call, FP_GAS for Mexico and LAT/LON
        ' otherwise. Label69 and Label76 are blanked in both cases.
        If Country_name = "MEXICO" Then
            Label69.Text = ""
            Label76.Text = ""
            TextBox45.Tag = "FP_GAS"
            TextBox46.Tag = "FP_GAS"
        Else
            TextBox45.Tag = "LAT"
            TextBox46.Tag = "LON"
            Label69.Text = ""
            Label76.Text = ""
        End If

        Try
            For Each ctl In Panel1.Controls
                If TypeOf ctl Is Panel Then
                    For Each c In ctl.Controls
                        If TypeOf c Is TextBox Then
                            c.Text = ""
                        ElseIf TypeOf c Is RadioButtonDORVANEX Then
                            radioDORVANEX = c
                            radioDORVANEX.Checked = False
                        ElseIf TypeOf c Is GroupBox Then
                            For Each rb In c.Controls
                                If TypeOf rb Is RadioButtonDORVANEX Then
                                    radioDORVANEX = rb
                                    radioDORVANEX.Checked = False
                                End If
                            Next
                        ElseIf TypeOf c Is Panel Then
                            For Each k In c.Controls
                                If TypeOf k Is TextBox Then
                                    k.Text = ""
                                ElseIf TypeOf k Is RadioButtonDORVANEX Then
                                    radioDORVANEX = k
                                    radioDORVANEX.Checked = False
                                ElseIf TypeOf k Is CheckBox Then
                                    myCheckbox = k
                                    ' The checkbox's Tag must name a column of dr. The box is
                                    ' checked only when that value comes out as 1; any other value
                                    ' leaves it unchecked.
                                    If Class1.NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                                        myCheckbox.CheckState = CheckState.Checked
                                    Else
                                        myCheckbox.CheckState = CheckState.Unchecked
                                    End If
                                End If
                            Next
                        End If
                    Next
                    ' This runs inside the loop over Panel1's children, so Panel8 and the two
                    ' checkboxes are cleared once for each nested panel. They are not cleared at
                    ' all when Panel1 has no child panel.
                    For Each c In Panel8.Controls
                        If TypeOf c Is TextBox Then
                            c.Text = ""
                        ElseIf TypeOf c Is RadioButtonDORVANEX Then
                            radioDORVANEX = c
                            radioDORVANEX.Checked = False
                        ElseIf TypeOf c Is CheckBox Then
                            c.checked = False
                        End If
                    Next
                    CheckBox21.Checked = False
                    CheckBox31.Checked = False
                ElseIf TypeOf ctl Is TextBox Then
                    ctl.Text = ""
                ElseIf TypeOf ctl Is RadioButtonDORVANEX Then
                    radioDORVANEX = ctl
                    radioDORVANEX.Checked = False
                ElseIf TypeOf ctl Is CheckBox Then
                    myCheckbox = ctl
                    myCheckbox.CheckState = CheckState.Unchecked
                ElseIf TypeOf ctl Is GroupBox Then
                    For Each c In ctl.Controls
                        If TypeOf c Is RadioButtonDORVANEX Then
                            radioDORVANEX = c
                            radioDORVANEX.Checked = False
                        ElseIf TypeOf ctl Is CheckBox Then
                            myCheckbox = ctl
                            myCheckbox.CheckState = CheckState.Unchecked
                        End If
                    Next
                End If
            Next
            Text = "Atributos EDS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub PrintPreviewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        ' An empty dtPrintAll makes either PrintPage handler skip loading a record. The panel is
        ' then printed once, exactly as it currently appears.
        Try
            dtPrintAll = New DataTable
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' An empty dtPrintAll makes the PrintPage handler print only the form as it stands, on a
        ' single page.
        dtPrintAll = New DataTable
        Dim PrintDocument1X As PrintDocument = Me.PrintDocument1
        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' PrintDocument1X refers to the same object as PrintDocument1, so this setting and the
            ' resolution below apply to the one document being printed.
            PrintDocument1.PrinterSettings.PrintToFile = True
            ' This uses the last entry in the printer's reported resolution list.
            PrintDocument1X.DefaultPageSettings.PrinterResolution =
            PrintDocument1X.PrinterSettings.PrinterResolutions(PrintDocument1X.PrinterSettings.PrinterResolutions.Count - 1)
            PrintDocument1X.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' The dialog starts from the document's current defaults, and the result is copied back
        ' only when the user presses OK.
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        Try
            If PageSetupDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Me.PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        IS_THIS_A_TACTIC = False
        Exit Sub
    End Sub

    Private Sub CopyClipboardToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopyClipboardToolStripMenuItem.Click

        ' The bitmap is sized from Panel1.Size, but only ClientRectangle is drawn into it, so any
        ' border area stays blank.
        Dim s1 As Size = Panel1.Size
        Dim w1 As Integer = s1.Width
        Dim H1 As Integer = s1.Height

        Dim bm As New Bitmap(w1, H1)
        Dim x As Integer = 0
        Dim y As Integer = 100
        With Panel1
            .DrawToBitmap(bm, .ClientRectangle)
        End With
        ' Passing True asks the clipboard to keep the data after the application exits, which
        ' allows the bitmap to be disposed right away.
        Clipboard.SetDataObject(bm, True)
        bm.Dispose()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Not attached to any event by a Handles clause. It loads every OUTL row in turn, blanks its
    ''' volume, price and hours values, fills the form and prints it through PrintDocument2.
    ''' </summary>
    Private Sub PrintAllToolStripMenuItemxx_Click()

        Dim printMargin As New Margins(10, 10, 10, 10)
        Me.PrintDocument1.DefaultPageSettings.Margins = printMargin
        Me.PrintDocument1.DefaultPageSettings.Landscape = False
        Me.PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True

        ' This uses the same id fallback as form load. When Estacion is not positive either, only
        ' a message is shown.
        If myOutlID <= 0 Then
            If Not Estacion <= 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If
        Text = "Atributos de la Estación - " & myOutlID

        IprintAll = 0

        Dim dtdtl As DataTable = BD.queryDataTable("Select OUTL_ID From OUTL")

        Printing_ALL_Originals = False

        total_NUM_PAGS = dtdtl.Rows.Count
        ' PrintDocument2_PrintPage reads this zone-ordered table starting at IprintAll, which is
        ' reset only once above. Each Print call in the loop therefore continues from wherever the
        ' previous call stopped.
        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL  order by zona_id, outl_id ")

        With dtdtl
            If dtdtl.Rows.Count > 0 Then
                For h = 0 To dtdtl.Rows.Count - 1

                    ' Rows(0) relies on the id just read from OUTL still being present in that
                    ' table.
                    dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & dtdtl.Rows(h).Item(0))
                    Current_PAG = h

                    dt2 = dt
                    dr = dt.Rows(0)

                    'reset Fields to 0 and Price to Null
                    dr.Item("P1_Vol") = 0
                    dr.Item("P2_Vol") = 0
                    dr.Item("P3_Vol") = 0
                    dr.Item("P4_Vol") = 0


                    ' These assignments, like the volume ones above, change only the in-memory
                    ' DataRow and nothing here writes them back. Every column named must exist, or
                    ' the exception escapes this method.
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
                    tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
                    '-----------------------------------------------------------------------------------------------------------------------
                    ' Llenado del Formulario con la información de modelo elaborado y desarrollado en 2016 y 2017 
                    '-----------------------------------------------------------------------------------------------------------------------
                    Fill_Form()
                    ' ------- Termina Llenado de forma con valores existentes y no existentes ----------------------------------------------------------------------------

                    If PrintDialog2.ShowDialog = System.Windows.Forms.DialogResult.OK Then PrintDocument2.Print()

                    ' Pauses about five seconds between stations while still pumping window
                    ' messages.
                    Delay(5)

                Next h
            End If
        End With

    End Sub

    Public Sub Delay(ByVal dblSecs As Double)
        ' This value is overwritten on the next line. The extra 1/60/60/24 second is about
        ' 0.0000116 s, so Delay(5) called at 10:00:00 loops until just after 10:00:05.
        Dim endTime = Now.AddSeconds(1 / 60 / 60 / 24)
        endTime = Now.AddSeconds(1 / 60 / 60 / 24).AddSeconds(dblSecs)
        Do While Now <= endTime
            ' This is a busy loop: DoEvents keeps the form responsive and repainting during the
            ' wait, but the loop keeps the CPU busy.
            Application.DoEvents()
        Loop
    End Sub

    Private Sub PrintAllToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintAllToolStripMenuItem.Click
        ' With formEmpty False, PrintDocument2_PrintPage loads each station's full record for its
        ' page.
        formEmpty = False
        IprintAll = 0
        dtPrintAll = BD.QueryView("Select OUTL_ID from OUTL")

        If PrintDialog2.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDocument2.Print()
        End If

        ' This message appears whether the print dialog was confirmed or cancelled.
        MsgBox("Printed...")
    End Sub

    Private Sub PrintAllASToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintSelected_TS_MenuItem.Click
        formEmpty = False

        IprintAll = 0

        ' This result is replaced by the query that runs after the input box.
        dtPrintAll = BD.QueryView("Select * From OUTL")
        Dim msgx As String
        Dim query As String = "Select OUTL_ID" _
            & "  From OUTL Where ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=2620), point( LATY_NUM, LONX_NUM)) Limit 0, 150"

        ' The user may edit the suggested area query, and the returned text is run unchanged. The
        ' PrintPage handler reads column 0 as the station id, so that column must come first.
        msgx = DORVANEXInputBox.DORVANEXCollectDataInput1("Query to select range to be printed:", query)


        dtPrintAll = BD.QueryView(msgx)

        Dim printMargin As New Margins(10, 10, 10, 10)
        PrintDialog1.AllowSomePages = True
        PrintDialog1.ShowHelp = True

        ' The document defaults set pages 0 to 10, but the dialog below resets the range to 1 to
        ' 200. PrintDocument1_PrintPage reads neither value; it pages through every row of
        ' dtPrintAll.
        With PrintDocument1.DefaultPageSettings
            .Margins = printMargin
            .Landscape = False

            With (.PrinterSettings)
                .FromPage = 0
                .ToPage = 10
                .MaximumPage = 200
                .DefaultPageSettings.PrinterSettings.PrintRange = PrintRange.SomePages
            End With
        End With
        ' ThisPage and LastPage are set here but are not read by any of the methods shown.
        ThisPage = 0
        LastPage = 10

        Try
            With PrintDialog1

                .AllowPrintToFile = True
                .AllowSelection = True
                .AllowSomePages = True
                .Document = PrintDocument1

                With (.PrinterSettings)
                    .PrintRange = System.Drawing.Printing.PrintRange.SomePages
                    .FromPage = 1
                    .ToPage = 200
                    .MinimumPage = 1
                    .MaximumPage = 200
                End With

                If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    PrintDocument1.Print()
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message)
            ' On an exception, the method leaves before the "Printed..." message; when the dialog
            ' is cancelled, the message still appears.
            Exit Sub
        End Try

        MsgBox("Printed...")
    End Sub

    Private Sub PrintAllEmptyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click
        formEmpty = True
        IprintAll = 0

        ' One row gives one page. With formEmpty True, that page loads only the id and name
        ' columns.
        dtPrintAll = BD.QueryView("Select * From OUTL Limit 1;")

        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

        MsgBox("Printed...")
    End Sub

    ''' <summary>
    ''' Prints one station per page. Each call loads the next dtPrintAll row and advances IprintAll.
    ''' With 3 rows, page 1 loads row 0 (IprintAll becomes 1, more pages), and page 3 loads row 2
    ''' (IprintAll becomes 3, no more pages).
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' The background is white only while Panel1 is captured and is set back to WhiteSmoke
        ' afterwards.
        Me.BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                ' In empty mode, only a blank outl_id column is selected, so the form is filled
                ' from a row with no real values.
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

        ' The panel is rendered off-screen at its client size and placed 20 units from the page's
        ' top-left corner.
        Dim bm As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(bm, Panel1.ClientRectangle)
        e.Graphics.DrawImage(bm, 20, 20)
        bm.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Pages through dtPrintAll in the same way as PrintDocument2_PrintPage, but loads each row
    ''' through setForm.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                ' In empty mode, only the id and name are loaded for each page.
                setForm("SELECT outl_id, OUTL_NAME from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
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

        Dim bm As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(bm, Panel1.ClientRectangle)
        e.Graphics.DrawImage(bm, 20, 20)
        bm.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintBlankFormToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintBlankFormToolStripMenuItem.Click
        ' formEmpty stays True after this handler returns. Later PrintPage runs keep the
        ' empty-mode queries until another handler sets it back to False.
        formEmpty = True
        If formEmpty Then
            Fill_Form_Empty()
            PictureBox3.Image = Nothing
        Else
            Fill_Form()
        End If

        IprintAll = 0

        ' LIMIT 0 returns no rows, so PrintDocument1_PrintPage loads nothing and prints the
        ' cleared form once.
        dtPrintAll = BD.QueryView("SELECT 0 as aa from OUTL order by outl_id desc limit 0")


        RadioButtonDORVANEX10.Checked = False

        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

End Class
