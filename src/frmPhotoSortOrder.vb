' Opened from the photo viewers' Sort button: ini_(outlet) lists the outlet's photos
' <id>A.JPG, <id>B.JPG ... in the photo folder (Utilities.Photos_Dir, when it is a local folder);
' Up/Down change the order and Save renames the files so A, B, C ... follow it.
Imports System.IO

Public Class frmPhotoSortOrder
    Private _outl As String
    Private _dir As String

    ''' <summary>
    ''' Only the single-letter suffixes A through Z are tested, so the list holds at most 26 letters
    ''' in alphabetical order. A gap such as A, C skips B without stopping the scan.
    ''' </summary>
    Public Sub ini_(ByVal outlId As Object)
        _outl = CStr(outlId)
        _dir = CStr(Class1.NZ(Utilities.Photos_Dir, ""))
        lstPhotos.Items.Clear()
        ' A blank setting, a path starting with HTTP in any case, or a missing folder leaves the
        ' list empty, so Save then has nothing to rename.
        If _dir = "" OrElse _dir.ToUpper.StartsWith("HTTP") OrElse Not Directory.Exists(_dir) Then
            lblInfo.Text = "Photos can be sorted only in a local photo folder."
            Exit Sub
        End If
        For c As Integer = Asc("A") To Asc("Z")
            If File.Exists(Path.Combine(_dir, _outl & Chr(c) & ".JPG")) Then lstPhotos.Items.Add(Chr(c))
        Next
        lblInfo.Text = lstPhotos.Items.Count & " photos"
        If lstPhotos.Items.Count > 0 Then lstPhotos.SelectedIndex = 0
    End Sub

    Private Sub lstPhotos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstPhotos.SelectedIndexChanged
        If lstPhotos.SelectedItem Is Nothing Then Exit Sub
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        ' The JPG is copied into a new Bitmap inside the Using blocks, so the stream closes and
        ' the file is not held open while it is shown. Save needs this, because it moves these
        ' files.
        Using fs As New FileStream(Path.Combine(_dir, _outl & CStr(lstPhotos.SelectedItem) & ".JPG"), FileMode.Open, FileAccess.Read)
            Using img As Image = Image.FromStream(fs)
                PictureBox1.Image = New Bitmap(img)
            End Using
        End Using
    End Sub

    Private Sub MoveItem(ByVal delta As Integer)
        Dim i As Integer = lstPhotos.SelectedIndex
        ' With three items, Down on index 2 gives 3 >= 3 and Up on index 0 gives -1, so both do
        ' nothing.
        If i < 0 OrElse i + delta < 0 OrElse i + delta >= lstPhotos.Items.Count Then Exit Sub
        Dim item = lstPhotos.Items(i)
        lstPhotos.Items.RemoveAt(i)
        lstPhotos.Items.Insert(i + delta, item)
        lstPhotos.SelectedIndex = i + delta
    End Sub

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        MoveItem(-1)
    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        MoveItem(1)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The shown bitmap is released before any file is moved.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = Nothing
        Try
            ' Every file first gets a temporary .sorting name, so each target name is free before
            ' the second loop uses it. For example, with the order C, A, B, the files C.sorting,
            ' A.sorting and B.sorting become A.JPG, B.JPG and C.JPG.
            For Each l As String In lstPhotos.Items
                File.Move(Path.Combine(_dir, _outl & l & ".JPG"), Path.Combine(_dir, _outl & l & ".JPG.sorting"))
            Next
            For i As Integer = 0 To lstPhotos.Items.Count - 1
                File.Move(Path.Combine(_dir, _outl & CStr(lstPhotos.Items(i)) & ".JPG.sorting"), Path.Combine(_dir, _outl & Chr(Asc("A") + i) & ".JPG"))
            Next
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MsgBox("The photos were not sorted: " & ex.Message)
        End Try
    End Sub
End Class
