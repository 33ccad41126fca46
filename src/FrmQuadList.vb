' Shows the rows of a stored query in a bound grid and formats its numeric columns. A right-click
' picks a row, and the value in that row's first column becomes the ID that the context menu items
' use. ini must be called before the form loads, because the load handler runs the stored query
' and sets the title. The menu items open a photo dialog or a data form for that ID, or move the
' shared map to the coordinates stored for it.
Imports ZALLALIA.BOM
Imports GMap.NET
Imports GMap.NET.WindowsForms

Public Class FrmQuadList
    Private strQuery As String
    Private title As String
    Private _MyMap As GMapControl
    Private MY_ID As Integer
    ''' <summary>
    ''' Keeps the query text, window title and map control for Form1_Load and
    ''' MapaToolStripMenuItem_Click, so it has to run before the form is shown.
    ''' </summary>
    Public Sub ini(Str As String, title1 As String, myDORVANEXMap As GMapControl)
        strQuery = Str
        title = title1
        _MyMap = myDORVANEXMap
    End Sub
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        GridDataBoundGrid1.DataSource = BD.QueryView(strQuery)
        GridDataBoundGrid1.BaseStylesMap("Header").StyleInfo.BackColor = Color.LightBlue

        Dim i As Integer
        ' Columns whose header contains "Int" get a thousands-separated whole-number format. Other
        ' Double columns keep up to two decimals, so 1234567.891 shows as 1,234,567.89. Columns
        ' with no value type are left unformatted.
        For i = 0 To GridDataBoundGrid1.Model.ColCount - 1

            If Not GridDataBoundGrid1.Binder.InternalColumns(i).StyleInfo.CellValueType Is Nothing Then
                If GridDataBoundGrid1.Binder.InternalColumns(i).HeaderText.Contains("Int") Then
                    GridDataBoundGrid1.Binder.InternalColumns(i).StyleInfo.Format = "###,###,###"
                ElseIf GridDataBoundGrid1.Binder.InternalColumns(i).StyleInfo.CellValueType Is GetType(Double) Then
                    GridDataBoundGrid1.Binder.InternalColumns(i).StyleInfo.Format = "###,###,###.##"

                End If
            End If

        Next

        Me.Text = title

    End Sub


    Private Sub gridDataBoundGrid1_CellClick(sender As Object, e As Syncfusion.Windows.Forms.Grid.GridCellClickEventArgs) Handles GridDataBoundGrid1.CellClick

        'Checking mouse button pressed
        If e.MouseEventArgs.Button = MouseButtons.Right Then

            Dim index_col As Integer = e.ColIndex   'Column index get from the event argument
            Dim index_row As Integer = e.RowIndex   'Row index get from event argument

            'Here we are detecting if right mouse button was clicked then access to the Column index and Row index

            Dim cellvalue As Object = Me.GridDataBoundGrid1.Model(index_row, index_col).CellValue

        End If
    End Sub
    Private Sub gridDataBoundGrid1_MouseDown(sender As Object, e As MouseEventArgs) Handles GridDataBoundGrid1.MouseDown


        If e.Button = MouseButtons.Right Then

            Dim index_col As Integer = GridDataBoundGrid1.CurrentCell.ColIndex    'Column index of the current cell
            Dim index_row As Integer = GridDataBoundGrid1.CurrentCell.RowIndex   'Row index of the current cell

            ' The ID comes from column 1 of the current cell's row and is implicitly converted to
            ' Integer. Until a right-click happens, MY_ID keeps its default of 0 or the last value
            ' read.
            MY_ID = GridDataBoundGrid1.Model(index_row, 1).CellValue

        End If
    End Sub

    Private Sub FmrQuadList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub FotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotoToolStripMenuItem.Click


        Dim myDialog As New MyPhotos1()
        myDialog.iniID(MY_ID, _MyMap)
        myDialog.Show()

    End Sub

    Private Sub DatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatosToolStripMenuItem.Click

        ' Two of the models match but open nothing, and any unlisted model only shows a message.
        If Utilities.Model = "JPCST" Then
            Dim myDialog As New frmOnePAGER_JP()
            myDialog.iniID(MY_ID)
            myDialog.Show()
        ElseIf Utilities.Model = "HOCST" Then

        ElseIf Utilities.Model = "CLSUPER" Then

        ElseIf Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
            Dim myDialog As New frmOnePAGER()
            myDialog.iniID(MY_ID)
            myDialog.Show()
        Else
            MsgBox("No RO form for current study:" + Utilities.Country_name)
        End If

    End Sub


    Private Sub MapaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaToolStripMenuItem.Click

        Dim dt As New DataTable
        Dim dr As DataRow
        Dim cadena As String
        cadena = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " + MY_ID.ToString + ";"

        dt = BD.queryDataTable(cadena)

        ' When no row matches the ID, the map keeps its current position.
        If dt.Rows.Count > 0 Then

            dr = dt.Rows(0)
            Try

                ' PointLatLng takes latitude first, so LATY_NUM comes before LONX_NUM. A null or
                ' non-numeric value makes CDbl throw, and the error text is shown in a message box
                ' instead of moving the map.
                _MyMap.Position = New PointLatLng(CDbl(dr("LATY_NUM")), CDbl(dr("LONX_NUM")))

            Catch ex As Exception
                MsgBox(ex.Message)

            End Try

        End If

    End Sub
End Class
