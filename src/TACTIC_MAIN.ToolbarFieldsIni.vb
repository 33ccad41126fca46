' Declares the form's toolbar buttons, menu items, context menu, progress bar and second image
' list as WithEvents fields, so the form can handle their events. It also provides INI, which
' gives the form its map control, a form, an image list, a combo box and an autocomplete table.
' INI only copies its five arguments into fields and checks none of them, so a Nothing argument is
' stored as is.
Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls, and assigning a new
    ''' object to a field moves those handlers onto it.
    ''' </summary>
    Private WithEvents TacticIDToolStripMenuItem As ToolStripMenuItem
    Private WithEvents RunSelectedToolStripMenuItem1 As ToolStripMenuItem
    Private WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Private WithEvents BlankContextMenuStrip1 As ContextMenuStrip
    Private WithEvents Paste_TSM As ToolStripMenuItem
    Private WithEvents TacticReviewToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ToolStripSeparator1 As ToolStripSeparator
    Private WithEvents ToolStripProgressBar1 As ToolStripProgressBar
    Private WithEvents RealVolToolStripMenuItem As ToolStripMenuItem
    Private WithEvents LocVolToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SummaryToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SearchToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ToolStripButton3 As ToolStripButton
    Private WithEvents TS_btn_Compare_Tacticss As ToolStripButton
    Private WithEvents TSBtn_View_results As ToolStripButton
    Private WithEvents TSBtn_Visualize As ToolStripButton
    Private WithEvents Ejecutar_Tactic_TSB As ToolStripButton
    Private WithEvents ToolStripButton1 As ToolStripButton
    Private WithEvents ToolStripButton2 As ToolStripButton
    Private WithEvents TSBtn_Refresh As ToolStripButton
    Private WithEvents ToolStripButton4 As ToolStripButton
    Private WithEvents TradeAreaDefinitionSelectedToolStripMenuItem As ToolStripMenuItem
    Private WithEvents TS_BTN_Running As ToolStripButton
    Private WithEvents QuadToolStripMenuItem As ToolStripMenuItem
    Private WithEvents NewQuadToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SetAsDefaultViewToolStripMenuItem As ToolStripMenuItem
    Private WithEvents TS_NEW_TAC_SYNC_REPORT As ToolStripButton
    Private WithEvents ChangeTacticVolumeLimitToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ChangeRoutingMethodToolStripMenuItem As ToolStripMenuItem
    Private WithEvents MigrateSelectedToolStripMenuItem As ToolStripMenuItem
    Private WithEvents TS_BTN_NP_CLASS As ToolStripButton
    Private WithEvents MergeSelectedToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' This list is separate from the ImageList passed to INI, which goes into _imagelist instead.
    ''' </summary>
    Private WithEvents ImageList2 As ImageList
    Private WithEvents ToolStripButton5 As ToolStripButton
    Private WithEvents ToolStripButton6 As ToolStripButton
    Private WithEvents AddGrowthToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Each call overwrites the references stored by an earlier call, so the most recent call
    ''' decides which objects the form uses.
    ''' </summary>
    Public Sub INI(ByVal mymap As GMap.NET.WindowsForms.GMapControl,
                   ByVal winny As Form,
                   ByVal IL As ImageList,
                   ByVal CBoEDS As ToolStripComboBox,
                   ByVal tbComplete As DataTable)

        _myBCGmap = mymap
        _mymainForm = winny
        _imagelist = IL
        _combEds = CBoEDS
        ' The field holds a reference to the caller's DataTable, not a copy, so rows the caller
        ' changes later show through this field.
        _tbAutoComplete = tbComplete
    End Sub

End Class
