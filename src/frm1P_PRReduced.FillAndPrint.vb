Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO
Imports System.Net
Imports ZALLALIA.MasterGrowthRecord1

Partial Public Class frm1P_PRReduced
    Inherits System.Windows.Forms.Form

    'Aquí se define la variable de la función Estacion, que tendrá que ser seteada cuando se haga la llamada
    'a esta forma, es un número de entero (por ejemplo para Mexico 1345), que es el identificador de la tienda)

    Private Sub Fill_Form()
        ' Controls placed directly in Panel1, and those one level down inside child Panels, are
        ' each passed to fillControls, which compares dr with dr2. The photo in PictureBox3 is
        ' replaced after that. Any exception is shown in a message box, and the rest of the method
        ' is skipped, title included.
        Try
            Dim Control As Object
            For Each Control In Panel1.Controls
                If TypeOf (Control) Is Panel Then
                    For Each c In Control.Controls
                        fillControls(c)
                    Next

                Else
                    fillControls(Control)
                End If

            Next

            ' The previous image is disposed before the reference is cleared, so its bitmap
            ' resources are freed each time a new record is shown.
            If PictureBox3.Image IsNot Nothing Then PictureBox3.Image.Dispose()
            PictureBox3.Image = Nothing
            ' Guatemala markets take the L photo from a file folder and crop it. Every other
            ' market reads the A photo through Photos_Dir.
            If Utilities.Market_Name.ToLower.Contains("guatemala") Then
                myOutlID = dr("OUTL_ID")
                Dim myMarket As String = ""
                ' One named machine reads the photos from a local folder. Every other machine
                ' reads them from drive X.
                If My.Computer.Name = "DEV-WORKSTATION" Then
                    myMarket = "C:\DORVANEX\2017"
                Else
                    myMarket = "X:\DORVANEX_AREA\Market 2017"
                End If
                ' The existence check and the load use dr2's OUTL_ID, while the size tests below
                ' use myOutlID, taken from dr.
                If System.IO.File.Exists(myMarket & "\Guatemala\L\" & dr2("OUTL_ID") & "L.JPG") Then
                    Dim img As Bitmap = Bitmap.FromFile(myMarket & "\Guatemala\L\" & dr2("OUTL_ID") & "L.JPG")
                    PictureBox3.SizeMode = PictureBoxSizeMode.Zoom
                    Dim x1, y1, y2, x2 As Integer
                    y1 = 0
                    ' The file's byte size picks the crop window. Above 307200 bytes the window is
                    ' 900x425, starting 320 pixels down, and each lower threshold gives a smaller
                    ' window. A 180000-byte file passes 153600 but not 204800, so it is cropped to
                    ' 800x300 from 250 pixels down.
                    If New System.IO.FileInfo(myMarket & "\Guatemala\L\" & myOutlID & "L" & ".JPG").Length > 307200 Then
                        x1 = 320 : x2 = 900 : y2 = 425
                    ElseIf New System.IO.FileInfo(myMarket & "\Guatemala\L\" & myOutlID & "L" & ".JPG").Length > 204800 Then
                        x1 = 290 : x2 = 800 : y2 = 325
                    ElseIf New System.IO.FileInfo(myMarket & "\Guatemala\L\" & myOutlID & "L" & ".JPG").Length > 153600 Then
                        x1 = 250 : x2 = 800 : y2 = 300
                    ElseIf New System.IO.FileInfo(myMarket & "\Guatemala\L\" & myOutlID & "L" & ".JPG").Length > 102400 Then
                        x1 = 210 : x2 = 680 : y2 = 260
                    Else
                        x1 = 200 : x2 = 490 : y2 = 240
                    End If
                    Dim bm As Bitmap = New Bitmap(x2, y2)
                    Using gr As Graphics = Graphics.FromImage(bm)
                        ' Rectangle takes x, y, width and height. The source therefore starts at
                        ' the left edge (y1 is 0) and x1 pixels from the top, and it is copied
                        ' unscaled to the origin of bm.
                        Dim sourceRectangle As New Rectangle(y1, x1, x2, y2)
                        Dim destinationRectangle As New Rectangle(0, 0, x2, y2)
                        gr.DrawImage(img, destinationRectangle, sourceRectangle, GraphicsUnit.Pixel)
                    End Using
                    PictureBox3.Image = bm
                    ' The source bitmap can be disposed once it has been copied into bm. bm itself
                    ' stays alive as the PictureBox image.
                    img.Dispose()
                    bm = Nothing
                    img = Nothing
                End If
            Else
                Dim img As Bitmap
                'LOAD PICTURE 'A' HERE
                myOutlID = dr("OUTL_ID")
                ' Existence is checked first, so a missing A photo leaves the box empty.
                If Utilities.Web_Exist(Utilities.Photos_Dir & myOutlID & "A.JPG") Then
                    ' WebRequest.Create picks the handler from the URI scheme. A Bitmap built from
                    ' a stream needs that stream to stay open for as long as the image is used.
                    Dim request As Net.WebRequest = WebRequest.Create(Utilities.Photos_Dir & myOutlID & "A.JPG") ' an ftp:, http: or file: photo folder
                    Dim response As Net.WebResponse = request.GetResponse()
                    Dim responseStream As Stream = response.GetResponseStream()
                    img = New Bitmap(responseStream)
                    PictureBox3.Image = img
                    Me.Refresh()
                Else
                    PictureBox3.Image = Nothing
                End If
            End If
            ' The title always reads dr, so dr must hold a row here.
            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the form instead of filling it. Text boxes are emptied and radios and check boxes are
    ''' unchecked, walking Panel1, its child Panels, GroupBoxes inside either, and Panels nested
    ''' inside child Panels.
    ''' </summary>
    Private Sub Fill_Form_Empty()
        ' The tags are reassigned before clearing, so the two text boxes point at columns that
        ' match the country. Mexico uses FP_GAS for both.
        If Utilities.Country_name = "MEXICO" Then
            TextBox45.Tag = "FP_GAS"
            TextBox46.Tag = "FP_GAS"
        Else
            TextBox45.Tag = "LAT"
            TextBox46.Tag = "LON"
        End If
        Dim Control As Object
        Try
            For Each Control In Panel1.Controls
                If TypeOf (Control) Is Panel Then
                    For Each c In Control.Controls
                        If TypeOf (c) Is TextBox Then
                            c.Text = ""
                        End If
                        If TypeOf (c) Is RadioButtonDORVANEX Then
                            ' The late-bound control is stored in the shared typed field so
                            ' Checked can be set through a RadioButtonDORVANEX reference.
                            ' myCheckbox is used the same way below.
                            radioDORVANEX = c
                            radioDORVANEX.Checked = False
                        End If
                        If TypeOf (c) Is GroupBox Then
                            For Each c2 In c.Controls
                                If TypeOf (c2) Is RadioButtonDORVANEX Then
                                    radioDORVANEX = c2
                                    radioDORVANEX.Checked = False

                                End If
                            Next

                        End If
                        If TypeOf (c) Is Panel Then
                            For Each c2 In c.Controls
                                If TypeOf (c2) Is TextBox Then
                                    c2.Text = ""
                                End If
                                If TypeOf (c2) Is RadioButtonDORVANEX Then
                                    radioDORVANEX = c2
                                    radioDORVANEX.Checked = False
                                End If
                                If TypeOf (c2) Is CheckBox Then
                                    myCheckbox = c2
                                    myCheckbox.CheckState = CheckState.Unchecked
                                End If
                            Next

                        End If

                    Next


                Else
                    If TypeOf (Control) Is TextBox Then
                        Control.Text = ""
                    End If
                    If TypeOf (Control) Is RadioButtonDORVANEX Then
                        radioDORVANEX = Control
                        radioDORVANEX.Checked = False
                    End If
                    If TypeOf (Control) Is CheckBox Then
                        myCheckbox = Control
                        myCheckbox.CheckState = CheckState.Unchecked
                    End If

                    If TypeOf (Control) Is GroupBox Then
                        For Each c In Control.Controls
                            If TypeOf (c) Is RadioButtonDORVANEX Then
                                radioDORVANEX = c
                                radioDORVANEX.Checked = False
                            Else
                                If TypeOf (c) Is CheckBox Then
                                    myCheckbox = c
                                    myCheckbox.CheckState = CheckState.Unchecked
                                End If

                            End If

                        Next

                    End If

                End If
            Next
            ' The title still reads dr, so clearing works only when a row is already loaded.
            ' Otherwise the error goes to the message box.
            Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' dtPrintAll is emptied before the preview, the same way as in the Print command
            ' below.
            dtPrintAll = New DataTable
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        ' With an empty dtPrintAll, PrintDocument1_PrintPage loads no record, sets HasMorePages to
        ' False and draws Panel1 as it is currently filled. The result is a single page of the
        ' record on screen.
        dtPrintAll = New DataTable
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            With PrintDocument1
                .PrinterSettings.PrintToFile = True
                ' Uses the last entry in the selected printer's PrinterResolutions list.
                .DefaultPageSettings.PrinterResolution = .PrinterSettings.PrinterResolutions(.PrinterSettings.PrinterResolutions.Count - 1)
                .Print()
            End With
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        With PageSetupDialog1
            ' The dialog is given the document's current settings, so it opens showing the
            ' settings already in use.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With
        Try
            'If the user clicked OK, then change the first printing document's
            '(PrintDocument1) page settings to those they selected and configured
            'through PageSetupDialog1
            If PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the shared tactic flag, so the next load of this form reads from OUTL rather than
        ' OUTL_TAC.
        IS_THIS_A_TACTIC = False
    End Sub

    Private Sub CopyClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyClipboardToolStripMenuItem.Click
        Dim newsize As Size = Panel1.Size
        Dim width = newsize.Width
        Dim height = newsize.Height
        Dim newbitmap As New Bitmap(width, height)
        Dim xCoordinate As Integer = 0
        Dim yCoordinate As Integer = 100

        With Panel1
            .DrawToBitmap(newbitmap, .ClientRectangle)
        End With
        ' Passing True keeps the image on the clipboard after the application exits. The clipboard
        ' holds its own rendering, so the bitmap can be disposed right after.
        Clipboard.SetDataObject(newbitmap, True)
        newbitmap.Dispose()

    End Sub

    ''' <summary>
    ''' For each OUTL_ID this loads the record, zeroes or nulls the volume, price and hours columns
    ''' of the in-memory row, reloads the lookup table and fills the form. It then starts
    ''' PrintDocument2 through PrintDialog2 and waits 5 seconds before the next outlet.
    ''' PrintDocument2's page handler reads dtPrintAll and IprintAll, not this loop's row.
    ''' </summary>
    Private Sub PrintAllToolStripMenuItemxx_Click()
        Dim mm As New Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = mm

        PrintDocument1.DefaultPageSettings.Landscape = False
        PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True
        ' Estacion is used only when myOutlID is not positive. If neither is set, a message is
        ' shown and the method continues anyway.
        If Not myOutlID > 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If

        Text = "Atributos de la Estación - " & myOutlID
        IprintAll = 0
        Dim dtOutlets As DataTable
        dtOutlets = BD.queryDataTable("Select OUTL_ID From OUTL")
        Printing_ALL_Originals = False
        total_NUM_PAGS = dtOutlets.Rows.Count
        ' The page handler walks this list, ordered by zone and then by outlet. The loop below
        ' uses the unordered dtOutlets instead.
        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL  order by zona_id, outl_id ")
        If dtOutlets.Rows.Count > 0 Then
            For i As Integer = 0 To dtOutlets.Rows.Count - 1
                dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & dtOutlets.Rows(i)(0))
                Current_PAG = i
                ' Because dt2 is dt, dr2 is the same row as dr. The edits below therefore appear
                ' in both, and fillControls marks no control as differing.
                dt2 = dt

                dr = dt.Rows.Item(0)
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
                'DORVANEX combo
                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")
                Fill_Form()
                'Fill already put original form now save
                If PrintDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    PrintDocument2.Print()
                End If


                Delay(5)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Waits while pumping messages with DoEvents, so paints and print events can run in the
    ''' meantime. The end time is Now plus 1/86400 of a second plus dblSecs, so Delay(5) waits about
    ''' 5 seconds.
    ''' </summary>
    Sub Delay(ByVal dblSecs As Double)
        Dim endT As Date

        endT = Now
        endT.AddSeconds(1 / 86400)
        endT = Now

        endT = endT.AddSeconds(1 / 86400)
        endT = endT.AddSeconds(dblSecs)

        Do While Now() <= endT
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>
    ''' Prints every outlet through PrintDocument2 with formEmpty off. Each page loads the next
    ''' OUTL_ID with setForm_With_Overrides, which blanks the volumes and prices. The final message
    ''' also appears when the dialog is cancelled.
    ''' </summary>
    Private Sub PrintAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllToolStripMenuItem.Click

        formEmpty = False

        IprintAll = 0

        dtPrintAll = BD.QueryView("Select OUTL_ID from OUTL")
        If PrintDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument2.Print()
        End If
        MsgBox("Printed...")
    End Sub

    ''' <summary>
    ''' Asks the user for a query and prints one page per returned row through PrintDocument1. The
    ''' default query returns up to 150 outlets whose point lies inside area 2620's bounds. The page
    ''' handler uses the first column of each row as OUTL_ID, so any query entered must return it
    ''' first.
    ''' </summary>
    Private Sub PrintAllASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintSelected_TS_MenuItem.Click
        formEmpty = False

        IprintAll = 0

        dtPrintAll = BD.QueryView("Select * From OUTL")
        Dim qr1 As String = "Select OUTL_ID  From OUTL Where ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=2620), point( LATY_NUM, LONX_NUM)) Limit 0, 150"
        Dim x As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Query to select range to be printed:", qr1)

        dtPrintAll = BD.QueryView(x)

        Dim mm As New Printing.Margins(10, 10, 10, 10)
        PrintDialog1.AllowSomePages = True
        PrintDialog1.ShowHelp = True

        With PrintDocument1.DefaultPageSettings

            .Margins = mm
            .Landscape = False
            With .PrinterSettings
                .FromPage = 0
                .ToPage = 10
                .MaximumPage = 200
                .DefaultPageSettings.PrinterSettings.PrintRange = Drawing.Printing.PrintRange.SomePages
            End With
            ThisPage = 0
            LastPage = 10
        End With
        Try
            With PrintDialog1
                .AllowPrintToFile = True
                .AllowSelection = True
                .AllowSomePages = True
                .Document = PrintDocument1
                With .PrinterSettings
                    ' The page handler reads no page range. It prints every row of dtPrintAll from
                    ' IprintAll onward, so these limits affect only what the dialog offers.
                    .PrintRange = Drawing.Printing.PrintRange.SomePages
                    .FromPage = 1
                    .ToPage = 200
                    .MinimumPage = 1
                    .MaximumPage = 200
                End With
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    PrintDocument1.Print()
                End If
            End With
        Catch ex As Exception
            ' On error the "Printed..." message is skipped.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        MsgBox("Printed...")
    End Sub

    ''' <summary>
    ''' Prints one blank page. The query returns a single row, and with formEmpty set, the page
    ''' handler loads that outlet with an empty id and name, and Fill_Form_Empty clears every field.
    ''' </summary>
    Private Sub PrintAllEmptyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click
        formEmpty = True

        IprintAll = 0

        dtPrintAll = BD.QueryView("Select * From OUTL Limit 1;")
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
        MsgBox("Printed...")
    End Sub

    ''' <summary>
    ''' Each call renders one page. It loads row IprintAll of dtPrintAll, advances the index, and
    ''' reports more pages while rows remain. With 3 rows the calls load rows 0, 1 and 2 and report
    ''' True, True, False. The background is white for the snapshot and is restored afterwards.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Me.BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then
            If formEmpty Then
                ' The first column of the current row is taken as OUTL_ID.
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


        ' DrawToBitmap captures the panel as it stands, so the fill above must be finished first.
        ' The image is placed at 20,20 in page units.
        Dim bm As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(bm, Panel1.ClientRectangle)
        e.Graphics.DrawImage(bm, 20, 20)
        bm.Dispose()

        Me.BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Pages the same way as PrintDocument2_PrintPage, but loads through setForm, so values are not
    ''' blanked. When the query returns no rows, setForm fills nothing, and the page shows whatever
    ''' the panel already held.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        If IprintAll < dtPrintAll.Rows.Count Then

            If formEmpty Then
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


        Dim bm As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
        Panel1.DrawToBitmap(bm, Panel1.ClientRectangle)
        e.Graphics.DrawImage(bm, 20, 20)
        bm.Dispose()

        Me.BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' dtPrintAll gets zero rows from LIMIT 0. PrintDocument1_PrintPage therefore loads nothing and
    ''' prints the cleared panel as a single page.
    ''' </summary>
    Private Sub PrintBlankFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintBlankFormToolStripMenuItem.Click
        formEmpty = True
        If formEmpty Then
            Fill_Form_Empty()
            ' The photo is removed, so the blank page shows no outlet image.
            PictureBox3.Image = Nothing
        Else
            Fill_Form()
        End If
        IprintAll = 0

        dtPrintAll = BD.QueryView("SELECT 0 as aa from OUTL order by outl_id desc limit 0")

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub
End Class
