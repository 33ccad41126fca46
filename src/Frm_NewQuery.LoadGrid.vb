' Fills a grid from a MySQL query and toggles a collapsible split panel. Load_DGWV1 runs the
' class-level sql text on a connection string from BD, fills a DataSet table named by
' FROM_STR_RT's text, and binds it through bsource to DataGridView1.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_NewQuery
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private WithEvents MapaToolStripMenuItem As ToolStripMenuItem
    Private WithEvents FotoToolStripMenuItem As ToolStripMenuItem
    Private WithEvents DatosToolStripMenuItem As ToolStripMenuItem
    Private WithEvents PlotToolStripMenuItem As ToolStripMenuItem
    Private WithEvents PhotoToolStripMenuItem As ToolStripMenuItem
    Private WithEvents StreetViewToolStripMenuItem As ToolStripMenuItem
    Private WithEvents GetCoordsToolStripMenuItem As ToolStripMenuItem
    Private WithEvents InsertNewOutletstoreToolStripMenuItem As ToolStripMenuItem

    'Para la busqueda 

    Public Sub INI(ByVal mymap As GMap.NET.WindowsForms.GMapControl)
        _myDORVANEXMap = mymap
    End Sub

    ''' <summary>
    ''' Uses the shared fields sql, conn, da, ds and bsource. Errors go to a message box rather than
    ''' being thrown, and Finally closes the connection either way.
    ''' </summary>
    Private Sub Load_DGWV1()

        Dim Connection_String As String = BD.getConnecionString


        conn = New MySqlConnection(Connection_String)
        Try
            da = New MySqlDataAdapter(sql, conn)
            conn.Open()
            ds = New System.Data.DataSet
            ' Attaching the builder lets da derive insert, update and delete commands from the
            ' select query.
            Dim commands As MySqlCommandBuilder = New MySqlCommandBuilder(da)
            da.Fill(ds, Me.FROM_STR_RT.Text)
            bsource.DataSource = ds.Tables(Me.FROM_STR_RT.Text)
            DataGridView1.DataSource = bsource
            Me.DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Catch ex As Exception
            MsgBox("Something Is Not quite right: " & ex.Message)
        Finally
            conn.Close()
        End Try


    End Sub

    Private Sub TS_btn_Collapse_Click(sender As Object, e As EventArgs) Handles TS_btn_Collapse.Click
        Dim oldImage As System.Drawing.Image = TS_btn_Collapse.Image
        ' A Tag of 1 means the panel is shown; each click flips the Tag between 1 and 0 and loads
        ' the matching icon from Resources_Dir.
        If TS_btn_Collapse.Tag = 1 Then
            SplitContainerAdv1.Panel1Collapsed = True
            TS_btn_Collapse.Image = System.Drawing.Image.FromFile(Resources_Dir & "restore.png")
            TS_btn_Collapse.Tag = 0
        Else
            SplitContainerAdv1.Panel1Collapsed = False
            TS_btn_Collapse.Image = System.Drawing.Image.FromFile(Resources_Dir & "collapse.png")
            TS_btn_Collapse.Tag = 1
        End If
        ' Disposes the replaced image so repeated clicks do not pile up undisposed images.
        If oldImage IsNot Nothing AndAlso oldImage IsNot TS_btn_Collapse.Image Then oldImage.Dispose()

    End Sub

End Class
