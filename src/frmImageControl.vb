' Ties a toolbar, a rotate/flip combo box and a file dialog to an image-viewing control. Loading
' the form fills the combo with the RotateFlipType values and selects the first, and the selection
' handler then applies that transform. Opening a file builds a Bitmap and gives it to the control,
' and another button clears it. Both mode radio buttons share one handler that sets PanMode.
Imports System.Drawing.Imaging
Imports System.IO

Public Class frmImageControl

    Private Sub frmImageControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    
        FillComboBox()

    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ImageControl1.ZoomIn()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ImageControl1.ZoomOut()
    End Sub
    Private Sub FillComboBox()
        Dim t As Type = GetType(RotateFlipType)
        Dim RotateFlipList As Array = [Enum].GetValues(t)
        Dim RotateFlip As IEnumerator = RotateFlipList.GetEnumerator()
        While RotateFlip.MoveNext()
            ' Items are stored as boxed RotateFlipType values, so the selection handler can cast
            ' SelectedItem straight back to the enum.
            cboRotate.Items.Add(RotateFlip.Current)
        End While
        ' Moving the selection from none to index 0 raises SelectedIndexChanged, so the first
        ' value is applied to the control at load.
        cboRotate.SelectedIndex = 0
    End Sub
    Private Sub cboRotate_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboRotate.SelectedIndexChanged
        ImageControl1.RotateFlip(CType(cboRotate.SelectedItem, RotateFlipType))
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ImageControl1.Image = Nothing
    End Sub

    Private Sub ToolStripRadioButton1_Click(sender As Object, e As EventArgs) Handles rdobtnPan1.Click, rdobtnWinZoom.Click
        ' Checking the pan button turns PanMode on, and checking the window-zoom button turns it
        ' off.
        ImageControl1.PanMode = rdobtnPan1.Checked
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFile.Click
        With OpenFileDialog1
            .CheckFileExists = True
            .CheckPathExists = True
            .InitialDirectory = "c:\"
            .Multiselect = False
            .Filter = "*.* (Pick a valid image file)| *.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    ' The Bitmap constructor throws ArgumentException for files that are not valid
                    ' images, and only that exception is caught here.
                    Dim objImage As System.Drawing.Bitmap = New Bitmap(.FileName)
                    ImageControl1.Image = objImage
                Catch ex As ArgumentException
                    MessageBox.Show(ex.Message, "Open image", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            End If
        End With
    End Sub

End Class
