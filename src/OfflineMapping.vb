' Lets the user manage offline tiles for a map control supplied through INI: pick the access mode,
' import or export the tile cache, and prefetch tiles for a selected area or around each row of
' dt_OUTL. INI must run before the form loads, because Load reads the mode INI stored, and every
' handler uses the stored control. In cache-only mode, prefetching turns shuffle off and passes
' zeros instead of 100 and 1.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.MapProviders
Imports Syncfusion.Windows.Forms.Tools
Imports GMap.NET.Internals
Imports System.Media

Public Class OfflineMapping

    ''' <summary>
    ''' Set only by INI; every handler uses it.
    ''' </summary>
    Private myBCGmap As GMapControl
    Private NewNode As New TreeNodeAdv("Inserted Node")
    ''' <summary>
    ''' Current access mode as an integer, used in Load as the combo box index, which assumes each
    ''' AccessMode value equals its position in GetValues.
    ''' </summary>
    Dim ini1 As Integer

    Public Sub INI(ByVal mymap As GMapControl)
        myBCGmap = mymap

        ini1 = CInt(myBCGmap.Manager.Mode)

    End Sub
    Private Sub OfflineMapping_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With cboGmapMode
            .DataSource = [Enum].GetValues(GetType(AccessMode))
            ' Setting the index raises cboGmapMode_SelectedIndexChanged, which writes this mode
            ' back to the manager.
            .SelectedIndex = ini1
        End With
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs)
        ' The first marker decides the direction for all markers, so an overlay with no markers
        ' throws here, and markers with mixed modes all become the opposite of marker 0.
        If Outlet_Overlay.Markers(0).ToolTipMode = MarkerTooltipMode.Always Then
            For i As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                Outlet_Overlay.Markers(i).ToolTipMode = MarkerTooltipMode.OnMouseOver
            Next
        Else
            For i As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                Outlet_Overlay.Markers(i).ToolTipMode = MarkerTooltipMode.Always
            Next
        End If
        myBCGmap.Refresh()
    End Sub

    Private Sub ckbxLabelsSwitch_CheckedChanged(sender As Object, e As EventArgs)
        ' Same toggle as CheckBox2_CheckedChanged: the first marker's mode flips every marker.
        If Outlet_Overlay.Markers(0).ToolTipMode = MarkerTooltipMode.Always Then
            For i As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                Outlet_Overlay.Markers(i).ToolTipMode = MarkerTooltipMode.OnMouseOver
            Next
        Else
            For i As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                Outlet_Overlay.Markers(i).ToolTipMode = MarkerTooltipMode.Always
            Next
        End If
        myBCGmap.Refresh()
    End Sub

    Private Sub btn_GMAP_IMPORT_Click(sender As Object, e As EventArgs) Handles btn_GMAP_IMPORT.Click
        myBCGmap.ShowImportDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        myBCGmap.ShowExportDialog()
    End Sub

    Private Sub btnOffline_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim area As RectLatLng = myBCGmap.SelectedArea

        ' Example: current zoom 12 and MaxZoom 14 give three prompts, for 12, 13 and 14. No skips
        ' a level, and Cancel, including closing the box, ends the loop.
        If Not area.IsEmpty Then
            For zoom As Integer = CInt(myBCGmap.Zoom) To myBCGmap.MaxZoom
                Dim res As DialogResult = MessageBox.Show("Ready to ripp at Zoom = " & zoom & " ?", "DORVANEX.NET", MessageBoxButtons.YesNoCancel)

                If res = DialogResult.Yes Then
                    ' Each level's prefetch runs and is disposed before the next prompt.
                    Using obj As New TilePrefetcher()
                        obj.Shuffle = Not (myBCGmap.Manager.Mode = AccessMode.CacheOnly)
                        obj.Owner = Me
                        obj.ShowCompleteMessage = True

                        obj.Start(area, zoom, myBCGmap.MapProvider, If(myBCGmap.Manager.Mode = AccessMode.CacheOnly, 0, 100), If(myBCGmap.Manager.Mode = AccessMode.CacheOnly, 0, 1))
                    End Using
                ElseIf res = DialogResult.No Then
                    Continue For
                ElseIf res = DialogResult.Cancel Then
                    Exit For
                End If
            Next
        Else
            MessageBox.Show("Select map area holding ALT key", "DORVANEX.NET", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The window title shows the zero-based row index against the row count as progress.
        For i As Integer = 0 To dt_OUTL.Rows.Count - 1
            Me.Text = i & "  |  " & dt_OUTL.Rows.Count
            ' CDbl throws on a null or non-numeric coordinate, which stops the remaining rows.
            myBCGmap.Position = New PointLatLng(CDbl(dt_OUTL.Rows(i).Item("LATY_NUM")), CDbl(dt_OUTL.Rows(i).Item("LONX_NUM")))
            ' Copies the visible area after recentring, so each prefetch covers one screen around
            ' the row at the current zoom.
            Dim area As RectLatLng = New RectLatLng(myBCGmap.ViewArea.Top, myBCGmap.ViewArea.Left, myBCGmap.ViewArea.WidthLng, myBCGmap.ViewArea.HeightLat)

            Using obj As New TilePrefetcher()
                obj.Overlay = objects
                obj.Shuffle = Not (myBCGmap.Manager.Mode = AccessMode.CacheOnly)
                obj.Owner = Me
                ' Per-row messages are off, so a single message follows the whole loop.
                obj.ShowCompleteMessage = False
                obj.Start(area, CInt(myBCGmap.Zoom), myBCGmap.MapProvider, If(myBCGmap.Manager.Mode = AccessMode.CacheOnly, 0, 100), If(myBCGmap.Manager.Mode = AccessMode.CacheOnly, 0, 1))
            End Using
        Next
        MsgBox("Prefetching completed...")
    End Sub


    Private Sub CkBxTileGridLines_CheckedChanged(sender As Object, e As EventArgs) Handles CkBxTileGridLines.CheckedChanged
        myBCGmap.ShowTileGridLines = CkBxTileGridLines.Checked
    End Sub

    Private Sub cboGmapMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGmapMode.SelectedIndexChanged
        ' Casts the selected enum item through Integer back to AccessMode.
        myBCGmap.Manager.Mode = CType(CInt(cboGmapMode.SelectedItem), AccessMode)
    End Sub
End Class
