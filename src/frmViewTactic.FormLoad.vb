' Sets up a tactic results view: _INI stores the map, tactic id and caller flag, then the Load
' handler uses that id to title the form, preselect it and fill results for product 1, with
' product and tactic lists shaped by Model and the user's company.
Partial Public Class frmViewTactic
    Inherits System.Windows.Forms.Form

    Public Function MycallBack() As Boolean

    End Function

    ''' <summary>
    ''' Must run before the form loads, since Tactica_frm_Load reads loadTacticID for the title and
    ''' selection.
    ''' </summary>
    Public Sub _INI(ByVal mymap As GMap.NET.WindowsForms.GMapControl, ByVal tacticaID As Integer, ByVal _CalledFromMain As Byte)

        _myBCGmap = mymap
        loadTacticID = tacticaID
        '_CalledFromMain = 1 IF IS CALLED FROM MAIN
        Utilities.Called_From_ProcessTactic = _CalledFromMain

    End Sub

    Public Sub Tactica_frm_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        If Model = "JPCST" Then
            Daily_Vol.Visible = True
        Else
            Daily_Vol.Visible = False
        End If


        If (Model = "LAGAS" Or Model = "NAGAS") Then
            ' For LAGAS and NAGAS the union appends a combined entry with id 5 beside the modeled
            ' products.
            FillComboBox(cboProduct, BD.queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 union select 5,'GASOLINE & DIESEL'"), False, "")
        Else
            FillComboBox(cboProduct, BD.queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 "), False, "")
        End If
        cboProduct.SelectedValue = "1" ' FillComboBox keeps ids as text

        ' For DORVANEX users the filter stays empty and every tactic is listed; others never see
        ' tactics whose level1 is 'DORVANEX PROD'.
        If ApplicationEmpresaUser <> "DORVANEX" Then
            whereBCGuser = " and level1 <> 'DORVANEX PROD'"
        End If
        ' A tactic with a Level1 shows as a path, e.g. Level1 'A', Level2 'B', description 'C'
        ' gives 'A/B/C'; others show the bare description.
        Dim sql As String = "Select TACTIC_ID, if(Level1 <> '', cast(concat(Level1,'/',Level2,'/',TACTIC_DESC) as char),TACTIC_DESC ) as TACTIC_DESC" &
                            " FROM TACTIC WHERE TACTIC_ID>0 " & whereBCGuser & " order by Level1, Level2, TACTIC_DESC"
        Dim DT As DataTable = BD.queryDataTable(sql)
        FillComboBox(cboTactic, DT, False, "")
        ' Expects a TACTIC row for loadTacticID, as Rows(0) has nothing to read otherwise.
        Me.Text = "Tactic Results: " & BD.QueryView("Select TACTIC_DESC from TACTIC Where Tactic_ID= " & loadTacticID).Rows(0).Item(0)
        cboTactic.SelectedValue = CStr(loadTacticID) ' FillComboBox keeps ids as text
        Populate_Simulacion(loadTacticID, cboProduct.SelectedValue)
        ' Cleared only after the first Populate_Simulacion call, so the value set in _INI lasts
        ' just through initial loading.
        Called_From_ProcessTactic = False

        ToolTip1.ShowAlways = True
        ToolTip1.ReshowDelay = 10
        ToolTip1.AutomaticDelay = 100

        ToolTip1.SetToolTip(Me.Button1, "Refresh Report")
        ToolTip1.SetToolTip(Me.Button2, "Copy to Clipboard")

        Dim ColumnSelector As New DGVColumnSelector.DataGridViewColumnSelector(DataGridView1)
        ColumnSelector.MaxHeight = 300
        ColumnSelector.Width = 110

    End Sub

End Class
