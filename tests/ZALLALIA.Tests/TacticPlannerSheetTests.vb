Imports System.Windows.Forms
Imports Xunit
Imports ZALLALIA

''' <summary>The slips of the tactic reports, the JP planner and the one-page sheets, each through its opener's call.</summary>
<Collection("ui")>
Public Class TacticPlannerSheetTests
    Implements IDisposable
    ' What the screens write besides their own rows: the shares view's brand summary, the store's trade-area distances, the
    ' executive summary's first brand colours.
    Private ReadOnly seeded As String() = {"DEMO_MARKET.BRAND", "DEMO_MARKET.BRAND_TAC", "DEMO_JAPAN.LatLon_Reference", "DEMO_MARKET.BRAND_COLORS"}
    Private ReadOnly seededRows As DataTable() = seeded.Select(AddressOf Market.Keep).ToArray()

    Public Sub New()
        TacData.Planner()
        TacData.Clear()
        BD.QueryDelete("delete from AREAS where Tactic_ID=9544")
        BD.QueryDelete("delete from OUTL where OUTL_ID in (9547, 9548)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TacData.Clear()
        BD.QueryDelete("delete from AREAS_COORDINATES where AREA_ID in (select AREA_ID from AREAS where Tactic_ID=9544)")
        BD.QueryDelete("delete from AREAS where Tactic_ID=9544")
        BD.QueryDelete("delete from OUTL where OUTL_ID in (9547, 9548)")
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        For i = 0 To seeded.Length - 1 : Market.Restore(seeded(i), seededRows(i)) : Next
        Utilities.app_for_JPsurvey = False ' MainWindowTests.OpenJapan sets it, as FrmStart.doIniJP1 does
    End Sub

    ' TACTIC_MAIN View results, radio Shares, Button1 (frmViewTactic.PopulateShares.vb:139).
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
        ' Gasoline and diesel together (product 5): TERPEL keeps 1 of the 2 outlets, with 110000 of 150000.
        f.cboProduct.SelectedValue = "5"
        Dialogs.Run(Sub() Ctl(f, "Button1").PerformClick())
        Dim t = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Brand").Value) = "TERPEL")
        Assert.Equal("50 73.33", t.Cells("OS").Value & " " & t.Cells("MS").Value)
    End Sub

    ' TACTIC_MAIN Impact Report, StatusStripButton1 on all rows, then again with "override" (frm_TACTIC_SYNFUSION.savePoly).
    <Fact>
    Public Sub ImpactReportTradeAreaHoldsItsOutletsAndOverrideReplacesIt()
        ' Outlet 2 rebranded, as the seed's tactic 1 does with another brand: only this tactic's position of it comes into the hull.
        TacData.Tactic(9544, "Tac area")
        BD.QueryInsert("insert into OUTL_TAC (OUTL_ID, TACTIC_ID, Tac_Type, LATY_NUM, LONX_NUM, P1_BR_NAME, OUTL_NAME) values (2, 9544, 1, 4.702, -74.056, 'TERPEL', 'Autopista Norte')")
        ' Two outlets of this test's own (where seed outlets 4 and 6 stand), so no other test's tactic moves them.
        BD.QueryInsert("insert into OUTL (OUTL_ID, ID, OUTL_NAME, LATY_NUM, LONX_NUM, P1_BR_NAME) values (9547, 9547, 'Area A', 4.645, -74.062, 'TEXACO'), (9548, 9548, 'Area B', 4.72, -74.03, 'MOBIL')")
        For Each o In {2, 9547, 9548}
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
        Assert.Equal(3, CInt(TacData.Scalar("select count(*) from OUTL, AREAS where Tactic_ID=9544 and OUTL.OUTL_ID in (2, 9547, 9548) and ST_INTERSECTS(Bounds, POINT(OUTL.LATY_NUM, OUTL.LONX_NUM))")))
    End Sub

    ' Main window on the JPCST market as a planner (AppID 2): RO Data by a store click (MarkerClick), the Action button (LogoActions) and the logo
    ' menu's Data (OutletDataMenu) hand the planner the map (Centre map); its trade-area button and Outlet_ViewerCST's General show the store's own area.
    <Fact>
    Public Sub JpPlannerFromTheMainWindowCentresTheMapAndShowsItsStoresTradeArea()
        Dim m = MainWindowTests.OpenJapan()
        Utilities._AppID = 2 : Utilities.Active_TACTIC_ID = 0
        Dim store = Utilities.Outlet_Overlay.Markers.First(Function(k) CStr(k.Tag).StartsWith("OUTLET|1|"))
        Dim action = MainWindowTests.Item(Of ToolStripComboBox)(m, "cboLogoAction")
        action.Text = "RO Data"
        Dim outlets = MainWindowTests.Item(Of ToolStripComboBox)(m, "cboOutlets"), sw = Diagnostics.Stopwatch.StartNew()
        While outlets.Items.Count = 0 AndAlso sw.ElapsedMilliseconds < 8000 : Application.DoEvents() : End While
        For Each opener In {"DORVANEXMap_OnMarkerClick", "Btn_LogoAction_Click", "DataToolStripMenuItem_Click"}
            Dim args As Object() = If(opener.EndsWith("MarkerClick"), {store, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)}, {Nothing, EventArgs.Empty})
            outlets.ComboBox.SelectedValue = "1" ' the Action button's store
            Dim d = Dialogs.Run(Sub() MainWindowTests.CallProtected(m, opener, args))
            Dim f = Application.OpenForms.OfType(Of frmRO_JP_Planner).Last()
            m.DORVANEXMap.Position = New GMap.NET.PointLatLng(43.0, 141.0)
            d.Messages.AddRange(Dialogs.Run(Sub() Invoke(f, "CenterMap_Click", Nothing, EventArgs.Empty)).Messages)
            Assert.True(d.Messages.Count = 0, opener & ": " & String.Join("|", d.Messages))
            Assert.Equal({43.0605, 141.354}, {m.DORVANEXMap.Position.Lat, m.DORVANEXMap.Position.Lng})
            If opener.StartsWith("Data") Then Dialogs.Run(Sub() Invoke(f, "ToolStripButton2_Click", Nothing, EventArgs.Empty))
            Dialogs.Run(Sub() f.Close(), DialogResult.Yes)
        Next
        Dim area = Application.OpenForms.OfType(Of Entor_Gen).Single()
        Assert.StartsWith("Trade Area - EDS: 1 ", area.Text)
        area.Close()
        Dim v As New Outlet_ViewerCST ' as the store click's Outlet Review opens it
        v.setselectedEDS_ID(2) : v.iniID(2, m.DORVANEXMap)
        Dialogs.Run(Sub() v.Show())
        Dialogs.Run(Sub() Invoke(v, "GeneralToolStripMenuItem_Click", Nothing, EventArgs.Empty))
        Assert.StartsWith("Trade Area - EDS: 2 ", Application.OpenForms.OfType(Of Entor_Gen).Single().Text)
    End Sub

    ' A NAGAS store clicked on the map (DORVANEX_MAINFORM_2020.MarkerClick: New frmOnePAGERNorth, iniID(outlet, map), Show): Centre map
    ' moves the map to it, ErrorCheck lists its check message.
    <Fact>
    Public Sub NorthSheetFromAStoreClickCentresTheMapAndListsItsErrors()
        Utilities.Model = "NAGAS" : Utilities._AppID = 1 : Utilities.Language = "English"
        Utilities.errorTable = BD.queryDataTable("Select * From DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA Where ((Producto = 0) Or Producto In (Select REF_PROD From PRODS Where Modeled = 1)) And DORVANEX_PRODUCT=0")
        BD.QueryDelete("delete from OUTL where OUTL_ID=9545")
        BD.QueryInsert("insert into OUTL (OUTL_ID, ID, OUTL_NAME, LATY_NUM, LONX_NUM, P1_OFFR_ANS, P1_VOL) values (9545, 9545, 'North check', 4.61, -74.12, 1, 0)")
        Try
            Dim map As New GMap.NET.WindowsForms.GMapControl
            Dim f As New frmOnePAGERNorth
            f.iniID(9545, map)
            Dialogs.Run(Sub() f.Show())
            Dim d = Dialogs.Run(Sub()
                                    Invoke(f, "ToolStripButton1_Click", Nothing, EventArgs.Empty)
                                    Invoke(f, "ErrorCheck_Click", Nothing, EventArgs.Empty)
                                End Sub)
            Assert.Empty(d.Messages)
            Assert.Equal({4.61, -74.12}, {map.Position.Lat, map.Position.Lng})
            Assert.Equal({"Warning: Gasoline offered but its volume is 0"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        Finally
            BD.QueryDelete("delete from OUTL where OUTL_ID=9545")
        End Try
    End Sub

    ' Executive Summary (planner ribbon) of an active tactic, PowerPoint button: the template loads and the brand pies
    ' (the seed's brand summary) and bars make the thirteen slides without an error.
    <Fact>
    Public Sub ExecutiveSummaryPowerPointMakesItsSlides()
        TacData.Tactic(9546, "Tac summary")
        For Each o In {1, 2, 3, 4}
            TacData.Result(9546, o, 1, 0, If(o = 2, "PRIMAX", "TERPEL"), 100000, 90000 + o)
        Next
        Utilities.ApplicationEmpresaUser = "DORVANEX" : Utilities.Active_TACTIC_ID = 9546
        Try
            Dim f As New FrmExecSummary
            Dialogs.Run(Sub() f.Show())
            Dim d = Dialogs.Run(Sub() f.TS_btn_PPT.PerformClick())
            Assert.Equal({"Finished ok..."}, d.Messages)
        Finally
            Utilities.Active_TACTIC_ID = 0
        End Try
    End Sub
End Class
