' Lets the user pick picture overlays by name and places one of them as an image marker over a
' map. ListBox1 holds the names not yet chosen and ListBox2 holds the chosen ones in order; the
' buttons move names between the two lists and reorder ListBox2. Loading takes the first name in
' ListBox2 and reads its corner coordinates and image source. It then loads the image from the web
' or a file, adds it to Utilities.Image_Overlay and sizes it from the corners' pixel positions.
' The corners stay in gtl and gbr and the marker stays in clouds1, so the zoom handler can resize
' it later.
Imports System.Data.OleDb
Imports Catfood.Shapefile
Imports MySql.Data.MySqlClient
Imports GMap.NET.WindowsForms
Imports System.Data
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports System.Math
Imports Utilities.DORVANEX_DbTable
Imports System.Net
Imports System.IO

Public Class frmPICTURElayers

    ''' <summary>
    ''' Set only by ini_ and read by the btn_load handler and the zoom handler.
    ''' </summary>
    Dim dorvanexMap As GMapControl
    ''' <summary>
    ''' Rows carry ID and Name, with Name in column 1. Add All and Remove All rebuild the lists from
    ''' this table, so it must be filled by the Load handler before they run.
    ''' </summary>
    Dim tb As DataTable
    ''' <summary>
    ''' The last marker placed; the zoom handler resizes it only while this is not Nothing.
    ''' </summary>
    Dim clouds1 As GMapImage1

    ''' <summary>
    ''' gtl is the top-left corner (NE latitude, SW longitude) and gbr is the bottom-right corner
    ''' (SW latitude, NE longitude).
    ''' </summary>
    Dim gtl As PointLatLng
    Dim gbr As PointLatLng

    ''' <summary>
    ''' This must be called before loading, because the load handler and zoom handler use
    ''' dorvanexMap.
    ''' </summary>
    Public Sub ini_(map As GMapControl)
        dorvanexMap = map
    End Sub
    Private Sub frmKMLlayers_Load(sender As Object, e As EventArgs) Handles Me.Load

        DORVANEX_SKIN.DORVANEX_background(Me, "")
        ' MultiSimple toggles an item on each click, while MultiExtended uses Shift and Ctrl for
        ' ranges.
        Me.ListBox1.SelectionMode = SelectionMode.MultiSimple
        Me.ListBox2.SelectionMode = SelectionMode.MultiExtended


        ' Only names are listed, so later lookups find overlay rows by Name.
        tb = BD.QueryView("select ID, Name from PicturesOverlay ")

        Try
            For k = 0 To tb.Rows.Count - 1
                Me.ListBox1.Items.Add(tb.Rows(k)(1))
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub butAddAll_Click(sender As Object, e As EventArgs) Handles butAddAll.Click
        ' Clearing first avoids duplicates; ListBox2 is refilled in table order, discarding any
        ' order set with Up and Down.
        Me.ListBox2.Items.Clear()
        For k = 0 To tb.Rows.Count - 1
            Me.ListBox2.Items.Add(tb.Rows(k)(1))
        Next
        Me.ListBox1.Items.Clear()
    End Sub

    Private Sub butRemoveAll_Click(sender As Object, e As EventArgs) Handles butRemoveAll.Click
        Me.ListBox2.Items.Clear()
        Me.ListBox1.Items.Clear()
        For k = 0 To tb.Rows.Count - 1
            Me.ListBox1.Items.Add(tb.Rows(k)(1))
        Next
    End Sub

    Private Sub butAddOne_Click(sender As Object, e As EventArgs) Handles butAddOne.Click
        Try
            ' Walking backwards keeps RemoveAt from shifting indexes not yet visited. Selected
            ' items reach ListBox2 in reverse: with indexes 1 and 3 selected, item 3 is appended
            ' before item 1. Errors are ignored.
            For i As Int32 = Me.ListBox1.Items.Count - 1 To 0 Step -1
                If Me.ListBox1.GetSelected(i) Then
                    Me.ListBox2.Items.Add(Me.ListBox1.GetItemText(Me.ListBox1.Items(i)))
                    Me.ListBox1.Items.RemoveAt(i)
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub

    Private Sub butRemoveOne_Click(sender As Object, e As EventArgs) Handles butRemoveOne.Click

        Try
            ' Mirrors Add One in the other direction, with the same reverse append order.
            For i As Int32 = Me.ListBox2.Items.Count - 1 To 0 Step -1
                If Me.ListBox2.GetSelected(i) Then
                    Me.ListBox1.Items.Add(Me.ListBox2.GetItemText(Me.ListBox2.Items(i)))
                    Me.ListBox2.Items.RemoveAt(i)
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub

    Private Sub butUp_Click(sender As Object, e As EventArgs) Handles butUp.Click 'sube en la lista

        Try

            Dim selectedItem As Object
            selectedItem = Me.ListBox2.SelectedItem
            If selectedItem IsNot Nothing Then
                Dim position As Integer = Me.ListBox2.Items.IndexOf(selectedItem)


                ' Index 0 is the top. From position 2, the item is removed and reinserted at 1,
                ' then reselected so repeated clicks keep moving the same item.
                If Not position = 0 Then


                    Me.ListBox2.Items.RemoveAt(position)
                    position -= 1
                    Me.ListBox2.Items.Insert(position, selectedItem)
                    Me.ListBox2.SelectedIndex = position


                End If
            End If



        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub butDown_Click(sender As Object, e As EventArgs) Handles butDown.Click
        Try

            Dim selectedItem As Object
            selectedItem = Me.ListBox2.SelectedItem
            If selectedItem IsNot Nothing Then
                Dim position As Integer = Me.ListBox2.Items.IndexOf(selectedItem)

                ' The last index is Count - 1; with 4 items, an item at 3 stays where it is.
                If position < Me.ListBox2.Items.Count - 1 Then


                    Me.ListBox2.Items.RemoveAt(position)
                    position += 1
                    Me.ListBox2.Items.Insert(position, selectedItem)
                    Me.ListBox2.SelectedIndex = position


                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_load.Click
        Me.Cursor = Cursors.WaitCursor

        Dim nsect As Integer = ListBox2.Items.Count

        If nsect = 0 Then
            MsgBox("Please select at least one overlay")
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            If nsect > 1 Then
                MsgBox("only is going to display one")
            End If
            For k = 0 To nsect - 1
                ' Single quotes in the name are doubled inside the SQL literal, and only row 0 of
                ' the result is read.
                Dim r As DataTable = BD.QueryView("select SW_laty_num,SW_lonx_num,NE_laty_num,NE_lonx_num,url from PicturesOverlay where Name='" & Me.ListBox2.GetItemText(Me.ListBox2.Items(k)).ToString.Replace("'", "''") & "'")


                Dim act As Object() = New Object(5) {}
                act(0) = r.Rows(0)("SW_laty_num")
                act(1) = r.Rows(0)("SW_lonx_num")
                act(2) = r.Rows(0)("NE_laty_num")
                act(3) = r.Rows(0)("NE_lonx_num")
                act(4) = r.Rows(0)("url")

                ' Built from the two stored corners so the image spans from NE latitude and SW
                ' longitude down to SW latitude and NE longitude.
                gtl = New PointLatLng(r.Rows(0)("NE_laty_num"), r.Rows(0)("SW_lonx_num"))
                gbr = New PointLatLng(r.Rows(0)("SW_laty_num"), r.Rows(0)("NE_lonx_num"))
                ' Removing before adding keeps a single subscription even after several loads.
                RemoveHandler dorvanexMap.OnMapZoomChanged, AddressOf mapControl_OnMapZoomChanged
                AddHandler dorvanexMap.OnMapZoomChanged, AddressOf mapControl_OnMapZoomChanged

                clouds1 = New GMapImage1(gtl)

                Dim img As New ImageControl
                Dim dir As String = r.Rows(0)("url")
                Dim err1 As String = ""

                ' On failure the message is shown and the loop stops before any marker is added;
                ' the cursor is restored below.
                If Not LoadWebImageToPictureBox(img, dir, err1) Then
                    MsgBox(err1)
                    Exit For
                End If

                clouds1.Image = img.Image

                Utilities.Image_Overlay.Markers.Add(clouds1)


                ' The map is moved to gtl first so both corners convert against the current view.
                ' For example, s=(100,50) and f=(400,250) give a size of 300x200.
                dorvanexMap.Position = gtl

                Dim s As GPoint = dorvanexMap.FromLatLngToLocal(gtl)
                Dim f As GPoint = dorvanexMap.FromLatLngToLocal(gbr)

                clouds1.Position = gtl

                clouds1.Size = New System.Drawing.Size(CInt(f.X - s.X), CInt(f.Y - s.Y))

                ' Leaves after the first name, so only ListBox2's top entry is ever displayed.
                Exit For

            Next


        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Returns True with pb.Image set, or False with the exception message in error1. Any source
    ''' whose first four letters are "http" in any case, "https" included, is downloaded; a source
    ''' shorter than four characters throws and is reported through error1.
    ''' </summary>
    Public Function LoadWebImageToPictureBox(ByRef pb As ImageControl, ByVal ImageURL As String, Optional ByRef error1 As String = "") As Boolean
        Try
            ' Gets an image from a specified image location
            If ImageURL.Substring(0, 4).ToUpper = "HTTP" Then
                Dim strURL As String = Trim(ImageURL)
                Dim wrGETURL As WebClient = New WebClient()
                ' The memory stream stays open because an image made by Image.FromStream needs its
                ' stream. The file branch instead copies into a new Bitmap so the file can be
                ' closed.
                Dim memStream As MemoryStream = New MemoryStream(wrGETURL.DownloadData(strURL))
                pb.Image = Drawing.Image.FromStream(memStream)
                Return True
            Else

                Using fs As New FileStream(ImageURL, FileMode.Open, FileAccess.Read)
                    Using img As Image = Image.FromStream(fs)
                        pb.Image = New Bitmap(img)
                    End Using
                End Using

                Return True

            End If

        Catch ex As Exception

            error1 = ex.Message

            ' Returns false
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The pixel distance between fixed corners changes with zoom, so the size is recomputed on
    ''' every zoom; one level in roughly doubles width and height. The names f and s are swapped
    ''' relative to the load handler, but the size is still gbr minus gtl.
    ''' </summary>
    Private Sub mapControl_OnMapZoomChanged()

        If clouds1 IsNot Nothing Then

            Dim f As GPoint = dorvanexMap.FromLatLngToLocal(gtl)
            Dim s As GPoint = dorvanexMap.FromLatLngToLocal(gbr)

            clouds1.Position = gtl

            clouds1.Size = New System.Drawing.Size(CInt(s.X - f.X), CInt(s.Y - f.Y))

        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btn_clear.Click

        ' Removes every marker in the overlay collection; clouds1 and the stored corners are left
        ' as they are.
        Utilities.Image_Overlay.Markers.Clear()

    End Sub
End Class
