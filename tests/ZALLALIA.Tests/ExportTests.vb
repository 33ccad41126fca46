Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports ClosedXML.Excel
Imports Xunit
Imports ZALLALIA

''' <summary>
''' The export jobs on the seed model DB (DEMO_MARKET): the database backup (MySqlBackup stand-in), the
''' grouping grid's Excel export (Syncfusion converter stand-in) and the Excel automation export (Office
''' stand-in), each run through the screen's own handler, checked on the file written.
''' </summary>
<Collection("ui")>
Public Class ExportTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "exporttests_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
    Private ReadOnly savedFolder As String = ZALLALIA.My.MySettings.Default.SettingPermissFolder
    Private ReadOnly savedCwd As String = Environment.CurrentDirectory

    Public Sub New()
        Directory.CreateDirectory(dir)
        ZALLALIA.My.MySettings.Default.SettingPermissFolder = dir
        Market.UseDemo()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ZALLALIA.My.MySettings.Default.SettingPermissFolder = savedFolder
        Utilities.Market_Name = ""
        BD.QueryDelete("Delete From VVSR_TAC Where TACTIC_ID=9501")
        BD.QueryDelete("Delete From TACTIC Where TACTIC_ID=9501")
        Environment.CurrentDirectory = savedCwd
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Directory.Delete(dir, True)
    End Sub

    Private Shared Sub Invoke(target As Object, name As String)
        target.GetType.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {Nothing, EventArgs.Empty})
    End Sub

    ' Export BD on the main window: backup.sql in the settings' folder holds the tactic rows as INSERTs,
    ' data only; the upload to the FTP server then fails (no network) and its message is shown.
    <Fact>
    Public Sub ExportBDWritesTheTacticsToBackupSql()
        BD.QueryView("Select 1") ' Export connects with the string of the last query, as after the model's load
        Dim m As New DORVANEX_MAINFORM_2020
        Dim d = Dialogs.Run(Sub() Invoke(m, "TsbExport_Click"))
        Assert.Single(d.Messages)
        Assert.NotEqual("Error", d.Messages(0))
        Dim lines = File.ReadAllLines(dir & "backup.sql")
        Assert.Contains(lines, Function(l) l.StartsWith("INSERT INTO `tactic`") AndAlso l.Contains("'Rebrand Autopista Norte'"))
        Assert.DoesNotContain(lines, Function(l) l.StartsWith("CREATE TABLE"))
    End Sub

    ' Tactics compare (shares view), Excel button: the grid's header and rows, the Market total last.
    <Fact>
    Public Sub SharesCompareExcelWritesTheGridToMyFile()
        Utilities.Market_Name = "Demo" ' as the main window's load sets it: the shares table takes its name
        Dim f As New Frm_Shares_Compare_SF
        Dialogs.Run(Sub()
                        f.Show()
                        Invoke(f, "ToolStripButton1_Click") ' the brand shares view
                        Try
                            Invoke(f, "ToolStripButton2_Click")
                        Catch ex As TargetInvocationException When TypeOf ex.InnerException Is System.ComponentModel.Win32Exception
                            ' Process.Start then finds no program to open the .xlsx with (none here)
                        End Try
                    End Sub)
        Using wb As New XLWorkbook(dir & "myFile.xlsx")
            Dim ws = wb.Worksheet(1)
            Assert.Equal("Brand", ws.Cell(1, 1).GetString())
            Assert.Equal("Market", ws.Column(1).CellsUsed().Last().GetString())
        End Using
    End Sub

    ' Compare two tactics, Excel export: the grid's cells as text on Sheet1 of C:\DORVANEX\DORVANEX.xlsx
    ' (under Mono, a file of that name in the current folder).
    <Fact>
    Public Sub CompareTacticsExcelWritesTheGridCells()
        Environment.CurrentDirectory = dir
        ' Tactic 9501: the base case's outlets, each marked modified (type 1) and 100 down, product 1.
        BD.QueryUpdate("Insert Into TACTIC (TACTIC_ID, TACTIC_DESC) Values (9501, 'Export test')")
        BD.QueryUpdate("Insert Into VVSR_TAC (OUTL_ID, TACTIC_ID, Ref_Prod, BR_NAME, OUTL_NAME, Survey_Vol, CALC_AFT_CIERRE, Diff, Tac_Type, ACTIVE) " &
                       "Select OUTL_ID, 9501, 1, BR_NAME, OUTL_NAME, Survey_Vol, Survey_Vol-100, -100, 1, 1 From VVSR_TAC Where TACTIC_ID=0 And Ref_Prod=1")
        Dim f As New frmCompare2tactics
        Dim d = Dialogs.Run(Sub()
                                f.Show()
                                f.cboTactic1.ComboBox.SelectedValue = "9501"
                                f.cboTactic2.ComboBox.SelectedValue = "9501"
                                f.ShowTacticForm(9501)
                                ' Every row ticked: an unticked Select cell holds Nothing, and the export's
                                ' Value.ToString() stops there (so on Windows too).
                                For r = 0 To f.DataGridView1.RowCount - 1
                                    f.DataGridView1("Select", r).Value = 1
                                Next
                                Invoke(f, "Button3_Click")
                            End Sub)
        Assert.Equal({"You can find the file C:\DORVANEX\DORVANEX.xlsx"}, d.Messages)
        Using wb As New XLWorkbook(dir & "C:\DORVANEX\DORVANEX.xlsx")
            Dim ws = wb.Worksheet("Sheet1")
            ' Row by row from the top, but the grid's last row is left out (the loop stops at RowCount - 2).
            Assert.Equal(14, f.DataGridView1.RowCount)
            Assert.Equal(13, ws.LastRowUsed().RowNumber())
            Assert.Equal({"1", "1", "TERPEL", "Calle 26", "M", "GAS"}, Enumerable.Range(1, 6).Select(Function(c) ws.Cell(1, c).GetString()))
        End Using
    End Sub
End Class
