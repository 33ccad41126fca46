' Fills the brand or zone combo and the outlet combo for the selected product, draws a per-product
' volume bar chart for one outlet, and loads and formats the grid when an outlet is picked. The
' Marca checkbox switches both combo fills between brand mode and JEFE_ZONA mode. Picking a brand
' or zone runs Load_ID_Combo, which stores the outlet list in the class-level dt_sites. Picking an
' outlet then fills DataGridView1 through Load_List or Load_Comparison, chosen by RadioButton1.
' All queries share Utilities.Active_TACTIC_ID, Utilities.Language and the class-level Sql_Strg.
Imports System.Data.OleDb
Imports System.Data
Imports ZedGraph
Imports MySql.Data.MySqlClient


Partial Public Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm

    Public Sub Bind_Brand_Combo()
        ' Stops when no product is chosen, where the selected value is -1 or nothing.
        If cbo_Product.SelectedValue = -1 Or cbo_Product.SelectedValue Is Nothing Then Exit Sub
        Dim myStr As String = ""
        If Marca.Checked = True Then
            ' In brand mode a fixed 'ALL BRANDS' row comes before the product's distinct brand
            ' names. Both columns hold the name, so value and display text match, and
            ' Load_ID_Combo checks for that literal text.
            myStr = "select 'ALL BRANDS' as Brands,'ALL BRANDS' UNION Select distinct Br_name, Br_name from VVSR_TAC where Ref_Prod=" & cbo_Product.SelectedValue & ";"
        Else
            ' In zone mode the display column is the lookup column named by Utilities.Language,
            ' falling back to CODE_NAME when that value is an empty string. BASE_CODE is the value
            ' that Load_ID_Combo later matches against JEFE_ZONA_ID.
            myStr = "select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK " & "WHERE LK_GRP_NAME LIKE 'JEFE_ZONA' order by BASE_CODE"
        End If

        Utilities.FillComboBox(cbo_Brand, BD.QueryView(myStr), False, "")
    End Sub

    Public Sub Load_ID_Combo()


        Dim prod_id As Integer = CInt(cbo_Product.SelectedValue)
        ' CInt of an unset value gives 0, so with no product chosen the outlet combo keeps its old
        ' contents.
        If prod_id > 0 Then
            If cbo_Brand.Text = "ALL BRANDS" Then

                ' Product columns are chosen by name pattern, so product 2 reads P2_Vol,
                ' P2_OFFR_ANS and P2_VOL. The first half takes outlets with nonzero volume,
                ' OFFR_ANS of 1 and operation type below 5 that are not already in OUTL_TAC for
                ' the active tactic. The UNION then adds every OUTL_TAC row of that tactic and
                ' drops duplicate rows. Display text is "id | name".
                Sql_Strg = "SELECT OUTL_ID, " & " concat(convert(OUTL_ID, char(10)),' | ', OUTL_Name) as auzx" & ", GET_LK(TYPE_OF_OPERATION, 2,'TYPE_OF_OPERATION') As TYPE_OF_OPERATION " & " from OUTL where (P" & cbo_Product.SelectedValue & "_Vol<>0 " & " and (P" & cbo_Product.SelectedValue & "_OFFR_ANS=1)  " & " And (Type_of_Operation<5)) " & " And OUTL_ID Not in (Select OUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & Utilities.Active_TACTIC_ID & " and P" & cbo_Product.SelectedValue & "_VOL>0 And (Type_of_Operation<5)) " & " Union " & "Select OUTL_ID, concat(convert(OUTL_ID, char(10)),' | ', OUTL_Name), GET_LK(TYPE_OF_OPERATION, 2,'TYPE_OF_OPERATION') As TYPE_OF_OPERATION  " & " FROM OUTL_TAC Where TACTIC_ID=" & Utilities.Active_TACTIC_ID & " Order by OUTL_ID;"



            Else
                If Marca.Checked = True Then
                    ' Same query restricted to the chosen brand, with the brand text escaped
                    ' before it is placed in quotes. The OUTL_TAC half is not brand-filtered.
                    Sql_Strg = "SELECT OUTL_ID, " & " concat(convert(OUTL_ID, char(10)),' | ', OUTL_Name) as auzx" & ", GET_LK(TYPE_OF_OPERATION, 2,'TYPE_OF_OPERATION') As TYPE_OF_OPERATION " & " from OUTL where ((P" & cbo_Product.SelectedValue & "_BR_NAME='" & MySqlHelper.EscapeString(cbo_Brand.Text) & "') And P" & cbo_Product.SelectedValue & "_Vol<>0 " & " and (P" & cbo_Product.SelectedValue & "_OFFR_ANS=1)  " & " And (Type_of_Operation<5)) " & " And OUTL_ID Not in (Select OUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & Utilities.Active_TACTIC_ID & " and P" & cbo_Product.SelectedValue & "_VOL>0 And (Type_of_Operation<5)) " & " Union " & "Select OUTL_ID, concat(convert(OUTL_ID, char(10)),' | ', OUTL_Name), GET_LK(TYPE_OF_OPERATION, 2,'TYPE_OF_OPERATION') As TYPE_OF_OPERATION  " & " FROM OUTL_TAC Where TACTIC_ID=" & Utilities.Active_TACTIC_ID & " Order by OUTL_ID;"
                Else
                    ' Same query restricted to outlets whose JEFE_ZONA_ID equals the zone combo's
                    ' selected value.
                    Sql_Strg = "SELECT OUTL_ID, " & " concat(convert(OUTL_ID, char(10)),' | ', OUTL_Name) as auzx , GET_LK(TYPE_OF_OPERATION, 2,'TYPE_OF_OPERATION') As TYPE_OF_OPERATION" & " from OUTL where ((JEFE_ZONA_ID='" & MySqlHelper.EscapeString(Convert.ToString(cbo_Brand.SelectedValue)) & "')   And P" & cbo_Product.SelectedValue & "_Vol<>0 " & " and (P" & cbo_Product.SelectedValue & "_OFFR_ANS=1)  " & " And (Type_of_Operation<5)) " & " And OUTL_ID Not in (Select OUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & Utilities.Active_TACTIC_ID & " and P" & cbo_Product.SelectedValue & "_VOL>0 And (Type_of_Operation<5)) " & " Union " & "Select OUTL_ID, concat(convert(OUTL_ID, char(10)),' | ', OUTL_Name), GET_LK(TYPE_OF_OPERATION, 2,'TYPE_OF_OPERATION') As TYPE_OF_OPERATION  " & " FROM OUTL_TAC Where TACTIC_ID=" & Utilities.Active_TACTIC_ID & " Order by OUTL_ID;"
                End If
            End If

            dt_sites = BD.queryDataTable(Sql_Strg)

            Utilities.FillComboBox(Cbo_OUTL_ID, dt_sites, False, "")
        End If

    End Sub

    Private Sub CreatePerformanceGraph(ByVal zg1 As ZedGraphControl)

        ' While a combo is being bound, SelectedValue can still be a DataRowView instead of the
        ' ID, so the chart is skipped.
        If TypeOf Cbo_OUTL_ID.SelectedValue Is DataRowView Then Exit Sub
        If Cbo_OUTL_ID.SelectedValue Is Nothing Then Exit Sub
        Dim strSQL As String
        Dim dt_loc As DataSet = New DataSet
        Dim dt_dir As DataSet = New DataSet

        'get a reference to the GraphPane
        Dim myPane As GraphPane = zg1.GraphPane
        ' Clearing both lists stops repeated calls from stacking bars, and stacking the text
        ' labels that CreateBarLabels adds to GraphObjList.
        myPane.CurveList.Clear()
        myPane.GraphObjList.Clear()

        Dim myOutlID As String
        Dim oulet_clien As DataTable
        ' The JPCST model reads CLNT_OUTL_ID and other models read CLIENT_ID. This local myOutlID
        ' only feeds the chart title and is separate from the class-level one used in Clear_Photo.
        oulet_clien = BD.queryDataTable("Select " & If(Utilities.Model = "JPCST", "CLNT_OUTL_ID", "CLIENT_ID") & " From OUTL Where OUTL_ID =" & Cbo_OUTL_ID.SelectedValue.ToString())
        If oulet_clien.Rows.Count > 0 Then
            myOutlID = oulet_clien.Rows(0)(0).ToString
        Else
            myOutlID = ""
        End If
        If UCase(Utilities.Language) = "SPANISH" Then
            ' The ID suffix is added only when the ID is neither empty nor "0".
            myPane.Title.Text = "Análisis de Desempeño " & IIf(myOutlID <> "" And myOutlID <> "0", " - Cod. - " & myOutlID, "")
            myPane.Title.FontSpec.Size = 20
            myPane.Title.FontSpec.IsBold = True
            ' Set the XAxis title
            myPane.XAxis.Title.Text = "Productos"
            myPane.YAxis.Title.Text = "Volumenes"
        Else
            myPane.Title.Text = "Performance Analysis " & IIf(myOutlID <> "" And myOutlID <> "0", " - Client ID - " & myOutlID, "")
            myPane.Title.FontSpec.Size = 20
            myPane.Title.FontSpec.IsBold = True
            ' Set the XAxis title
            myPane.XAxis.Title.Text = "Products"
            myPane.YAxis.Title.Text = "Volume"
        End If

        Dim Dt As New DataTable

        ' Rows are read by position 0 to 6 below, so the column order here must stay fixed. Only
        ' products with CALC_VOL above 0 are charted, in Ref_Prod order.
        strSQL = "Select Loc_Vol,FL_Vol, BRD_Vol, Price_Vol, OPer_Vol, CALC_AFT_CIERRE, Ref_Prod " & " from VVSR_TAC where OUTL_ID=" & Cbo_OUTL_ID.SelectedValue & " And TACTIC_ID=" & Utilities.Active_TACTIC_ID & "  And CALC_VOL>0 Order by Ref_Prod;"
        Dt = BD.queryDataTable(strSQL)

        ' With no rows the pane is already cleared, so it is repainted empty.
        If Dt.Rows.Count = 0 Then
            zg1.Invalidate()
            Exit Sub
        End If
        Dim Moy As DataRow = Dt.Rows(0)

        ' Each array has one slot per row, so index i lines up with x-axis label i.
        Dim Loc(Dt.Rows.Count - 1) As Double
        Dim inf_Loc(Dt.Rows.Count - 1) As Double
        Dim Brd(Dt.Rows.Count - 1) As Double
        Dim Prc(Dt.Rows.Count - 1) As Double
        Dim Oper(Dt.Rows.Count - 1) As Double
        Dim Calc(Dt.Rows.Count - 1) As Double
        Dim Product(Dt.Rows.Count - 1) As String
        Dim nomes_prod() As String


        If UCase(Utilities.Language) = "SPANISH" Then
            ' The array is indexed by Ref_Prod, so Ref_Prod must be 0 to 4. Slot 4 takes its label
            ' from the PRODS abbreviation, with "" as the fallback passed to Class1.NZ.
            nomes_prod = {"", "GAS - " & myUnit(1), "DSL - " & myUnit(2), "T-C - " & myUnit(3), Class1.NZ(BD.QueryView("SELECT max(Abreviacion) FROM PRODS WHERE Ref_Prod=4 ").Rows(0)(0), "") & myUnit(4)}
        Else
            nomes_prod = {"", "GAS - " & myUnit(1), "DSL - " & myUnit(2), "CST - " & myUnit(3), Class1.NZ(BD.QueryView("SELECT max(Abreviacion) FROM PRODS WHERE Ref_Prod=4 ").Rows(0)(0), "") & myUnit(4)}
        End If

        Dim myBar As BarItem
        For i As Integer = 0 To Dt.Rows.Count - 1
            Product(i) = nomes_prod(Class1.NZ(Dt.Rows(i)(6), 0))
            Loc(i) = Class1.NZ(Dt.Rows(i)(0), 0)
            inf_Loc(i) = Class1.NZ(Dt.Rows(i)(1), 0)
            Brd(i) = Class1.NZ(Dt.Rows(i)(2), 0)
            Prc(i) = Class1.NZ(Dt.Rows(i)(3), 0)
            Oper(i) = Class1.NZ(Dt.Rows(i)(4), 0)
            Calc(i) = Class1.NZ(Dt.Rows(i)(5), 0)
        Next


        ' The six series are added in this order, which sets the legend order and each bar's place
        ' within a product group. Passing Nothing for X plots the bars at ordinal positions that
        ' match the text labels.
        myBar = myPane.AddBar(If(UCase(Utilities.Language) = "SPANISH", "Ubic", "Loc"), Nothing, Loc, Color.Green)
        myBar.Bar.Fill = New Fill(Color.MediumSeaGreen, Color.White, -45.0F)

        myBar = myPane.AddBar(If(UCase(Utilities.Language) = "SPANISH", "Inver", "Fac"), Nothing, inf_Loc, Color.YellowGreen)
        myBar.Bar.Fill = New Fill(Color.Yellow, Color.White, -45.0F)


        myBar = myPane.AddBar(If(UCase(Utilities.Language) = "SPANISH", "Marca", "Brand"), Nothing, Brd, Color.Red)
        myBar.Bar.Fill = New Fill(Color.Tomato, Color.White, -45.0F)

        myBar = myPane.AddBar(If(UCase(Utilities.Language) = "SPANISH", "Precio", "Price"), Nothing, Prc, Color.Red)
        myBar.Bar.Fill = New Fill(Color.Orange, Color.White, -45.0F)
        myBar = myPane.AddBar(If(Utilities.Language = "SPANISH", "Oper", "Oper"), Nothing, Oper, Color.Blue)
        myBar.Bar.Fill = New Fill(Color.LightSkyBlue, Color.White, -45.0F)
        myBar = myPane.AddBar(If(UCase(Utilities.Language) = "SPANISH", "Real", "Calc"), Nothing, Calc, Color.Black)
        myBar.Bar.Fill = New Fill(Color.White, Color.Black, -45.0F)


        myPane.XAxis.MajorTic.IsBetweenLabels = True

        myPane.XAxis.MajorGrid.IsVisible = True
        myPane.XAxis.MajorGrid.DashOff = 0

        ' Set the XAxis labels


        myPane.XAxis.Scale.TextLabels = Product
        myPane.XAxis.Scale.FontSpec.IsBold = True
        myPane.XAxis.Scale.FontSpec.Size = 14

        ' A Text axis treats TextLabels as ordinal categories, one per product row.
        myPane.XAxis.Type = AxisType.Text

        ' Fill the axis background with a gradient
        myPane.Chart.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 166), 90.0F)
        myPane.Chart.Border.GradientFill = New Fill(Color.White, Utilities.DORVANEX_APP_COLOR, Color.White, 45.0F)
        myPane.Fill = New Fill(Color.White, Utilities.DORVANEX_APP_COLOR, Color.White, 45.0F)
        ' AxisChange sets the scale ranges first, and CreateBarLabels uses them to place the value
        ' labels. With "#,###", 12345 shows as "12,345" and 0 shows as an empty string.
        zg1.AxisChange()
        Try
            BarItem.CreateBarLabels(myPane, True, "#,###", "Arial", 16, Color.Black, True, False, False)
        Catch ex As Exception
            ' A labelling failure is reported in a message box, and the bars are still repainted.
            MsgBox("@Graph: " & ex.Message)
        End Try
        zg1.Invalidate()


    End Sub
    Sub logo()
        Dim img As New DataGridViewImageColumn()

        ' Opening Quadator.bmp and disposing it at once makes this method throw when that file is
        ' missing, before the grid is changed.
        Dim imag As New Bitmap(Utilities.Logos_Dir & "Quadator.bmp")
        imag.Dispose()

        With img

            ' The PNG name comes from column 2 of the grid's first row, so the grid needs at least
            ' one row. Inserting at index 1 shifts the existing columns right, and that first
            ' row's image shows in every cell of the new column.
            .Image = New Bitmap(Utilities.Logos_Dir & Me.DataGridView1(2, 0).Value.ToString() + ".png")
            .Name = "Brand"
            .HeaderText = "Brand"

        End With
        Me.DataGridView1.Columns.Insert(1, img)

    End Sub

    Private Sub cbo_Brand_SelectedvalueChanged(sender As Object, e As EventArgs) Handles cbo_Brand.SelectedValueChanged
        If TypeOf cbo_Brand.SelectedValue Is DataRowView Then Exit Sub

        ' The loading flag stops outlet reloads while the form is still setting up its combos.
        If cbo_Brand.SelectedValue <> "" And Not loading Then
            Load_ID_Combo()
        End If


    End Sub

    Private Sub Clear_Photo()

        ' The old image is disposed only after the PictureBox holds the new one, so the control
        ' never shows a disposed image. The message is shown even when there was no image.
        If PictureBox1.Image Is Nothing = False Then
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = Image.FromFile(Utilities.Logos_Dir & "DORVANEX1.JPG")
            oldImage.Dispose()
        End If
        MsgBox("No Picture available for outlet " & myOutlID)

    End Sub

    Private Sub EDS_ID_SelectedValueChanged(sender As Object, e As EventArgs) Handles Cbo_OUTL_ID.SelectedValueChanged
        If TypeOf Cbo_OUTL_ID.SelectedValue Is DataRowView Then Exit Sub
        If Cbo_OUTL_ID.SelectedValue Is Nothing Then Exit Sub

        Cursor.Current = Cursors.WaitCursor
        ' Without a product, the grid loads would have no product to work with.
        If cbo_Product.SelectedIndex = -1 Then Exit Sub

        If RadioButton1.Checked = True Then
            Load_List()
        Else
            Load_Comparison()
        End If


        ' Column 2's header is coloured only in wide layouts with more than 10 columns.
        If DataGridView1.Columns.Count > 10 Then DataGridView1.Columns(2).HeaderCell.Style.BackColor = Color.MediumSeaGreen

        With DataGridView1
            For k As Integer = 0 To DataGridView1.ColumnCount - 1
                If Not (Nothing Is .Columns(k).ValueType) Then
                    ' Int16, Int32 and Int64 type names all contain "Int", so 1234567 shows as
                    ' "1,234,567". Double and Decimal use up to two decimals, so 1234.5 shows as
                    ' "1,234.5". Under both patterns 0 shows as an empty string.
                    If .Columns(k).ValueType.Name.ToString.Contains("Int") Then
                        .Columns(k).DefaultCellStyle.Format = "###,###,###"
                    Else
                        If .Columns(k).ValueType.Name = "Double" Or .Columns(k).ValueType.Name = "Decimal" Then
                            .Columns(k).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                End If
            Next
            ' Clearing the selection and the current cell leaves no row highlighted after the
            ' reload.
            .ClearSelection()
            .CurrentCell = Nothing
        End With
        Cursor.Current = Cursors.Default
    End Sub


End Class
