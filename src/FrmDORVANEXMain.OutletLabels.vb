' Event handlers on the main form that control what the map overlays show: outlet marker labels,
' the squares overlay, polygon drawing mode and a label selection window. The squares overlay is
' visible only when its checkbox is ticked and the map zoom is at least Setting_Label_Zoom.
' Adjust_Label_Display_to_Zoom1 reapplies that rule on demand. The polygon checkbox sets the
' form-level flags Edit_Polygon and Draw_Poly_Flag and shows or hides the save button.
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.IO

Imports MySql.Data.MySqlClient

Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.Internals
Imports GMap.NET.MapProviders

Imports GoogleDirections
Imports System.Security
Imports System.Text
Imports Newtonsoft.Json



Imports ZedGraph
Imports System.Math

Imports System.Net.Mail

Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Grid

Imports Syncfusion.Grouping
Imports Syncfusion.Drawing

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm


    Private Sub CkbxOutl_labels_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CkbxOutl_labels.CheckedChanged
        ' Outlet labels are shown as marker tooltips: Always keeps every label on screen, while
        ' OnMouseOver shows one only under the cursor. With no markers nothing changes, but the
        ' map is still redrawn.
        If Outlet_Overlay.Markers.Count > 0 Then
            If CkbxOutl_labels.Checked = True Then
                For i As Integer = 0 To Outlet_Overlay.Markers.Count - 1 Step 1
                    Outlet_Overlay.Markers.Item(i).ToolTipMode = MarkerTooltipMode.Always
                Next
            Else
                For i As Integer = 0 To Outlet_Overlay.Markers.Count - 1 Step 1
                    Outlet_Overlay.Markers.Item(i).ToolTipMode = MarkerTooltipMode.OnMouseOver
                Next
            End If
        End If
        DORVANEXMap.Refresh()

    End Sub
    Private Sub Ckbx_Out_Squares(ByVal sender As Object, ByVal e As EventArgs) Handles Ckbx_OUTL_SQUARES.CheckedChanged
        Try
            If DORVANEXMap Is Nothing Then Exit Sub
            ' Below the zoom threshold a checkbox change is ignored here and the squares keep
            ' their current visibility. For example, with a threshold of 14 at zoom 12, ticking
            ' the box shows nothing. Any exception is swallowed.
            If NZ(DORVANEXMap.Zoom, 0) >= My.MySettings.Default.Setting_Label_Zoom Then
                objectsSquare.IsVisibile = Ckbx_OUTL_SQUARES.Checked
                DORVANEXMap.Refresh()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripCheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CkBx_Add_Scale.CheckedChanged

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim FRM As New FrmSelectLabels
        ' INI receives False and the map before the form is shown as an owned window.
        FRM.INI(False, DORVANEXMap)
        FRM.Show(Me)

    End Sub
    Private Sub ckbx_Draw_Polygon_CheckedChanged(sender As Object, e As EventArgs) Handles ckbx_Draw_Polygon.CheckedChanged
        If ckbx_Draw_Polygon.Checked = True Then
            ' Turning drawing on clears Edit_Polygon, so drawing and editing are not active
            ' together.
            Edit_Polygon = False
            Draw_Poly_Flag = True
            But_Save_Poly.Visible = True
        Else
            Draw_Poly_Flag = False
            But_Save_Poly.Visible = False
        End If
    End Sub

    Private Sub btn_Save_Poly_Click(sender As Object, e As EventArgs) Handles But_Save_Poly.Click

    End Sub

    Private Sub KMLToolStripMenuItem2_Click(sender As Object, e As EventArgs)

    End Sub

    Public Sub Adjust_Label_Display_to_Zoom1()
        Try
            If DORVANEXMap Is Nothing Then Exit Sub
            ' A zero or unreadable zoom leaves the squares' visibility untouched.
            If NZ(DORVANEXMap.Zoom, 0) = 0 Then Exit Sub
        Catch ex As Exception
            Exit Sub

        End Try

        ' Unlike the checkbox handler, this also hides the squares below the threshold. With a
        ' threshold of 14 and the box ticked, zoom 15 shows them and zoom 13 hides them. With the
        ' box unticked they are always hidden.
        If Ckbx_OUTL_SQUARES.Checked = False Then
            objectsSquare.IsVisibile = False
        Else
            If My.MySettings.Default.Setting_Label_Zoom <= DORVANEXMap.Zoom Then
                objectsSquare.IsVisibile = True
            Else
                objectsSquare.IsVisibile = False
            End If
        End If


    End Sub

End Class
