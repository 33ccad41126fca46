' Opened from the main form, tactic and areas screens: ini_(areaId, map, tacticId)
' lists the outlets of the area (all outlets when areaId is 0) with brand and volume for the
' active product (VVSR), and a summary by brand with outlet count, volume and share.
Imports GMap.NET.WindowsForms

Public Class MARKET_REVIEW

    Public Sub ini_(ByVal areaId As Integer, ByVal map As GMapControl, ByVal tacticId As Integer)
        Text = "Market review" & If(areaId > 0, " - area " & areaId, "") & If(tacticId > 0, " - tactic " & tacticId, "")
        Try
            Dim sql As String = "Select VVSR.OUTL_ID, VVSR.OUTL_NAME, VVSR.BR_NAME, VVSR.CALC_VOL From VVSR " &
                If(areaId > 0, "Inner Join AREAS_OUTL on AREAS_OUTL.OUTL_ID = VVSR.OUTL_ID and AREAS_OUTL.Area_ID = @p1 ", "") &
                "Where VVSR.ref_prod = @p0 Order by VVSR.CALC_VOL Desc"
            Dim outlets As DataTable = QueryParams(sql, Active_Product, areaId)
            dgvOutlets.DataSource = outlets
            Dim brands As New DataTable
            brands.Columns.Add("Brand", GetType(String))
            brands.Columns.Add("Outlets", GetType(Integer))
            brands.Columns.Add("Volume", GetType(Double))
            brands.Columns.Add("Share %", GetType(Double))
            Dim total As Double = 0
            For Each r As DataRow In outlets.Rows
                total += CDbl(Class1.NZ(r("CALC_VOL"), 0))
            Next
            For Each g In outlets.Rows.Cast(Of DataRow)().GroupBy(Function(r) CStr(Class1.NZ(r("BR_NAME"), "")))
                Dim vol As Double = g.Sum(Function(r) CDbl(Class1.NZ(r("CALC_VOL"), 0)))
                brands.Rows.Add(g.Key, g.Count(), Math.Round(vol, 0), If(total > 0, Math.Round(vol / total * 100, 1), 0))
            Next
            brands.DefaultView.Sort = "Volume Desc"
            dgvBrands.DataSource = brands
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
