' Rebuilds the outlet review screen for the outlet and product picked in the combo boxes. It
' clears the photo, redraws the performance graph, queries volume and score figures for the
' outlets around the selected one, and binds them to the grid with one extra row holding their
' averages. The neighbouring outlets come either from a limit on a CR column or, when the
' trade-area source is 2 and the outlet has a stored area, from the outlets whose coordinates fall
' inside that area. Grid_Averages is filled before Format_Vols_Vars_Color runs. Column colouring
' is by index, so it depends on the query's select order plus the image column inserted at
' position 0. Finally the form is resized to fit every row, the title and photo are updated, and
' Display_Avail_Pics runs last.
Imports ZedGraph
Imports System.Drawing
Imports System.Windows.Forms
Imports Syncfusion.Windows.Forms

Partial Public Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private Sub Load_List()
        Try

            ' While loading is True nothing is rebuilt; only the cursor reset after the Try block
            ' runs.
            If loading = False Then

                PictureBox1.Image = Nothing

                CreatePerformanceGraph(zg1)

                ' myOutlID is a class-level field, so the value read here stays set for other
                ' members after this call.
                myOutlID = CInt(Cbo_OUTL_ID.SelectedValue)


                ' myZone_Txt is the CR column that the distance limit is compared against, and it
                ' is also shown in the form title. A TA_Source outside 0 to 2 leaves it empty.
                Dim myZone_Txt As String = ""
                If My.Settings.TA_Source = 0 Then
                    myZone_Txt = "ATCF"
                ElseIf My.Settings.TA_Source = 1 Then
                    myZone_Txt = "CONV_RATE"
                ElseIf My.Settings.TA_Source = 2 Then
                    myZone_Txt = "Defined TA"
                End If

                Dim Current_Tact_TA_Source As Integer = My.Settings.TA_Source

                Dim myAreaID = "0"

                ' Only areas with non-null bounds count, so an outlet whose area has never been
                ' drawn falls through to the fallback below.
                Dim AREAS_DataTable = BD.queryDataTable("Select area_id from AREAS where  bounds is not null and outl_id=" & myOutlID)


                ' With no stored area the polygon query cannot run, so the source is forced to 1
                ' and the CONV_RATE limit is used whatever the setting says. The setting itself is
                ' not changed. When there are several areas, only the first row's id is used.
                If AREAS_DataTable.Rows.Count = 0 Then
                    Current_Tact_TA_Source = 1
                    myZone_Txt = "CONV_RATE"
                Else
                    myAreaID = AREAS_DataTable.Rows(0).Item(0).ToString
                End If

                ' Backslashes and single quotes are doubled so the trade-area name can sit inside
                ' a single-quoted SQL literal in the average row. For example, O'Hare becomes
                ' O''Hare.
                Dim TA_NAME_Sql As String = Replace(Replace(TA_NAME, "\", "\\"), "'", "''")

                Dim myQuery = ""

                ' Sources 0 and 1 share one query and differ only in which CR column is limited.
                ' The UNION's second SELECT builds the average row. Its columns are positional, so
                ' the quoted name lands in the OUTL_NAME column, OUTL_NAME lands in ID, and
                ' 'NADA1' lands in Marca1. Rank -1 sorts that row ahead of any outlet row with a
                ' larger rank. Both halves join CR rows for tactic 0 or the active tactic. The
                ' final inner join to PRODS drops any row whose ref_prod has no PRODS entry.
                If Current_Tact_TA_Source <= 1 Then
                    myQuery = "select  tab1.* from   (  SELECT  OUTL_NAME,  " &
                       "Round(VVSR_TAC.LOC_VOL,0) AS `Vol Ubic`, " &
                       "Round(VVSR_TAC.FL_Vol,0) AS `Vol Inver`, " &
                       "Round(VVSR_TAC.BRD_Vol,0) AS 'Vol Marca'," &
                       "Round(VVSR_TAC.PRICE_Vol,0) AS `Vol Precio`,  " &
                       "Round(VVSR_TAC.OPer_Vol,0) AS `Vol OPer`,  " &
                       "Round(VVSR_TAC.CALC_AFT_CIERRE,0) AS `Vol Real`,  " &
                       "Round(VVSR_TAC.DMD_SCR,0) AS `Var Dem`,   " &
                       "Round(VVSR_TAC.Traffic_SCR,0) AS `Var Flujo`,  " &
                       "Round(VVSR_TAC.Fac_SCR,0) AS `Var Inver`," &
                       "Round(VVSR_TAC.BA_SCR,0) AS `Var PM`," &
                       "Round(VVSR_TAC.BC_SCR*100,0) AS `Var GM`,  " &
                       "Round(VVSR_TAC.Price_SCR,0) AS `VAR Precio`,    " &
                       "Round(VVSR_TAC.Merch_SCR,0) AS `Var Merc`,  " &
                       "Round(VVSR_TAC.AREA_SCR,0) AS `Var Entor`,   " &
                       "Round(VVSR_TAC.Calc_vol/VVSR_TAC.Oper_vol,2) AS `Oper Efft` ,Round(" &
                       If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") &
                       "CR.CONV_RATE ,2) As Dist, Round(CR.CONV_RATE ,2) As Rank, Ref_Prod, OUTL_ID As ID, br_name as Marca1,GET_LK(TYPE_OF_OPERATION, 1,'TYPE_OF_OPERATION') as Type_of_operation  " &
                       " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID " &
                       " AND (CR.TACTIC_ID=0 OR  CR.TACTIC_ID=" & Active_TACTIC_ID.ToString & " ) " &
                       " WHERE(VVSR_TAC.Calc_Vol > 0)   " &
                       " And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID.ToString & " " &
                       " AND CR." & myZone_Txt & "<=" & If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance).ToString(Globalization.CultureInfo.InvariantCulture) &
                       "    And CR.FR_OUTL_ID=" & myOutlID.ToString & " " &
                       " AND REF_PROD =" & cbo_Product.SelectedValue.ToString &
                       " Union " & " SELECT '" & TA_NAME_Sql & "' As ID,  Round(Avg(VVSR_TAC.LOC_VOL),0) AS `Vol Ubic`, " &
                       "Round(Avg(VVSR_TAC.FL_Vol),0) AS `Vol Inver`,    " &
                       "Round(Avg(VVSR_TAC.BRD_Vol),0) AS `Vol Marca`,  " &
                       "Round(Avg(VVSR_TAC.PRICE_Vol),0) AS `Vol Precio`,  " &
                       "Round(Avg(VVSR_TAC.OPer_Vol),0) AS `Vol OPer`,   " &
                       "Round(Avg(VVSR_TAC.CALC_AFT_CIERRE),0) AS `Vol Real`,    " &
                       "Round(Avg(VVSR_TAC.DMD_SCR),0) AS `Var Dem`,     " &
                       "Round(Avg(VVSR_TAC.Traffic_SCR),0) AS `Var Flujo`,    " &
                       "Round(Avg(VVSR_TAC.Fac_SCR),0) AS `Var Inver`,  " &
                       "Round(Avg(VVSR_TAC.BA_SCR),0) AS `Var PM`,  " &
                       "Round(Avg(VVSR_TAC.BC_SCR*100),0) AS `Var GM`,     " &
                       "Round(Avg(VVSR_TAC.Price_SCR),0) AS `VAR Precio`,      " &
                       "Round(Avg(VVSR_TAC.Merch_SCR),0) AS `Var Merc`,     " &
                       "Round(Avg(VVSR_TAC.AREA_SCR),0) AS `Var Entor`,    " &
                       "Round(Avg(VVSR_TAC.Calc_vol/VVSR_TAC.Oper_vol),2) AS `Oper Efft` ,   " &
                       " 0 as Dist , -1 as Rank, ref_prod, OUTL_NAME, 'NADA1',GET_LK(TYPE_OF_OPERATION, 1,'TYPE_OF_OPERATION') as Type_of_operation   " &
                       " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID " &
                       "AND (CR.TACTIC_ID=0 OR  CR.TACTIC_ID=" & Active_TACTIC_ID & " ) " &
                       " WHERE(VVSR_TAC.Calc_Vol > 0)   AND CR." & myZone_Txt & "<=" & If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance).ToString(Globalization.CultureInfo.InvariantCulture) &
                       " And CR.FR_OUTL_ID=" & myOutlID.ToString & " AND REF_PROD =" & cbo_Product.SelectedValue.ToString & " And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID.ToString & ") tab1 " &
                       " inner join  PRODS ON PRODS.ref_prod=tab1.ref_prod  order by tab1.rank "

                ElseIf Current_Tact_TA_Source = 2 Then

                    ' The limit setting is converted back on the way in (km divided by 1.609344)
                    ' and the displayed Dist is multiplied by 1.609344. With a 10 km setting, CR
                    ' values are compared against about 6.2137, and a CR rate of 5 shows as 8.05.
                    ' Here Conv_Unit only scales the displayed Dist. No distance limit applies in
                    ' this branch, because the area polygon decides which outlets appear.
                    Dim Conv_Unit As String = If(My.Settings.TA_UNIT = "KM", "1.609344*", " ")

                    ' ST_CONTAINS tests each outlet's point against the bounds of area myAreaID.
                    ' The point is built latitude first, so the stored bounds must use the same
                    ' axis order or no outlet will match.
                    myQuery = "select  tab1.* from   (  SELECT  OUTL_NAME,  Round(VVSR_TAC.LOC_VOL,0) AS `Vol Ubic`, " &
                       "Round(VVSR_TAC.FL_Vol,0) AS `Vol Inver`, " &
                       "Round(VVSR_TAC.BRD_Vol,0) AS 'Vol Marca'," &
                       "Round(VVSR_TAC.PRICE_Vol,0) AS `Vol Precio`,  " &
                       "Round(VVSR_TAC.OPer_Vol,0) AS `Vol OPer`,  " &
                       "Round(VVSR_TAC.CALC_AFT_CIERRE,0) AS `Vol Real`,  " &
                       "Round(VVSR_TAC.DMD_SCR,0) AS `Var Dem`,   " &
                       "Round(VVSR_TAC.Traffic_SCR,0) AS `Var Flujo`,  " &
                       "Round(VVSR_TAC.Fac_SCR,0) AS `Var Inver`," &
                       "Round(VVSR_TAC.BA_SCR,0) AS `Var PM`," &
                       "Round(VVSR_TAC.BC_SCR*100,0) AS `Var GM`,  " &
                       "Round(VVSR_TAC.Price_SCR,0) AS `VAR Precio`,    " &
                       "Round(VVSR_TAC.Merch_SCR,0) AS `Var Merc`,  " &
                       "Round(VVSR_TAC.AREA_SCR,0) AS `Var Entor`,   " &
                       "Round(VVSR_TAC.CALC_AFT_CIERRE/VVSR_TAC.Oper_vol,2) AS `Oper Efft` ,Round(" & Conv_Unit &
                       "CR.CONV_RATE ,2) As Dist, Round(CR.CONV_RATE ,2) As Rank,  Ref_Prod, OUTL_ID As ID, br_name as Marca1,GET_LK(TYPE_OF_OPERATION, 1,'TYPE_OF_OPERATION') as Type_of_operation " &
                       " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID " &
                       " AND (CR.TACTIC_ID=0 OR  CR.TACTIC_ID=" & Active_TACTIC_ID.ToString & " ) " &
                       " WHERE(VVSR_TAC.Calc_Vol > 0)   " &
                       " And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID.ToString & " " &
                       " And ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID= " & myAreaID & " )," &
                       " point( VVSR_TAC.LATY_NUM, VVSR_TAC.LONX_NUM)) " &
                       "     And CR.FR_OUTL_ID=" & myOutlID.ToString & "" &
                       " And REF_PROD =" & cbo_Product.SelectedValue.ToString &
                       " Union "

                    ' The average row repeats the same area, outlet, product and tactic filters as
                    ' the first SELECT, so it averages exactly the outlets listed above it.
                    myQuery = myQuery & " Select '" & TA_NAME_Sql & "' As ID,  Round(Avg(VVSR_TAC.LOC_VOL),0) AS `Vol Ubic`, " &
                       "Round(Avg(VVSR_TAC.FL_Vol),0) AS `Vol Inver`,    " &
                       "Round(Avg(VVSR_TAC.BRD_Vol),0) AS `Vol Marca`,  " &
                       "Round(Avg(VVSR_TAC.PRICE_Vol),0) AS `Vol Precio`,  " &
                       "Round(Avg(VVSR_TAC.OPer_Vol),0) AS `Vol OPer`,   " &
                       "Round(Avg(VVSR_TAC.CALC_AFT_CIERRE),0) AS `Vol Real`,    " &
                       "Round(Avg(VVSR_TAC.DMD_SCR),0) AS `Var Dem`,     " &
                       "Round(Avg(VVSR_TAC.Traffic_SCR),0) AS `Var Flujo`,    " &
                       "Round(Avg(VVSR_TAC.Fac_SCR),0) AS `Var Inver`,  " &
                       "Round(Avg(VVSR_TAC.BA_SCR),0) AS `Var PM`,  " &
                       "Round(Avg(VVSR_TAC.BC_SCR*100),0) AS `Var GM`,     " &
                       "Round(Avg(VVSR_TAC.Price_SCR),0) AS `VAR Precio`,      " &
                       "Round(Avg(VVSR_TAC.Merch_SCR),0) AS `Var Merc`,     " &
                       "Round(Avg(VVSR_TAC.AREA_SCR),0) AS `Var Entor`,    " &
                       "Round(Avg(VVSR_TAC.Calc_vol/VVSR_TAC.Oper_vol),2) AS `Oper Efft` ,   " &
                       " 0 as Dist , -1 as Rank, ref_prod, OUTL_NAME, 'NADA1',GET_LK(TYPE_OF_OPERATION, 1,'TYPE_OF_OPERATION') as Type_of_operation    " &
                       " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID " &
                       " AND (CR.TACTIC_ID=0 OR  CR.TACTIC_ID=" & Active_TACTIC_ID.ToString & " ) " &
                       "  WHERE(VVSR_TAC.Calc_Vol > 0)   " &
                       " And ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=" & myAreaID & ")," &
                       " point( VVSR_TAC.LATY_NUM, VVSR_TAC.LONX_NUM))  And CR.FR_OUTL_ID=" & myOutlID.ToString & " AND REF_PROD =" & cbo_Product.SelectedValue.ToString & " And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID.ToString & ") " &
                       "  tab1 " &
                       " inner join  PRODS ON PRODS.ref_prod=tab1.ref_prod  order by tab1.rank "

                End If

                Dim ds_GRID As New DataSet
                ds_GRID = BD.queryDataSet(myQuery)

                Dim Sum_Val As Integer


                ' Indexes 2 to 14 of the data table run from Vol Inver through Var Entor. Only
                ' rows with Rank <> -1 count, which keeps the SQL average row out of its own
                ' average. Each sum is rounded to a whole number before dividing by the row count.
                ' For example, Vol Inver values 100, 150 and 200 sum to 450, and 450 / 3 = 150.
                For myCol_Index = 2 To 14

                    Sum_Val = CInt(DORVANEXRound(NZ(ds_GRID.Tables(0).Compute("Sum([" & ds_GRID.Tables(0).Columns(myCol_Index).ColumnName.ToString & "])", "[Rank] <> -1"), 0), 0))
                    Grid_Averages(myCol_Index) = CDbl(DORVANEXRound(Sum_Val / ds_GRID.Tables(0).Select("[Rank] <> -1").Length, 0))
                Next
                ' These fixed values overwrite slots 15, 16 and 12; slot 12's value replaces the
                ' one computed in the loop above.
                Grid_Averages(15) = 100
                Grid_Averages(12) = 100
                Grid_Averages(16) = 1


                Dim Right_Counter As Integer = 0


                Dim CONT_GRAPH_Height As Integer = SplitContainer1.Height

                With DataGridView1

                    ' Clearing columns first removes the image column inserted on a previous call,
                    ' so repeated reloads do not stack extra Marca columns.
                    .Columns.Clear()
                    Dim sizeMode = .AutoSizeColumnsMode ' Mono's DataGridView fails sizing cells while it binds
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                    .DataSource = ds_GRID.Tables(0)

                    ' The image column's Image is the default shown in every row, so every outlet
                    ' row shows the same GAS1.png bitmap. Image.FromFile throws if the file is
                    ' missing, and the catch below reports it.
                    Dim myImgColumn As New DataGridViewImageColumn
                    Dim imageBMP16 As New Bitmap(16, 16)
                    imageBMP16 = CType(Image.FromFile(Logos_Dir & "GAS1.png"), Bitmap)
                    myImgColumn.Image = imageBMP16
                    myImgColumn.HeaderText = "Marca"
                    myImgColumn.Name = "Marca"
                    ' Inserting at position 0 shifts every bound column one place right. Grid
                    ' column 1 is OUTL_NAME, 2 is Vol Ubic, 8 is Var Dem and 16 is Oper Efft,
                    ' which is what the header colours and tooltips below rely on.
                    DataGridView1.Columns.Insert(0, myImgColumn)
                    .AutoSizeColumnsMode = sizeMode

                    .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText


                    ''muestra la primera columna con los numeros de fila
                    .RowHeadersVisible = True


                    .Columns(0).Width = 30
                    .Columns(1).Width = 90

                    ' Rank stays bound even though it is hidden, because the averages and the sort
                    ' order depend on it.
                    .Columns("Ref_Prod").Visible = False ' Mono matches column names with case
                    .Columns("Rank").Visible = False
                    .Columns("ID").Visible = False
                    .Columns("Marca1").Visible = False
                    .Columns("Type_of_operation").Visible = False

                    Dim defaultStyle As New DataGridViewCellStyle()
                    defaultStyle.Font = New Font("Verdana", 8, FontStyle.Bold)

                    Format_Vols_Vars_Color()

                    ' Without this the header BackColor and ForeColor styles set below are not
                    ' drawn.
                    .EnableHeadersVisualStyles = False

                    .Columns(0).HeaderCell.Style.BackColor = Color.LightGray
                    .Columns(1).HeaderCell.Style.BackColor = Color.LightGray

                    .Columns(2).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(3).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(4).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(5).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(6).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(7).HeaderCell.Style.BackColor = Color.Black
                    .Columns(7).HeaderCell.Style.ForeColor = Color.White

                    .Columns(8).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(8).ToolTipText = "Demanda o Suporte Residencial"

                    .Columns(9).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(10).HeaderCell.Style.BackColor = Color.Yellow

                    .Columns(11).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(11).ToolTipText = "Presencia de Marca"

                    .Columns(12).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(12).ToolTipText = "Gestión de Marca"

                    .Columns(13).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(13).ToolTipText = "Precio"

                    .Columns(14).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(15).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(16).HeaderCell.Style.BackColor = Color.Black
                    .Columns(16).HeaderCell.Style.ForeColor = Color.White
                    .Columns(16).ToolTipText = "Operación"

                    .ClearSelection()
                    .CurrentCell = Nothing


                    ' Height covers the displayed rows plus the header. Width sums every column,
                    ' because the None state matches all columns, hidden ones included.
                    .Height = .Rows.GetRowsHeight(DataGridViewElementStates.Displayed) + .ColumnHeadersHeight + 2
                    .Width = .Columns.GetColumnsWidth(DataGridViewElementStates.None)

                    .EndEdit()

                End With

                SplitContainer1.FixedPanel = FixedPanel.Panel1

                ' Unlike the grid height above, this counts every row, not just the displayed
                ' ones. The form is then grown so the whole grid fits below the fixed top panel,
                ' with the status bar and a 45-pixel margin added.
                Right_Counter = DataGridView1.Rows.GetRowsHeight(DataGridViewElementStates.None) + DataGridView1.ColumnHeadersHeight + 2

                Me.Height = SplitContainer1.Top + SplitContainer1.Panel1.Height + Right_Counter + SS_STATUS_BAR_BOTTOM.Height + 45

                ' When the source was forced to 1 above, the title shows CONV_RATE rather than the
                ' configured source.
                Me.Text = "DORVANEX ID: " + Cbo_OUTL_ID.Text & " | " & myZone_Txt

                ' The uppercase .JPG name is tried first, then the lowercase one. Only the
                ' uppercase match also loads PictureBox1; a lowercase match only sets the browser
                ' URL, and the picture box stays as cleared at the start of the method.
                If Web_Exist(Photos_Dir & myOutlID & "A.JPG") Then
                    WebBrowser1.Url = New Uri(Photos_Dir & myOutlID & "A.JPG")
                    LoadWebImageToPictureBox(PictureBox1, Photos_Dir & myOutlID & "A.JPG", "")

                ElseIf Web_Exist(Photos_Dir & myOutlID & "A.jpg") Then
                    WebBrowser1.Url = New Uri(Photos_Dir & myOutlID & "A.jpg")


                Else
                    PictureBox1.Image = Nothing

                End If



                DataGridView1.BorderStyle = BorderStyle.Fixed3D

                DataGridView1.ClearSelection()

                ' Headers are translated from each column's Name, not its current HeaderText. This
                ' runs after all other column setup so the translated text is what shows.
                For iii As Integer = 0 To DataGridView1.ColumnCount - 1
                    DataGridView1.Columns(iii).HeaderText = Translated_Str(DataGridView1.Columns(iii).Name)
                Next

                Display_Avail_Pics()

            End If

        Catch ex As Exception
            ' Any failure during the rebuild is only shown to the user. The grid and form may be
            ' left partly updated, and execution continues to the cursor reset.
            MsgBox(ex.Message)
        End Try

        Cursor.Current = Cursors.Default

    End Sub

End Class
