' Shows per-store results for one tactic in a data-bound grid and colours volume cells by
' comparing each with a neighbouring volume. Load builds a query over VVSR_TAC joined to PRODS,
' TAC_DESCRIPTION and LK, binds the resulting DataTable to GridDataBoundGrid1 and hooks
' QueryCellInfo and PrepareViewStyleInfo, which restyle cells whenever the grid asks for them. A
' right click stores the STORE value of the current row in MY_ID, which the context-menu handlers
' use to open a photo or one-page form or to centre the map. ini must run before the photo or map
' menus are used, because _MyMap is only set there.
Imports System.Data.SqlClient
Imports System.IO
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Collections
Imports ZALLALIA.Utilities
Imports Syncfusion.Drawing
Imports Syncfusion.Windows.Forms


Public Class Frm_Tactic_Results
    Private theFilterBar As Syncfusion.Windows.Forms.Grid.GridFilterBar
    Private dt As DataTable
    Private currentTableName As String
    Private _MyMap As GMap.NET.WindowsForms.GMapControl
    Dim MY_ID As Integer

    ''' <summary>
    ''' Keeps the map control that the photo form and the map menu use for this store.
    ''' </summary>
    Public Sub ini(myDORVANEXMap As GMap.NET.WindowsForms.GMapControl)
        _MyMap = myDORVANEXMap
    End Sub
    Private Sub Frm_Tactic_Results_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        dt = New DataTable()
        Me.GridDataBoundGrid1.DefaultRowHeight = 18
        Me.GridDataBoundGrid1.DefaultColWidth = 70

        Dim Sql_string As String = ""
        Dim _Vol_Factor As Single = 1
        ' The WHERE clause filters VVSR_TAC on this fixed tactic ID.
        Dim Tactic_ID As Integer = 921
        Dim _Fill_SQL As String = ""
        ' Both products 1 and 2 are kept when the combo shows "GASOLINE & DIESEL" or the model is
        ' JPCST; otherwise only product 1 is kept. Or evaluates both sides.
        If cbo_Product.Text = "GASOLINE & DIESEL" Or Model = "JPCST" Then
            _Fill_SQL = "VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2"
        Else
            _Fill_SQL = "VVSR_TAC.Ref_Prod=" & 1
        End If
        ' The if() and backtick aliases put spaced names such as "Loc Vol" into dt, which
        ' Model_QueryCellInfo later reads by those names. With _Vol_Factor at 1, the volumes are
        ' only rounded. % is 100 when Survey_Vol is 0; otherwise Diff -30 with Survey_Vol 200
        ' gives -15. ABS_Delta is the rounded Diff without its sign. Rows whose abbreviation is B
        ' appear only if Diff is not 0.
        Sql_string = "SELECT VVSR_TAC.OUTL_ID As STORE, VVSR_TAC.BR_Name as Brand, VVSR_TAC.OUTL_NAME as Name, " &
                                " LK." & Language & " as 'T Oper'," &
                                " TAC_DESCRIPTION.Abbrev as S, PRODS.Abreviacion AS Prod, " &
                                " Round(VVSR_TAC.LOC_Vol*" & _Vol_Factor & ",0) as `Loc Vol`, " &
                                " Round(VVSR_TAC.FL_VOL*" & _Vol_Factor & ",0) as `Fac Vol`, " &
                                "Round(VVSR_TAC.BRD_VOL*" & _Vol_Factor & ",0) as `Brand Vol`, " &
                                "Round(VVSR_TAC.PRICE_VOL*" & _Vol_Factor & ",0) as `Price Vol`, " &
                                "Round(VVSR_TAC.OPER_VOL*" & _Vol_Factor & ",0) as `Oper Vol`, " &
                                " Round(VVSR_TAC.CALC_AFT_CIERRE*" & _Vol_Factor & ",0) as `Calc Vol`, " &
                                "Round(VVSR_TAC.Diff*" & _Vol_Factor & ",0) as Diff, " &
                                " if(VVSR_TAC.Survey_Vol=0,100, Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, " &
                                " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " &
                                " VVSR_TAC.BA_SCR as `BA Scr`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`, " &
                                " VVSR_TAC.PRICE_SCR as `Price SCR`, VVSR_TAC.MERCH_SCR as `Merch SCR`, " &
                                "Round(VVSR_TAC.AREA_SCR,0) as `AREA SCR`, " &
                                " Round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR`, " &
                                " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1, Round(VVSR_TAC.Diff,0)) As ABS_Delta " &
                                "FROM (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) INNER JOIN TAC_DESCRIPTION ON VVSR_TAC.Tac_Type = TAC_DESCRIPTION.Code " &
                                " left join LK on (LK.LK_GRP_NAME ='TYPE_OF_OPERATION' and LK.BASE_CODE=VVSR_TAC.TYPE_OF_OPERATION) " &
                                " Where (((TAC_DESCRIPTION.Abbrev<>""B"") or (Diff <>0)) and (" + _Fill_SQL + ")) AND VVSR_TAC.TACTIC_ID=" & Tactic_ID & " ORDER BY VVSR_TAC.Tac_Type DESC , abs(VVSR_TAC.Diff) DESC;"
        dt = BD.queryDataTable(Sql_string)

        ' Grid column 0 is the row header, so data column n of dt shows in grid column n+1 and
        ' STORE is column 1.
        GridDataBoundGrid1.DataSource = dt

        AddHandler GridDataBoundGrid1.PrepareViewStyleInfo, AddressOf gridDataBoundGrid1_PrepareViewStyleInfo
        GridDataBoundGrid1.Binder.EnableAddNew = False
        GridDataBoundGrid1.AllowResizeToFit = True

        AddHandler GridDataBoundGrid1.Model.QueryCellInfo, AddressOf Model_QueryCellInfo


        ' Grid columns 8 to 10 are Fac Vol, Brand Vol and Price Vol, and each is compared with the
        ' column to its left. A cell turns blue if its value is higher, red if lower and black if
        ' equal.
        Dim i As Integer = 8
        Do While i <= 10


            For j As Integer = 1 To dt.Rows.Count
                If GridDataBoundGrid1(j, i).CellValue > GridDataBoundGrid1(j, i - 1).CellValue Then
                    GridDataBoundGrid1(j, i).TextColor = Color.Blue
                ElseIf GridDataBoundGrid1(j, i).CellValue < GridDataBoundGrid1(j, i - 1).CellValue Then
                    GridDataBoundGrid1(j, i).TextColor = Color.Red
                Else
                    GridDataBoundGrid1(j, i).TextColor = Color.Black
                End If
                ' The tip is the Boolean comparison shown as text, "True" when the cell exceeds
                ' its left neighbour.
                GridDataBoundGrid1(j, i).CellTipText = GridDataBoundGrid1(j, i).CellValue > GridDataBoundGrid1(j, i - 1).CellValue
            Next
            i += 1
        Loop

        GridDataBoundGrid1.Refresh()
        GridDataBoundGrid1.UpdateStyles()
    End Sub

    ''' <summary>
    ''' n runs from 0 to 10, so there are 11 tries. If no candidate exists, ds is left unchanged and
    ''' no error is raised.
    ''' </summary>
    Public Sub ReadXml(ByVal ds As DataSet, ByVal xmlFileName As String)
        Dim n As Integer
        ' The sample will trying reading the XML file from the current
        ' directory or the directories above it.
        For n = 0 To 10

            If (File.Exists(xmlFileName)) Then
                ds.ReadXml(xmlFileName)
                Exit For
            End If
            xmlFileName = "..\" & xmlFileName
        Next

    End Sub

    ''' <summary>
    ''' After ten missed checks, the returned path carries ten "..\" prefixes and points to no
    ''' existing file.
    ''' </summary>
    Private Function GetIconFile(ByVal bitmapName As String) As String
        Dim n As Integer
        ' The sample will attempt to locate the bitmap/icon from the current directory,
        ' parent directory, and parent's parent directory.
        For n = 0 To 9
            If (File.Exists(bitmapName)) Then
                Return bitmapName
            End If
            bitmapName = "..\" & bitmapName
        Next
        Return bitmapName
    End Function

    Private Sub FormatGridForTable(ByVal tableName As String)
    End Sub

    Private Sub comboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Setting e.Cancel stops the filter bar from creating a filter cell for that column. The
    ''' choice depends on the table named in currentTableName.
    ''' </summary>
    Private Sub GridFilterBarCreatingColumnHeader(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridFilterBarCreatingColumnHeaderEventArgs)
        If currentTableName = "Customers" Then

        ElseIf currentTableName = "Employees" Then
            If e.ColName = "EmployeeID" Then
                e.Cancel = True
            End If

        ElseIf currentTableName = "Products" Then
            If e.ColName = "ProductID" OrElse e.ColName = "ProductName" OrElse e.ColName = "QuantityPerUnit" Then
                e.Cancel = True
            End If

        ElseIf currentTableName = "Orders" Then


        End If
    End Sub

    Private Sub GridFilterBarTextChanged(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridFilterBarTextChangedEventArgs)
        ' Shows the filter expression the filter bar currently applies.
        label2.Text = theFilterBar.RowFilter
    End Sub

    Private Sub GridFilterBarShowDialogEventHandler(ByVal send As Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridFilterBarShowDialogEventArgs)

    End Sub
    ''' <summary>
    ''' Runs for every cell the grid queries; only the Fac Vol column is changed. ColIndex &gt; 1
    ''' skips the row header and STORE columns.
    ''' </summary>
    Private Sub Model_QueryCellInfo(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridQueryCellInfoEventArgs)
        If e.RowIndex > 0 And e.ColIndex > 1 Then
            ' InternalColumns is zero-based while grid columns start after the row header, hence
            ' the minus one.
            If GridDataBoundGrid1.Binder.InternalColumns(CInt(e.ColIndex) - 1).HeaderText = "Fac Vol" Then


                Dim STORE As Integer = GridDataBoundGrid1(e.RowIndex, 1).CellValue

                Dim rows() As DataRow
                ' Finds the dt row for this store by its STORE value, e.g. "STORE=123", and uses
                ' the first match. A store with no matching row would leave rows empty.
                rows = dt.Select("STORE=" & STORE)
                ' The tip is Fac Vol minus Loc Vol, e.g. 120 - 100 gives 20.
                e.Style.CellTipText = rows(0).Item("FAC Vol") - rows(0).Item("Loc Vol")

                If (rows(0).Item("Brand Vol") > rows(0).Item("Fac Vol")) Then
                    e.Style.TextColor = Color.Blue
                Else
                    e.Style.TextColor = Color.Red
                End If

                If (rows(0).Item("Price Vol") > rows(0).Item("Brand Vol")) Then
                    e.Style.TextColor = Color.Blue
                Else
                    e.Style.TextColor = Color.Red
                End If

                If (rows(0).Item("Oper Vol") > rows(0).Item("Price Vol")) Then
                    e.Style.TextColor = Color.Blue
                Else
                    e.Style.TextColor = Color.Red
                End If

                ' Each of the four checks overwrites TextColor, so this last one decides it: Fac
                ' Vol 120 over Loc Vol 100 gives blue.
                If (rows(0).Item("FAC Vol") > rows(0).Item("Loc Vol")) Then
                    e.Style.TextColor = Color.Blue
                Else
                    e.Style.TextColor = Color.Red
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' ColIndex &gt; 0 leaves the row header uncoloured.
    ''' </summary>
    Private Sub gridDataBoundGrid1_PrepareViewStyleInfo(ByVal sender As System.Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridPrepareViewStyleInfoEventArgs)

        ' Alternate data rows get a light blue background.
        If e.RowIndex > 0 AndAlso e.ColIndex > 0 AndAlso e.RowIndex Mod 2 = 1 Then

            e.Style.BackColor = Color.LightBlue

        End If
    End Sub
    ''' <summary>
    ''' The row comes from CurrentCell, not from the mouse position, so it is the row that was last
    ''' made current.
    ''' </summary>
    Private Sub gridDataBoundGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridDataBoundGrid1.MouseDown
        'Detectamos la pulsacion con el boton derecho del mouse
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim current_col As Integer = GridDataBoundGrid1.CurrentCell.ColIndex
            Dim current_row As Integer = GridDataBoundGrid1.CurrentCell.RowIndex

            ' MY_ID stays 0 until the first right click, and every menu handler below reads it.
            MY_ID = GridDataBoundGrid1.Model(current_row, 1).CellValue 'STORE

        End If
    End Sub

    Private Sub FotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotoToolStripMenuItem.Click
        Dim newMDIChildDePrueba As New MyPhotos1
        newMDIChildDePrueba.iniID(MY_ID, _MyMap)
        newMDIChildDePrueba.Show()
    End Sub
    ''' <summary>
    ''' JPCST opens frmOnePAGER_JP and LAGAS or NAGAS opens frmOnePAGER. HOCST and CLSUPER do
    ''' nothing, and any other model shows a message with Country_name.
    ''' </summary>
    Private Sub DatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatosToolStripMenuItem.Click
        If Model = "JPCST" Then
            Dim newMDIChildDePrueba As New frmOnePAGER_JP
            newMDIChildDePrueba.iniID(MY_ID)
            newMDIChildDePrueba.Show()
        ElseIf Model = "HOCST" Then
        ElseIf Model = "CLSUPER" Then
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Dim newMDIChildDePrueba As New frmOnePAGER
            newMDIChildDePrueba.iniID(MY_ID)
            newMDIChildDePrueba.Show()

        Else
            MsgBox("No RO form for current study:" & Country_name)
        End If

    End Sub

    Private Sub MapaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaToolStripMenuItem.Click
        ' This local dt hides the form's dt field, so the grid's data is not touched.
        Dim dt As New DataTable
        Dim row_dt As DataRow
        Dim sql_string As String
        ' Reads the stored coordinates of store MY_ID from OUTL. If no row is found, the map does
        ' not move.
        sql_string = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & MY_ID.ToString & ";"
        dt = BD.queryDataTable(sql_string)
        If dt.Rows.Count > 0 Then
            row_dt = dt.Rows(0)
            Try
                ' PointLatLng takes latitude first. A value that fails to convert, such as a null,
                ' is reported by the message box instead of stopping the form.
                _MyMap.Position = New GMap.NET.PointLatLng(row_dt.Item("LATY_NUM"), row_dt.Item("LONX_NUM"))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

End Class
