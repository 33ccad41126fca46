' Runs the query typed in txtSelect and shows one page of its rows in DataGridView1, with one to
' five photo columns per row. Each photo is found by the row's OUTL_ID plus a letter suffix, and
' is read from the web or from disk depending on Photos_Dir. Button2 rebuilds the grid in a fixed
' order: dispose the old images, clear the columns, rebind a page of rows, add the photo columns
' chosen in cboNroPics, then add a Sort button column. Clicking a Sort cell opens
' frmPhotoSortOrder for that row, and double-clicking a photo opens it in frmEditPicturesOpenOne.
Imports System.Drawing.Bitmap
Imports Syncfusion.Windows.Forms.Grid
Imports System.Net
Imports System.IO

Public Class frmViewPicturesByQuery
    ''' <summary>
    ''' Callers pass a grid cell's Value property as pb, and VB copies a ByRef property argument
    ''' back after the call, which is how the cell receives the image. The function returns True
    ''' once an image is assigned and False on any exception, and callers here ignore that result.
    ''' </summary>
    Public Function LoadWebImageToPictureBox(ByRef pb As Bitmap, ByVal ImageURL As String) As Boolean
        Try
            Dim asset As String

            ' Photos_Dir, not ImageURL, decides between web and disk.
            If Utilities.Photos_Dir.ToUpper.StartsWith("HTTP") Then
                ' Only the web path trims the name; the disk path uses ImageURL exactly as given.
                asset = Trim(ImageURL)
                Dim bts() As Byte
                Using wc As WebClient = New WebClient()
                    bts = wc.DownloadData(asset)
                End Using
                ' The stream is left open because an Image built from a stream needs that stream
                ' for as long as the image is used.
                Dim ms As MemoryStream = New MemoryStream(bts)
                Dim mmm As Image = Image.FromStream(ms)
                pb = mmm
                Me.DoubleBuffered = True
                LoadWebImageToPictureBox = True
            Else
                ' Image.FromFile keeps the file locked until the image is disposed, which is one
                ' reason Button2 disposes grid images before reloading.
                Dim mmm As Image = Image.FromFile(ImageURL)
                pb = mmm
                LoadWebImageToPictureBox = True
            End If

        Catch LoadWebImageToPictureBoxErr As Exception
            ' On failure pb is never assigned, so the cell keeps its prior value, which is empty
            ' in a freshly added column.
            LoadWebImageToPictureBox = False
        End Try
    End Function

    Private Sub frmEditPictures_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets the default photo count, but Button2 reads cboNroPics.SelectedItem rather than
        ' Text.
        cboNroPics.Text = 3
        ' Runs the full query only to count its rows for the label.
        lblCount.Text = "Of # " & BD.QueryView(txtSelect.Text).Rows.Count()
    End Sub

    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' Flags the row as edited by setting its "edit" cell to 1, so the bound query must return
        ' a column named "edit".
        DataGridView1.Rows(e.RowIndex).Cells("edit").Value = 1
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Frees every grid image before the columns are cleared, releasing GDI handles and any
            ' file locks held by Image.FromFile.
            For Each row As DataGridViewRow In DataGridView1.Rows
                If Not row.IsNewRow Then
                    For Each cell As DataGridViewCell In row.Cells
                        ' A photo opened alone (double-click) is that window's image too, so it is kept.
                        If TypeOf cell Is DataGridViewImageCell AndAlso TypeOf cell.Value Is Image AndAlso
                            Not Application.OpenForms.OfType(Of frmEditPicturesOpenOne).Any(Function(v) v.ImageControl1.Image Is cell.Value) Then DirectCast(cell.Value, Image).Dispose()
                    Next
                End If
            Next
            ' Removes the old photo and Sort columns so they can be added again below without
            ' duplicate names.
            DataGridView1.Columns.Clear()

            lblCount.Text = "Of # " & BD.QueryView(txtSelect.Text).Rows.Count()
            ' The paging clause is "offset,count" taken from the two boxes. For example, TextBox1
            ' = 11 and TextBox2 = 20 give " limit 10,10", which is rows 11 to 20. Val turns
            ' non-numeric text into 0.
            DataGridView1.DataSource = BD.QueryView(txtSelect.Text & " limit " & (Val(TextBox1.Text) - 1).ToString & "," & (Val(TextBox2.Text) - Val(TextBox1.Text) + 1).ToString)

            ' All five columns are built every time, but only the first N are added, where N is
            ' the chosen photo count.
            Dim imageColumn1 As New DataGridViewImageColumn()
            With imageColumn1
                .Name = "Image1"
                .HeaderText = "Image1"
                .ImageLayout = DataGridViewImageCellLayout.Zoom
            End With
            Dim imageColumn2 As New DataGridViewImageColumn()
            With imageColumn2
                .Name = "Image2"
                .HeaderText = "Image2"
                .ImageLayout = DataGridViewImageCellLayout.Zoom
            End With
            Dim imageColumn3 As New DataGridViewImageColumn()
            With imageColumn3
                .Name = "Image3"
                .HeaderText = "Image3"
                .ImageLayout = DataGridViewImageCellLayout.Zoom
            End With

            Dim imageColumn4 As New DataGridViewImageColumn()
            With imageColumn4
                .Name = "Image4"
                .HeaderText = "Image4"
                .ImageLayout = DataGridViewImageCellLayout.Zoom
            End With

            Dim imageColumn5 As New DataGridViewImageColumn()
            With imageColumn5
                .Name = "Image5"
                .HeaderText = "Image5"
                .ImageLayout = DataGridViewImageCellLayout.Zoom
            End With
            '************************************************************************
            Select Case cboNroPics.SelectedItem
                ' If SelectedItem matches none of the cases 1 to 5, no photo columns are added and
                ' the code goes straight on to OUTL_NAME and the Sort column.
                Case 1
                    DataGridView1.Columns.Add(imageColumn1)
                    'llenar el formualrio 
                    For i = 0 To DataGridView1.RowCount - 1
                        ' With OUTL_ID 42 the path is Photos_Dir followed by "42A.JPG". The
                        ' suffixes A to E match Image1 to Image5.
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image1").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "A.JPG")
                        DataGridView1.Rows(i).Height = 230
                    Next

                    DataGridView1.Columns("Image1").Width = 300
                ' Same pattern as case 1, adding the B photo in Image2.
                Case 2
                    DataGridView1.Columns.Add(imageColumn1)
                    DataGridView1.Columns.Add(imageColumn2)
                    For i = 0 To DataGridView1.RowCount - 1
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image1").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "A.JPG")
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image2").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "B.JPG")
                        DataGridView1.Rows(i).Height = 230
                    Next

                    DataGridView1.Columns("Image1").Width = 300
                    DataGridView1.Columns("Image2").Width = 300
                ' Same pattern with three columns, using suffixes A, B and C.
                Case 3
                    DataGridView1.Columns.Add(imageColumn1)
                    DataGridView1.Columns.Add(imageColumn2)
                    DataGridView1.Columns.Add(imageColumn3)
                    For i = 0 To DataGridView1.RowCount - 1
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image1").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "A.JPG")
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image2").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "B.JPG")
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image3").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "C.JPG")
                        DataGridView1.Rows(i).Height = 230
                    Next

                    DataGridView1.Columns("Image1").Width = 300
                    DataGridView1.Columns("Image2").Width = 300
                    DataGridView1.Columns("Image3").Width = 300

                ' Same pattern with four columns, adding the D photo in Image4.
                Case 4
                    DataGridView1.Columns.Add(imageColumn1)
                    DataGridView1.Columns.Add(imageColumn2)
                    DataGridView1.Columns.Add(imageColumn3)
                    DataGridView1.Columns.Add(imageColumn4)
                    For i = 0 To DataGridView1.RowCount - 1
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image1").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "A.JPG")
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image2").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "B.JPG")
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image3").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "C.JPG")
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image4").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "D.JPG")
                        DataGridView1.Rows(i).Height = 230
                    Next
                    DataGridView1.Columns("Image1").Width = 300
                    DataGridView1.Columns("Image2").Width = 300
                    DataGridView1.Columns("Image3").Width = 300
                    DataGridView1.Columns("Image4").Width = 300
                ' Same pattern with five columns, adding the E photo in Image5.
                Case 5
                    DataGridView1.Columns.Add(imageColumn1)
                    DataGridView1.Columns.Add(imageColumn2)
                    DataGridView1.Columns.Add(imageColumn3)
                    DataGridView1.Columns.Add(imageColumn4)
                    DataGridView1.Columns.Add(imageColumn5)
                    For i = 0 To DataGridView1.RowCount - 1
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image1").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "A.JPG")
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image2").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "B.JPG")
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image3").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "C.JPG")
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image4").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "D.JPG")
                        LoadWebImageToPictureBox(DataGridView1.Rows(i).Cells("Image5").Value, Photos_Dir & DataGridView1.Rows(i).Cells("OUTL_ID").Value & "E.JPG")
                        DataGridView1.Rows(i).Height = 230
                    Next
                    DataGridView1.Columns("Image1").Width = 300
                    DataGridView1.Columns("Image2").Width = 300
                    DataGridView1.Columns("Image3").Width = 300
                    DataGridView1.Columns("Image4").Width = 300
                    DataGridView1.Columns("Image5").Width = 300
            End Select
            '**********************************************************************************************

            DataGridView1.Columns("OUTL_NAME").Width = 200
            '***********************************************
            Dim DataGridButton1EditColumn As DataGridViewButtonColumn = New DataGridViewButtonColumn()
            With DataGridButton1EditColumn
                .Name = "SortImagen"
                .HeaderText = "SortImagen"
                .Text = "Sort"
            End With
            ' Added after the photo columns, so the Sort button is always the last column.
            DataGridView1.Columns.Add(DataGridButton1EditColumn)
            '*************************************************************
            DataGridView1.AllowUserToOrderColumns = False
            ' Set the SortMode as NotSorTable for each columns
            For i = 0 To DataGridView1.Columns.Count - 1
                ' Together with AllowUserToOrderColumns = False, this keeps both the column order
                ' and the row order exactly as loaded.
                DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Sits outside the Try, so the cursor is restored after an error as well.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' A header click passes RowIndex or ColumnIndex as -1. The indexer then throws, and
            ' the empty Catch ignores that click.
            If DataGridView1.Columns(e.ColumnIndex).Name = "SortImagen" Then
                Dim FORM As New frmPhotoSortOrder
                FORM.ini_(DataGridView1.Rows(e.RowIndex).Cells("OUTL_ID").Value)
                FORM.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Try
            ' KeyPress fires before the typed key reaches TextBox1.Text, so the update is deferred
            ' with BeginInvoke. Typing "11" leaves TextBox2 at "21", which makes Button2 ask for
            ' "limit 10,11".
            Me.BeginInvoke(New MethodInvoker(Sub() TextBox2.Text = Val(TextBox1.Text) + 10))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            ' Only the five photo columns open the single-picture window; other columns ignore
            ' double-clicks.
            If DataGridView1.Columns(e.ColumnIndex).Name = "Image1" Or DataGridView1.Columns(e.ColumnIndex).Name = "Image2" Or DataGridView1.Columns(e.ColumnIndex).Name = "Image3" Or DataGridView1.Columns(e.ColumnIndex).Name = "Image4" Or DataGridView1.Columns(e.ColumnIndex).Name = "Image5" Then
                Dim FORM As New frmEditPicturesOpenOne
                ' Button2's disposal loop skips any grid image that an open frmEditPicturesOpenOne
                ' shows in ImageControl1.
                FORM.setPic((DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))
                ' Show is modeless, so several photos can be open while the grid is reloaded.
                FORM.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            For i = 0 To DataGridView1.RowCount - 1
                ' The text is converted to an integer when assigned; non-numeric input throws and
                ' is reported by the MsgBox. The next Button2 click sets rows back to 230.
                DataGridView1.Rows(i).Height = txtgridHeigh.Text
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
