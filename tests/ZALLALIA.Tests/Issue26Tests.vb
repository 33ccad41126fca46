Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>Issue 26: the slips of the tactic reports, the JP planner and the one-page sheets, each through its opener's call.</summary>
<Collection("ui")>
Public Class Issue26Tests
    Implements IDisposable

    Public Sub New()
        TacData.Planner()
        TacData.Clear()
        BD.QueryDelete("delete from AREAS where Tactic_ID=9544")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TacData.Clear()
        BD.QueryDelete("delete from AREAS_COORDINATES where AREA_ID in (select AREA_ID from AREAS where Tactic_ID=9544)")
        BD.QueryDelete("delete from AREAS where Tactic_ID=9544")
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ' TACTIC_MAIN View results, radio Shares, Button1 (frmViewTactic.3.vb:139).
    <Fact>
    Public Sub SharesViewListsTheBrandsOfTheTactic()
        TacData.Tactic(9543, "Tac shares", 9543)
        TacData.Result(9543, 1, 1, 0, "TERPEL", 120000, 110000)
        TacData.Result(9543, 9543, 1, 2, "PRIMAX", 0, 40000)
        Dim f As New frmViewTactic
        f._INI(Nothing, 9543, 255)
        f.Show()
        Ctl(f, "rbShares").Checked = True
        Dim d = Dialogs.Run(Sub() Ctl(f, "Button1").PerformClick())
        Assert.Empty(d.Messages)
        Dim g As DataGridView = Ctl(f, "DataGridView1")
        Dim brands = g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Brand").Value)).ToArray()
        Assert.Contains("PRIMAX", brands) : Assert.Contains("TERPEL", brands)
        Assert.Equal("MARKET", brands.Last())
    End Sub

    ' TACTIC_MAIN Impact Report, StatusStripButton1 on all rows, then again with "override" (frm_TACTIC_SYNFUSION.savePoly).
    <Fact>
    Public Sub ImpactReportTradeAreaHoldsItsOutletsAndOverrideReplacesIt()
        ' Outlet 2 rebranded, as the seed's tactic 1 does with another brand: its point comes twice into the hull.
        TacData.Tactic(9544, "Tac area")
        BD.QueryInsert("insert into OUTL_TAC (OUTL_ID, TACTIC_ID, Tac_Type, LATY_NUM, LONX_NUM, P1_BR_NAME, OUTL_NAME) values (2, 9544, 1, 4.702, -74.056, 'TERPEL', 'Autopista Norte')")
        For Each o In {2, 1, 4, 6}
            TacData.Result(9544, o, 1, If(o = 2, 1, 0), "TERPEL", 120000, 110000 + o)
        Next
        Dim f As New frm_TACTIC_SYNFUSION
        f._INI(Nothing, 9544, 255, New ImageList)
        f.Show()
        For pass = 1 To 2
            f.GridDataBoundGrid1.SelectAll()
            Dim d = Dialogs.Run(Sub() Invoke(f, "StatusStripButton1_Click_1", Nothing, EventArgs.Empty), DialogResult.Yes)
            Assert.Equal(If(pass = 1, "", "The area associated to this ID already exist, do you want to override it? |") & "Finished creating Trade Area", String.Join("|", d.Messages))
        Next
        Assert.Equal(1, CInt(TacData.Scalar("select count(*) from AREAS where Tactic_ID=9544")))
        Assert.Equal(4, CInt(TacData.Scalar("select count(*) from OUTL, AREAS where Tactic_ID=9544 and OUTL.OUTL_ID in (1, 2, 4, 6) and ST_INTERSECTS(Bounds, POINT(OUTL.LATY_NUM, OUTL.LONX_NUM))")))
    End Sub
End Class
