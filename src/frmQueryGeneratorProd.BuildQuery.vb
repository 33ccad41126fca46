Imports System.Data.Common.DbDataAdapter
Imports GMap.NET.WindowsForms

Partial Public Class frmQueryGeneratorProd
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' These fields are declared WithEvents, so the Handles clauses of this class can bind to their
    ''' events.
    ''' </summary>
    Private WithEvents CopyToClipboardToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SyntaxToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ToolTip1 As ToolTip
    Private WithEvents GeoFxToolStripMenuItem As ToolStripMenuItem
    Private WithEvents CircleToSelectionToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ShowSelectionToolStripMenuItem As ToolStripMenuItem
    Private WithEvents PlotToolStripMenuItem As ToolStripMenuItem
    Private WithEvents PhotoToolStripMenuItem As ToolStripMenuItem
    Private WithEvents TS_CBO_SITES As ToolStripComboBox
    Private WithEvents BlinkSelectionToolStripMenuItem As ToolStripMenuItem
    Private WithEvents Timer1 As Timer
    Private WithEvents StopBlinkingToolStripMenuItem As ToolStripMenuItem
    Private WithEvents TS_mnu_Route As ToolStripMenuItem
    Private WithEvents RouteToolStripMenuItem As ToolStripMenuItem
    Private WithEvents StreetViewToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Private WithEvents GetCoordinatesToolStripMenuItem As ToolStripMenuItem
    Private WithEvents PlotToolStripMenuItem1 As ToolStripMenuItem
    Private WithEvents CreateAreaToolStripMenuItem As ToolStripMenuItem
    Private WithEvents TierToSelectionToolStripMenuItem As ToolStripMenuItem
    Private WithEvents FontToolStripMenuItem As ToolStripMenuItem
    Private WithEvents CenterMapToolStripMenuItem As ToolStripMenuItem
    Private WithEvents CreateLayerToolStripMenuItem As ToolStripMenuItem
    Private WithEvents TS_MANU_SAVE_TABLE As ToolStripMenuItem

    Private WithEvents TS_MENU_HIGHWAY As ToolStripMenuItem
    Private WithEvents TS_MENU_Find_ADDRESS As ToolStripMenuItem
    Private WithEvents BindingSource1 As BindingSource

    ''' <summary>
    ''' Stores the map control for the form's map-related menu actions.
    ''' </summary>
    Public Sub INI(mymap As GMap.NET.WindowsForms.GMapControl)
        _myDORVANEXMap = mymap
    End Sub

    ''' <summary>
    ''' Loads the form-level sql into a new DataSet through a MySQL adapter. The command builder is
    ''' attached to that adapter, so it can generate update commands for the filled table. The
    ''' connection is closed in Finally, even when the fill fails.
    ''' </summary>
    Private Sub Load_DGWV1()
        Dim constr As String = BD.getConnecionString
        conn = New MySql.Data.MySqlClient.MySqlConnection(constr)
        Try

            da = New MySql.Data.MySqlClient.MySqlDataAdapter(sql, conn)
            conn.Open()
            ds = New DataSet
            Dim cb As New MySql.Data.MySqlClient.MySqlCommandBuilder(da)

            ' The DataSet table is named with the exact FROM text, for example "OUTL" or "OUTL,
            ' LK". The binding source reads the table back by that same name.
            da.Fill(ds, FROM_STR_RT.Text)

            bsource.DataSource = ds.Tables(FROM_STR_RT.Text)
            DataGridView1.DataSource = bsource
            DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

        Catch ex As Exception
            MsgBox("Something Is Not Right: " & ex.Message)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub QueryGenerator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_background(Me, "")

        ' Users whose company is not DORVANEX lose the printing, highway, demand-area and
        ' save-table items. User type 3 keeps the sites combo and the geocode box, while every
        ' other type loses these as well.
        If ApplicationEmpresaUser <> "DORVANEX" Then
            If ApplicationUserTypeID = 3 Then
                PrintToolStripMenuItem2.Visible = False
                TS_MENU_HIGHWAY.Visible = False
                TS_CKBX_DMD_AREAS.Visible = False
                TS_MANU_SAVE_TABLE.Visible = False
            Else
                PrintToolStripMenuItem2.Visible = False
                TS_MENU_HIGHWAY.Visible = False
                TS_CBO_SITES.Visible = False
                TS_CKBO_GEOCODE.Visible = False
                TS_CKBX_DMD_AREAS.Visible = False
                TS_MANU_SAVE_TABLE.Visible = False
            End If
        End If

        origWidth = Me.Width
        origHeight = Me.Height

        Try
            ' OUTL is the only table offered.
            With Selectable
                .Items.Clear()
                .Items.Add("OUTL")
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    Private Sub Selectable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Selectable.SelectedIndexChanged
        ' flag stays False while the FROM text and the column list are rebuilt. It becomes True
        ' only at the end.
        flag = False
        If FROM_STR_RT.Text = String.Empty Then
            FROM_STR_RT.Text = FROM_STR_RT.Text & Selectable.Text
        Else
            ' The chosen table is added with a comma separator, and only when the FROM text does
            ' not already contain it.
            If Not FROM_STR_RT.Text.Contains(Selectable.Text) Then
                FROM_STR_RT.Text = FROM_STR_RT.Text & ", " & Selectable.Text
            End If

        End If
        If Selectable.Text = "OUTL" Then
            If Select_str_RT.Text.Length = 0 Then
                ' Both branches load the same list: OUTL_LABEL names with their display text in
                ' the current Language column, falling back to english, excluding names containing
                ' VVSR_TAC.
                FillComboBox(SelectItems, queryDataTable("Select NAMEID, if(" & Language & " = '',english," & Language & ") as disp from OUTL_LABEL where nameID not like '%VVSR_TAC%' order by disp;"), False, "")
                Select_str_RT.Text = ""
            Else
                FillComboBox(SelectItems, queryDataTable("Select NAMEID, if(" & Language & " = '',english," & Language & ") as disp from OUTL_LABEL where nameID not like '%VVSR_TAC%' order by disp;"), False, "")
            End If
        Else
            With SelectItems
                .Items.Clear()
                ' For any other table, the column names come from a query limited to one row.
                Dim ds As DataSet = queryDataSet("Select * from " & Selectable.Text & " limit 1;")
                For Each column As DataColumn In ds.Tables(0).Columns
                    .Items.Add(column.ColumnName)
                Next
            End With
        End If
        flag = True
    End Sub
    ''' <summary>
    ''' The clauses are joined in SQL order, and each clause is added only when its box is not
    ''' blank. SET_VAR_TXT goes in front unless it is "0". For example, Select "OUTL_NAME", From
    ''' "OUTL" and Where "X=1" with Columns checked give " Select OUTL.OUTL_ID as ID1,OUTL_NAME From
    ''' OUTL Where X=1".
    ''' </summary>
    Private Function Build_Query() As String
        Dim sql As String
        sql = ""
        If TS_CKBX_Columns.Checked Then
            If SET_VAR_TXT.Text <> "0" Then sql = NZ(SET_VAR_TXT.Text, "")
            ' ID1 is put first so DGVSource can hide it as column 0.
            sql = sql + " Select OUTL.OUTL_ID as ID1," & Select_str_RT.Text & " From " & FROM_STR_RT.Text
        Else
            If SET_VAR_TXT.Text <> "0" Then sql = NZ(SET_VAR_TXT.Text, "")
            sql = sql + " Select " & Select_str_RT.Text & " From " & FROM_STR_RT.Text
        End If

        If Where_str.Text.Trim <> String.Empty Then sql = sql & " Where " & Where_str.Text

        If Groupby_str.Text.Trim <> String.Empty Then sql = sql & " Group by " & Groupby_str.Text

        If having_Str.Text.Trim <> String.Empty Then sql = sql & " Having " & having_Str.Text

        If Orderby_str.Text.Trim <> String.Empty Then sql = sql & " Order by " & Orderby_str.Text

        Return sql
    End Function
    ''' <summary>
    ''' Runs the query once to check that it returns columns and returns False if it does not. It
    ''' then stores the query in the form-level sql, which Load_DGWV1 reads, so that assignment must
    ''' come before the load. The result is the Boolean True or False, returned as Object.
    ''' </summary>
    Private Function DGVSource(mysql As String)
        Dim dt2 As DataTable
        dt2 = queryView(mysql)
        If dt2.Columns.Count = 0 Then
            Return False
        Else
            sql = mysql
            DataGridView1.AllowUserToAddRows = False
            With DataGridView1
                DataGridView1.DataSource = Nothing
                If TS_MANU_SAVE_TABLE.Visible Then
                    ' Both branches reload the grid in the same way.
                    Load_DGWV1()
                Else
                    Load_DGWV1()
                End If
            End With
            If DataGridView1.Columns.Count = 0 Then Return False
            Dim ChkBxColumn As DataGridViewCheckBoxColumn
            If TS_CKBX_Columns.Checked Then
                ' Column 0 holds ID1 in column mode. In geocode mode, column 0 is whatever the
                ' query returned first.
                DataGridView1.Columns(0).Visible = False
                ChkBxColumn = New DataGridViewCheckBoxColumn
                With ChkBxColumn
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                    .ThreeState = False
                    .TrueValue = 1
                    .FalseValue = 0
                    ' The check box is bound to a Visible column, with 1 for checked and 0 for
                    ' unchecked.
                    .DataPropertyName = "Visible"
                    .HeaderText = "     "
                    .Name = "Selected_Item"
                    .ReadOnly = False
                End With

                Try
                    Me.DataGridView1.Columns.Add(ChkBxColumn)
                Catch ex As Exception
                End Try

                ' The check column is shown first and narrow, whatever its position in the
                ' collection.
                Me.DataGridView1.Columns("Selected_Item").DisplayIndex = 0
                Me.DataGridView1.Columns("Selected_Item").Width = 20
                Me.DataGridView1.ReadOnly = False
            ElseIf TS_CKBO_GEOCODE.Checked Then
                DataGridView1.Columns(0).Visible = False
                ChkBxColumn = New DataGridViewCheckBoxColumn
                With ChkBxColumn
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                    .ThreeState = False
                    .TrueValue = 1
                    .FalseValue = 0
                    .DataPropertyName = "Visible"
                    .HeaderText = "     "
                    .Name = "Selected_Item"
                    .ReadOnly = False
                End With

                Try
                    Me.DataGridView1.Columns.Add(ChkBxColumn)
                Catch ex As Exception
                End Try

                Me.DataGridView1.Columns("Selected_Item").DisplayIndex = 0
                Me.DataGridView1.Columns("Selected_Item").Width = 20
                Me.DataGridView1.ReadOnly = False
            End If

            Return True
        End If

    End Function
    Private Sub Select_str_RT_Leave(sender As Object, e As EventArgs) Handles Select_str_RT.Leave
        ' Each Leave handler records which clause box last had focus as a lowercase key.
        focusIn = "select"
    End Sub
    Private Sub FROM_STR_RT_Leave(sender As Object, e As EventArgs) Handles FROM_STR_RT.Leave
        focusIn = "from"
    End Sub
    Private Sub Where_str_Leave(sender As Object, e As EventArgs) Handles Where_str.Leave
        focusIn = "where"
    End Sub
    Private Sub Groupby_str_Leave(sender As Object, e As EventArgs) Handles Groupby_str.Leave
        focusIn = "groupby"
    End Sub
    Private Sub Orderby_str_Leave(sender As Object, e As EventArgs) Handles Orderby_str.Leave
        focusIn = "orderby"
    End Sub
End Class
