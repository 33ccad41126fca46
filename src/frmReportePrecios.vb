''' <summary>
''' Shows the latest fuel price differences between each active own station (CIA_ID) and the
''' competitors paired with it in PZ, both in a grid and in an Excel export. On Load, the
''' zone-manager combo is filled and the grid is bound to the full query. Changing the combo
''' rebuilds the grid, either unfiltered or for one manager. The CellFormatting handler then swaps
''' the text Brand column for a 16x16 logo drawn per row. The button runs the same query sorted by
''' manager and writes one worksheet per manager. The form-level myBmp and CallBack are shared by
''' the grid code.
''' </summary>
Public Class frmReportePrecios
    ''' <summary>
    ''' GetThumbnailImage requires an abort delegate even though it is not used for plain bitmaps,
    ''' so one instance is created once and passed to every thumbnail call.
    ''' </summary>
    Dim CallBack As New Image.GetThumbnailImageAbort(AddressOf MycallBack)
    ''' <summary>
    ''' Shared scratch bitmap, overwritten by Load, the combo handler and every logo cell format;
    ''' the initial 16x16 value is replaced before it is ever shown.
    ''' </summary>
    Dim myBmp As New Bitmap(16, 16)
    ''' <summary>
    ''' Abort callback for GetThumbnailImage; returning False means thumbnail generation is never
    ''' cancelled.
    ''' </summary>
    Public Function MycallBack() As Boolean
        Return False
    End Function


    ''' <summary>
    ''' Fills the manager filter, binds the unfiltered price grid, adds the logo column and colours
    ''' rows; the combo handler repeats the grid part whenever the filter changes.
    ''' </summary>
    Private Sub frmReportePrecios_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only codes above zero are listed, because the combo handler treats a selected value of 0
        ' as the choice that queries every manager without a WHERE filter on JEFE_ZONA_ID.
        FillComboBox(ComboDORVANEX1, BD.QueryView("select BASE_CODE,CODE_NAME from LK where BASE_CODE>0 and LK_GRP_NAME like 'JEFE_ZONA'"), True, "Todos")
        Dim Dt As DataTable
        ' The response time compares only the latest product 1 change of the own station (CIA_ID)
        ' with the competitor's. It is blank on the row where the competitor is the station
        ' itself. A leading "-" is added when the own station changed later than the competitor.
        ' For 27 h 30 m the text is "1 d 3 H 30 M ". Under one day the leading "0 d" is trimmed away,
        ' leaving " 3 H 30 M ".
        Dt = BD.QueryView("Select Distinct ZONES.Zone_Name, LK.Spanish as 'Jefe Zona', PZ.CIA_ID, o1.CLNT_OUTL_ID as 'Lorvetro ID' , o1.OUTL_ID as 'DORVANEX ID', o1.p1_br_name as Brand, o1.Address as Direccion,round(PZ.Distance*1.609344 ,2) as Distance,		(select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ) as  'Fecha Cambio',		  if( o1.OUTL_ID=PZ.CIA_ID, '', CONCAT(if((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1)>(select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ),'-',''),TRIM(LEADING '0 d' FROM CONCAT(FLOOR(HOUR(TIMEDIFF((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1), (select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ))) / 24), ' d ', 	MOD(HOUR(TIMEDIFF((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1), (select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ))), 24), ' H ', 	MINUTE(TIMEDIFF((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1), (select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ))), ' M ')))   )   as 'Tiempo Respuesta', 	(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ) as `GAS 93`,		(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=2 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=2 order by PRICE.date1 desc limit 1 ) as `GAS 95`,		(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=3 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=3 order by PRICE.date1 desc limit 1 ) as `GAS 97`,		(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=4 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=4 order by PRICE.date1 desc limit 1 ) as DSL		from `PZ` Inner Join OUTL on OUTL.OUTL_ID=PZ.CIA_ID  inner join ZONES on ZONES.ZONE_ID=PZ.ZONE_ID inner join OUTL as o1 on o1.outl_id=PZ.Competitor_ID left join LK on o1.JEFE_ZONA_ID=LK.BASE_CODE and LK_GRP_NAME like 'JEFE_ZONA'		where PZ.Active=1  order by CIA_ID,Distance 	")
        ' Each price column is the competitor's latest price minus the own station's latest price
        ' for that product, so 1050 against 1000 shows 50. On the station's own row the
        ' subtraction uses 0 and shows its own price. Where either side has no price row, the
        ' subquery yields NULL and so does the difference. Distance is multiplied by 1.609344 and
        ' rounded to two decimals, which is why its header becomes km.
        DataGridView1.DataSource = Dt

        ' The logo column is added after binding, so it is not part of the DataTable and is
        ' appended last. The grid-wide default image covers rows until CellFormatting supplies a
        ' per-brand thumbnail.
        Dim Img As New DataGridViewImageColumn
        myBmp = Image.FromFile(Logos_Dir & "GAS_PUMP.PNG")
        Img.Image = myBmp
        Img.HeaderText = "Marca"
        Img.Name = "LOGOBRAND"
        DataGridView1.Columns.Add(Img)
        ' Moving the column to display position 3 places the logo beside the ID columns instead of
        ' after DSL; its Name must stay "LOGOBRAND" because CellFormatting looks it up by that
        ' name.
        DataGridView1.Columns("LOGOBRAND").DisplayIndex = 3
        DataGridView1.Columns("Distance").HeaderText = "Dist Km"
        DataGridView1.Columns("CIA_ID").HeaderText = "CIA ID"
        ' Row pass after binding. Rows where CIA_ID equals the competitor ID are the station
        ' compared with itself, and get a light blue background so each station's block is easy to
        ' find.
        For I As Integer = 0 To DataGridView1.Rows.Count - 1

            If DataGridView1.Rows(I).Cells("CIA_ID").Value = DataGridView1.Rows(I).Cells("DORVANEX ID").Value Then
                DataGridView1.Rows(I).DefaultCellStyle.BackColor = Color.LightBlue
            End If
            ' Self rows hold an empty string here, so only competitor rows can turn red.
            If DataGridView1.Rows(I).Cells("Tiempo Respuesta").Value.ToString().Contains("-") Then
                DataGridView1.Rows(I).Cells("Tiempo Respuesta").Style.ForeColor = Color.Red
            End If
        Next

    End Sub

    ''' <summary>
    ''' Raised for every cell the grid paints. It exits early while either column is absent, which
    ''' happens between Columns.Clear and the re-adding of LOGOBRAND in the combo handler.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        ' Any exception here, for example an unreadable image file, is caught and ignored, so
        ' painting carries on with the cell's existing value.
        Try

            If DataGridView1.Columns("LOGOBRAND") Is Nothing Then
                Exit Sub
            End If
            If DataGridView1.Columns("Brand") Is Nothing Then
                Exit Sub
            End If
            ' The first time a Brand cell is painted, the text column is hidden and the logo
            ' column shown, so users only ever see the image version of the brand.
            If e.ColumnIndex = DataGridView1.Columns("BRAND").Index Then
                DataGridView1.Columns("Brand").Visible = False
                DataGridView1.Columns("LOGOBRAND").Visible = True
            End If
            If e.ColumnIndex = DataGridView1.Columns("LOGOBRAND").Index Then
                DataGridView1.Columns("Brand").Visible = False
                DataGridView1.Columns("LOGOBRAND").Visible = True
                ' FormattingApplied tells the grid that e.Value is already the final display value
                ' and needs no further conversion.
                e.FormattingApplied = True

                ' The logo file name is the row's Brand text plus ".PNG" in Logos_Dir, so brand
                ' "XYZ" looks for Logos_Dir & "XYZ.PNG".
                If System.IO.File.Exists(Logos_Dir & DataGridView1.Rows(e.RowIndex).Cells("Brand").Value & ".PNG") Then

                    ' Every logo is scaled to 16x16 whatever its source size, so rows stay uniform
                    ' in height. myBmp is replaced on each call.
                    myBmp = Image.FromFile(Logos_Dir & DataGridView1.Rows(e.RowIndex).Cells("Brand").Value & ".PNG").GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                    e.Value = myBmp
                Else
                    ' For brands with no logo file, the fallback picture depends on the global
                    ' Model: the three listed values get CVS.BMP, and any other gets the generic
                    ' pump image.
                    If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
                        myBmp = Image.FromFile(Logos_Dir & "CVS.BMP").GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                    Else
                        myBmp = Image.FromFile(Logos_Dir & "GAS_PUMP.PNG").GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                    End If

                    e.Value = myBmp
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Exports the same comparison to a new, visible Excel workbook. The query adds
    ''' OUTL.JEFE_ZONA_ID and sorts by it first, so all of a manager's rows are contiguous. The
    ''' sheet-per-change test below depends on that order.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Dt As DataTable
        ' CIA_ID of the station block being written. Starting at 0 means the first block gets no
        ' blank spacer rows. It is not reset when a new sheet starts, so a station whose rows
        ' continue under a new manager gets no label on that sheet.
        Dim Activity As Double = 0
        Dt = BD.QueryView("Select Distinct  OUTL.JEFE_ZONA_ID, ZONES.Zone_Name, LK.Spanish as `Jefe Zona`, PZ.CIA_ID, o1.CLNT_OUTL_ID as 'Lorvetro ID' , o1.OUTL_ID as 'DORVANEX ID', o1.p1_br_name as Brand, o1.Address as Direccion,round(PZ.Distance*1.609344,2) as Distance,		(select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ) as  'Fecha Cambio',		  if( o1.OUTL_ID=PZ.CIA_ID, '', CONCAT(if((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1)>(select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ),'-',''),TRIM(LEADING '0 d' FROM CONCAT(FLOOR(HOUR(TIMEDIFF((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1), (select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ))) / 24), ' d ', 	MOD(HOUR(TIMEDIFF((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1), (select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ))), 24), ' H ', 	MINUTE(TIMEDIFF((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1), (select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ))), ' M ')))   )   as 'Tiempo Respuesta', 	(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ) as `GAS 93`,		(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=2 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=2 order by PRICE.date1 desc limit 1 ) as `GAS 95`,		(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=3 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=3 order by PRICE.date1 desc limit 1 ) as `GAS 97`,		(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=4 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=4 order by PRICE.date1 desc limit 1 ) as DSL		from `PZ` Inner Join OUTL on OUTL.OUTL_ID=PZ.CIA_ID  inner join ZONES on ZONES.ZONE_ID=PZ.ZONE_ID inner join OUTL as o1 on o1.outl_id=PZ.Competitor_ID left join LK on o1.JEFE_ZONA_ID=LK.BASE_CODE and LK_GRP_NAME like 'JEFE_ZONA'		where PZ.Active=1  order by OUTL.JEFE_ZONA_ID,CIA_ID,Distance")

        Try
            ' Excel is driven late-bound through COM, so it must be installed. A failure to start
            ' it lands in the Catch and is shown as a message.
            Dim xlArchivo = CreateObject("Excel.Application")
            Dim xlWb = xlArchivo.Workbooks.Add
            Dim Countabc As Integer = 0
            Dim numeroHoja As Integer
            Dim Marcador As String = ""
            ' Next row number on the current sheet; it is reset to 1 whenever a new sheet is
            ' added.
            Dim zona As Integer = 1
            Dim Pag As Integer = 0
            ' Placeholder only: the first row always starts a sheet (i = 0), so xlHoja is a real
            ' worksheet before any Range call.
            Dim xlHoja = New Object
            Dim Num As Integer = 1

            ' With an empty result the loop never runs and the workbook keeps only its default
            ' sheets, but "done" is still shown.
            For i As Integer = 0 To Dt.Rows.Count - 1
                ' Marcador holds the manager ID of the current sheet. The first row and a change of
                ' ID start a new sheet (a row with no manager ID gives "", as Marcador starts).
                If i = 0 OrElse Marcador.ToUpper <> Dt.Rows(i)("JEFE_ZONA_ID").ToString.ToUpper Then
                    Countabc = Countabc + 1
                    zona = 1
                    ' Passing 1 as the Before argument inserts each new sheet ahead of the first
                    ' one, so the tabs end up in reverse manager order, with the last manager
                    ' leftmost.
                    xlHoja = xlWb.Worksheets.Add(1)
                    Num += 1
                End If
                xlArchivo.Visible = True
                With xlHoja
                    ' The same test is repeated because Marcador is updated only inside this
                    ' block; changing it before this point would make the test false and skip the
                    ' title rows.
                    If i = 0 OrElse Marcador.ToUpper <> Dt.Rows(i)("JEFE_ZONA_ID").ToString.ToUpper Then

                        Marcador = Dt.Rows(i)("JEFE_ZONA_ID").ToString.ToUpper
                        Dim Hoja As String = Dt.Rows(i)("Jefe Zona").ToString.ToUpper()
                        ' Excel rejects sheet names over 31 characters, empty ones and names
                        ' containing "/". A sheet with no manager name keeps the name it was added with.
                        If Hoja.Length > 30 Then
                            .Name = Hoja.Substring(0, 30)
                        ElseIf Hoja <> "" Then
                            .Name = Hoja.Replace("/", " ")
                        End If
                        Dim JefeZona As String = Dt.Rows(i)("Jefe Zona").ToString
                        ' Row 1 of a new sheet: the manager name in bold, merged across A:I. The
                        ' column headings follow on row 2.
                        .Range("A" & zona & ":I" & zona).Interior.ColorIndex = 37
                        .Range("A" & zona & ":I" & zona).Merge
                        .Range("A" & zona).Value = JefeZona
                        .Range("A" & zona).Font.Bold = True
                        .Range("A" & zona & ":I" & zona).Font.Size = 15

                        zona = zona + 1

                        .Range("A" & zona).Value = "ID"
                        .Range("A" & zona).Font.Bold = True
                        .Range("B" & zona).Value = "Marca"
                        .Range("B" & zona).Font.Bold = True
                        .Range("C" & zona).Value = "Direccion"
                        .Range("C" & zona).Font.Bold = True
                        .Range("D" & zona).Value = "Fecha Cambio"
                        .Range("D" & zona).Font.Bold = True

                        .Range("E" & zona).Value = "Tiempo Respuesta"
                        .Range("E" & zona).Font.Bold = True
                        .Range("F" & zona).Value = "Gas 93"
                        .Range("F" & zona).Font.Bold = True
                        .Range("G" & zona).Value = "Gas 95"
                        .Range("G" & zona).Font.Bold = True
                        .Range("H" & zona).Value = "Gas 97"
                        .Range("H" & zona).Font.Bold = True
                        .Range("I" & zona).Value = "DSL"
                        .Range("I" & zona).Font.Bold = True
                        .Range("A" & zona & ":I" & zona).Font.Size = 14
                        .Range("A" & zona & ":I" & zona).Interior.ColorIndex = 37
                    End If
                    ' Worked trace on a new sheet: the heading is row 2, so this gives 3. If the
                    ' station differs from the previous one and Activity is not 0, two blank rows
                    ' are skipped and the label goes on row 5, with data on row 6. For the very
                    ' first row, the label is on 3 and the data on 4.
                    zona = zona + 1
                    ' Activity is a Double compared late-bound with the CIA_ID object, so a new
                    ' station block starts whenever the numeric ID changes from the previous row.
                    If Activity <> Dt.Rows(i)("CIA_ID") Then
                        If Activity <> 0 Then
                            zona = zona + 1
                            zona = zona + 1
                        End If
                        Activity = Dt.Rows(i)("CIA_ID")
                        .Range("A" & zona.ToString).Value = Dt.Rows(i)("CIA_ID") & " - " & Dt.Rows(i)("Zone_Name")
                        .Range("A" & zona & ":I" & zona).Interior.ColorIndex = 37
                        .Range("A" & zona & ":I" & zona).Font.Size = 14

                        zona = zona + 1
                    End If
                    numeroHoja = zona

                    .Range("A" & zona.ToString).Value = Dt.Rows(i)("DORVANEX ID")
                    .Range("B" & zona.ToString).Value = Dt.Rows(i)("BRAND")
                    .Range("C" & zona.ToString).Value = Dt.Rows(i)("Direccion")
                    .Range("D" & zona.ToString).Value = Dt.Rows(i)("fecha cambio")
                    .Range("E" & zona.ToString).Value = Dt.Rows(i)("Tiempo Respuesta")
                    ' A leading "-" gets the same highlight font colour index that is used for
                    ' negative price differences below.
                    If Dt.Rows(i)("Tiempo Respuesta").ToString().Contains("-") Then
                        .Range("E" & zona.ToString).Font.ColorIndex = 3
                    End If

                    .Range("F" & zona.ToString).Value = Dt.Rows(i)("GAS 93")
                    ' A negative difference means the competitor's latest price is below the own
                    ' station's; a missing difference is compared as 0 and is not highlighted.
                    If NZ(Dt.Rows(i)("GAS 93"), 0) < 0 Then
                        .Range("F" & zona.ToString).Font.ColorIndex = 3
                    End If

                    .Range("G" & zona.ToString).Value = Dt.Rows(i)("GAS 95")
                    If NZ(Dt.Rows(i)("GAS 95"), 0) < 0 Then
                        .Range("G" & zona.ToString).Font.ColorIndex = 3
                    End If

                    .Range("H" & zona.ToString).Value = Dt.Rows(i)("GAS 97")
                    If NZ(Dt.Rows(i)("GAS 97"), 0) < 0 Then
                        .Range("H" & zona.ToString).Font.ColorIndex = 3
                    End If

                    .Range("I" & zona.ToString).Value = Dt.Rows(i)("DSL")
                    If NZ(Dt.Rows(i)("DSL"), 0) < 0 Then
                        .Range("I" & zona.ToString).Font.ColorIndex = 3
                    End If

                    ' Pag cycles 0, 1, 0, 1 across data rows, so every second row is shaded. It is
                    ' not reset per sheet or station, so the pattern runs on through the whole
                    ' export.
                    If Pag = 1 Then
                        .Range("A" & zona & ":I" & zona).Interior.ColorIndex = 15
                        Pag = -1
                    End If
                    Pag = Pag + 1

                End With

                ' Widths are applied to the current sheet after every row: A and C get fixed
                ' widths and the rest fit their content, so each sheet ends up sized to its final
                ' rows.
                xlHoja.Range("A1").EntireColumn.ColumnWidth = 6
                xlHoja.Range("B1").EntireColumn.AutoFit
                xlHoja.Range("C1").EntireColumn.ColumnWidth = 15
                xlHoja.Range("D1").EntireColumn.AutoFit
                xlHoja.Range("E1").EntireColumn.AutoFit
                xlHoja.Range("F1").EntireColumn.AutoFit
                xlHoja.Range("G1").EntireColumn.AutoFit
                xlHoja.Range("H1").EntireColumn.AutoFit
                xlHoja.Range("I1").EntireColumn.AutoFit
            Next

            ' The workbook is left open and unsaved in the visible Excel window; saving is up to
            ' the user.
            MsgBox("done")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the chosen manager. While the combo is still being bound,
    ''' SelectedValue is a DataRowView rather than a code, so the handler exits then.
    ''' </summary>
    Private Sub ComboDORVANEX1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboDORVANEX1.SelectedValueChanged
        Dim Dt As DataTable
        Try
            If TypeOf ComboDORVANEX1.SelectedValue Is DataRowView Then Exit Sub
            ' A value of 0 runs the unfiltered query, the same one Load uses.
            If ComboDORVANEX1.SelectedValue = 0 Then
                Dt = BD.QueryView("Select Distinct ZONES.Zone_Name, LK.Spanish as 'Jefe Zona', PZ.CIA_ID, o1.CLNT_OUTL_ID as 'Lorvetro ID' , o1.OUTL_ID as 'DORVANEX ID', o1.p1_br_name as Brand, o1.Address as Direccion,round(PZ.Distance*1.609344,2) as Distance,		(select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ) as  'Fecha Cambio',		  if( o1.OUTL_ID=PZ.CIA_ID, '', CONCAT(if((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1)>(select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ),'-',''),TRIM(LEADING '0 d' FROM CONCAT(FLOOR(HOUR(TIMEDIFF((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1), (select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ))) / 24), ' d ', 	MOD(HOUR(TIMEDIFF((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1), (select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ))), 24), ' H ', 	MINUTE(TIMEDIFF((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1), (select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ))), ' M ')))   )   as 'Tiempo Respuesta', 	(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ) as `GAS 93`,		(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=2 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=2 order by PRICE.date1 desc limit 1 ) as `GAS 95`,		(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=3 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=3 order by PRICE.date1 desc limit 1 ) as `GAS 97`,		(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=4 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=4 order by PRICE.date1 desc limit 1 ) as DSL		from `PZ` Inner Join OUTL on OUTL.OUTL_ID=PZ.CIA_ID  inner join ZONES on ZONES.ZONE_ID=PZ.ZONE_ID inner join OUTL as o1 on o1.outl_id=PZ.Competitor_ID left join LK on o1.JEFE_ZONA_ID=LK.BASE_CODE and LK_GRP_NAME like 'JEFE_ZONA'		where PZ.Active=1  order by CIA_ID,Distance 	")
            Else

                ' The filter applies to the own station's manager (OUTL joined on CIA_ID), while
                ' the "Jefe Zona" column shows the competitor's manager (o1), so the two can
                ' differ. CLng turns the value into a number before it is concatenated into the
                ' SQL.
                Dt = BD.QueryView("Select Distinct ZONES.Zone_Name, LK.Spanish as 'Jefe Zona', PZ.CIA_ID, o1.CLNT_OUTL_ID as 'Lorvetro ID' , o1.OUTL_ID as 'DORVANEX ID', o1.p1_br_name as Brand,o1.Address as Direccion,round(PZ.Distance*1.609344,2) as Distance,		(select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ) as  'Fecha Cambio',		  if( o1.OUTL_ID=PZ.CIA_ID, '',  CONCAT( if((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1)>(select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ),'-',''), TRIM(LEADING '0 d' FROM CONCAT(FLOOR(HOUR(TIMEDIFF((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1), (select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ))) / 24), ' d ', 	MOD(HOUR(TIMEDIFF((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1), (select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ))), 24), ' H ', 	MINUTE(TIMEDIFF((select PRICE.date1 from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1), (select (date1) from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ))), ' M ')))   )   as 'Tiempo Respuesta', 	(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=1 order by PRICE.date1 desc limit 1 ) as `GAS 93`,		(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=2 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=2 order by PRICE.date1 desc limit 1 ) as `GAS 95`,		(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=3 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=3 order by PRICE.date1 desc limit 1 ) as `GAS 97`,		(select PRICE.price from  PRICE  where PRICE.outl_id=PZ.Competitor_ID and PRICE.PRODUCT_ID=4 order by PRICE.date1 desc limit 1 )		-(select if(PZ.CIA_ID=PZ.Competitor_ID,0,PRICE.price) from  PRICE  where PRICE.outl_id=PZ.CIA_ID and PRICE.PRODUCT_ID=4 order by PRICE.date1 desc limit 1 ) as DSL		from `PZ` Inner Join OUTL on OUTL.OUTL_ID=PZ.CIA_ID  inner join ZONES on ZONES.ZONE_ID=PZ.ZONE_ID inner join OUTL as o1 on o1.outl_id=PZ.Competitor_ID left join LK on o1.JEFE_ZONA_ID=LK.BASE_CODE and LK_GRP_NAME like 'JEFE_ZONA'		where PZ.Active=1 and OUTL.JEFE_ZONA_ID= " & CLng(ComboDORVANEX1.SelectedValue) & " order by CIA_ID,Distance	")
            End If


            ' Clearing the columns first removes the previous LOGOBRAND column so rebinding does
            ' not add a second one. CellFormatting's guards cover the moment when neither column
            ' exists.
            DataGridView1.Columns.Clear()
            DataGridView1.DataSource = Dt
            Dim Img As New DataGridViewImageColumn
            myBmp = Image.FromFile(Logos_Dir & "GAS_PUMP.PNG")
            Img.Image = myBmp
            Img.HeaderText = "Marca"
            Img.Name = "LOGOBRAND"
            DataGridView1.Columns.Add(Img)
            DataGridView1.Columns("LOGOBRAND").DisplayIndex = 3
            DataGridView1.Columns("CIA_ID").HeaderText = "CIA ID"
            DataGridView1.Columns("Distance").HeaderText = "Dist Km"
            ' Unlike Load, the filtered view hides the distance column after renaming it.
            DataGridView1.Columns("Distance").Visible = False
            For I As Integer = 0 To DataGridView1.Rows.Count - 1

                If DataGridView1.Rows(I).Cells("CIA_ID").Value = DataGridView1.Rows(I).Cells("DORVANEX ID").Value Then
                    DataGridView1.Rows(I).DefaultCellStyle.BackColor = Color.LightBlue
                End If
                If DataGridView1.Rows(I).Cells("Tiempo Respuesta").Value.ToString().Contains("-") Then
                    DataGridView1.Rows(I).Cells("Tiempo Respuesta").Style.ForeColor = Color.Red
                End If

            Next

        Catch ex As Exception
        End Try

    End Sub

End Class
