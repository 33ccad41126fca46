' Shrinks JPG files to fit 1024x768 and uploads them, along with any other selected files
' unchanged, to an FTP server on a background worker so the form stays responsive. The file button
' fills the shared files array and filesCount, and the upload button starts the worker. The
' worker's DoWork runs Process, which reads the remote folder prefix that the form loaded from the
' SETTINGS table into path. Each resized image goes through one temporary file in the settings
' folder, which is deleted after its upload.
Imports System.IO
Imports System.ComponentModel

Public Class Frm_LoadPictures_FTP
    ''' <summary>
    ''' Remote folder prefix. Each remote name is this value joined directly to the upper-cased file
    ''' name, so it must end with the server's separator.
    ''' </summary>
    Dim path As String = ""
    ''' <summary>
    ''' Loop counter shared with Button1_Click. After a finished run it equals the number of files
    ''' processed.
    ''' </summary>
    Dim Icount As Integer = 0
    Dim filesCount As Integer = 0
    Dim files(1) As String

    Function NameOnlyFromFullPath(ByVal FileFullPath As String) As String

        ' With no backslash, LastIndexOfAny gives -1, so Pos becomes 0 and the whole string is
        ' returned. For "C:\a\b.jpg", Pos is 5 and the result is "b.jpg".
        Dim Pos As Integer = FileFullPath.LastIndexOfAny("\".ToCharArray)
        Pos += 1
        Return FileFullPath.Substring(Pos, Len(FileFullPath) - Pos)
    End Function


    Sub Process()
        ' Process runs on the worker thread, so the text box is read through Invoke on the UI
        ' thread.
        Dim fileText As String = CStr(Me.Invoke(New Func(Of String)(Function() txtfile.Text)))
        If fileText.Contains("'") Or fileText.Contains("""") Or fileText.Contains("/") Then
            MsgBox("Please change the file name to one without this characters ' "" /")
        End If

        Try

            If fileText.Length > 0 Then
                Dim client As New Utility.FTP.FTPclient("ftp://uploads.example", "<FTP_USER>", "<FTP_PASSWORD>") 'create FTP connect
                For Icount = 0 To filesCount - 1

                    ' Only the last three characters are compared, so ".jpeg" and other types skip
                    ' resizing and are uploaded as they are.
                    If files(Icount).Substring(files(Icount).Length - 3, 3).ToUpper = "JPG" Then


                        Dim short_image As New Bitmap(files(Icount)) 'open image
                        Dim wid As Integer = 1024 'max width
                        Dim hei As Integer = 768 'max high
                        Dim newwid As Integer = Val(wid)
                        Dim newhei As Integer = Val(hei)
                        Dim perc As Single = 0
                        ' The longer side is scaled to its limit. For 4000x3000, perc is 3.90625,
                        ' which gives 1024x768. For 3000x4000, perc is about 5.208, which gives
                        ' 576x768. Images smaller than the limit are enlarged by the same rule.
                        If short_image.Width > short_image.Height Then 'Adjust the width and height accordingly
                            perc = short_image.Width / wid 'img width
                            newwid = short_image.Width / perc
                            newhei = short_image.Height / perc
                        Else
                            perc = short_image.Height / hei
                            newwid = short_image.Width / perc
                            newhei = short_image.Height / perc
                        End If

                        Dim Bm_new As New Bitmap(newwid, newhei) 'generate the new object
                        Dim Gr_new As Graphics = Graphics.FromImage(Bm_new)
                        Gr_new.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        Gr_new.DrawImage(short_image, New Rectangle(0, 0, newwid, newhei), New Rectangle(0, 0, short_image.Width, short_image.Height), GraphicsUnit.Pixel) 'generating new image

                        Gr_new.Dispose()
                        ' Finally releases the source bitmap, and with it the lock on the original
                        ' file, even when the save fails.
                        Try
                            ' The folder setting is joined directly to the file name, so it needs
                            ' a trailing separator. Every image reuses this one temporary name.
                            Bm_new.Save(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG", Imaging.ImageFormat.Jpeg) 'save
                        Finally
                            short_image.Dispose()
                            Bm_new.Dispose()
                        End Try
                        If File.Exists(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG") = False Then
                            MsgBox("the temp file can't be found, please check in the settings form if the public folder is correct and have admin permiss")
                            Exit Sub
                        End If

                        client.Upload(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG", path & NameOnlyFromFullPath(files(Icount)).ToUpper) 'Upload the image

                        Dim myFile As New FileInfo(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG")
                        myFile.Delete()

                    Else


                        client.Upload(files(Icount), path & NameOnlyFromFullPath(files(Icount)).ToUpper) 'Upload the file
                    End If

                Next

                If filesCount = 1 Then
                    MsgBox("File Uploaded")
                Else
                    MsgBox("Files Uploaded")
                End If


            Else
                MsgBox("Please select a file")
            End If

        Catch ex As Exception
            ' The worker is asked to cancel, and the error text is shown.
            BackgroundWorker1.CancelAsync()
            MsgBox(ex.Message)
        End Try


    End Sub


    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The worker reports progress once. ProgressChanged then switches the bar to marquee until
        ' RunWorkerCompleted restores it.
        BackgroundWorker1.ReportProgress(50)
        Process()

    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ProgressBar1.Style = ProgressBarStyle.Marquee
    End Sub

    'completed event
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ProgressBar1.Style = ProgressBarStyle.Continuous
    End Sub


    ''' <summary>
    ''' Multiple selection is on. The chosen paths are returned joined by line breaks for display,
    ''' while files and filesCount are filled for Process.
    ''' </summary>
    Function Selectfile(ByVal DoctoUbicacionfisicaCuadroDeTexto As String, ByVal archactual As String, Optional ByVal ruta As String = "") As String

        Dim openFile1 As New OpenFileDialog()
        Dim retorno As String = ""
        openFile1.CheckFileExists = True
        openFile1.CheckPathExists = True
        openFile1.Multiselect = True


        If ruta <> "" Then
            openFile1.InitialDirectory = ruta
        End If

        If archactual <> "" Then
            openFile1.FileName = archactual
        End If


        Dim openResult As System.Windows.Forms.DialogResult
        openResult = openFile1.ShowDialog()

        If (openResult = Windows.Forms.DialogResult.OK) Then
            retorno = ""
            filesCount = 0
            For Each fName As String In openFile1.FileNames
                filesCount += 1
            Next
            ' ReDim keeps one slot more than filesCount, and Process reads only indexes 0 to
            ' filesCount-1.
            ReDim files(filesCount)
            filesCount = 0

            For Each fName As String In openFile1.FileNames
                retorno &= Honduras_Var.IIf(filesCount = 0, "", vbCrLf) & fName
                files(filesCount) = fName
                filesCount += 1
            Next
            Return retorno
        Else
            ' On cancel the earlier files array and filesCount are kept. The caller clears the
            ' text box, so Process then asks for a file.
            Return ""
        End If

    End Function

    Private Sub butFile_Click(sender As Object, e As EventArgs) Handles Butfile.Click
        Dim OpenD As String = Selectfile(Me.Text, txtfile.Text)
        txtfile.Text = OpenD
        ProgressBar1.Maximum = filesCount
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' An empty result table makes Rows(0) throw, which leads to the same prompt as an
            ' empty value.
            path = NZ(QueryView("select PHOTOS_UPLOAD_PATH FROM SETTINGS").Rows(0).Item(0), "")
            If path = "" Then
                MsgBox("Please set the default path")
            End If
        Catch ex As Exception
            MsgBox("Please set the default path")
        End Try

        Utilities.Do_U_Have_permission(My.Settings.SettingPermissFolder)
        ProgressBar1.Visible = True


    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Stops a second run from starting while one is busy.
        If BackgroundWorker1.IsBusy Then Return
        BackgroundWorker1.RunWorkerAsync()
        ' Icount still holds the count from the previous run, so it is clamped to the maximum set
        ' when files were chosen.
        ProgressBar1.Value = Math.Min(Icount, ProgressBar1.Maximum)
    End Sub
End Class
