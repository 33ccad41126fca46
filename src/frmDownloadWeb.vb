' Opened from FrmStart's new-version check: downloadIT(url, folder) downloads the
' file at url into folder with WebClient, showing progress, and says where it was saved.
Imports System.IO
Imports System.Net

Public Class frmDownloadWeb

    ''' <summary>
    ''' The name is the last segment of the URL's path, so a path ending in /setup.zip saves as
    ''' setup.zip. An empty name becomes download.bin, and an empty folder becomes My Documents.
    ''' </summary>
    Public Sub downloadIT(ByVal url As String, ByVal folder As String)
        Dim name As String = Path.GetFileName(New Uri(url).LocalPath)
        If name = "" Then name = "download.bin"
        If folder = "" Then folder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Dim target As String = Path.Combine(folder, name)
        lblStatus.Text = "Downloading " & url
        Refresh()
        Try
            Using wc As New WebClient()
                AddHandler wc.DownloadProgressChanged, Sub(s, e) ProgressBar1.Value = e.ProgressPercentage
                Dim t = wc.DownloadFileTaskAsync(url, target)
                ' Messages are pumped here so the progress handler can move the bar. The loop ends
                ' when the task finishes, whether or not it faulted.
                While Not t.IsCompleted
                    Application.DoEvents()
                    Threading.Thread.Sleep(50)
                End While
                ' GetBaseException unwraps the task's AggregateException, so the message shows the
                ' underlying error.
                If t.IsFaulted Then Throw t.Exception.GetBaseException()
            End Using
            ProgressBar1.Value = 100
            lblStatus.Text = "Saved to " & target
            MsgBox("The new version was saved to " & target)
        Catch ex As Exception
            lblStatus.Text = "Download failed"
            MsgBox("Download failed: " & ex.Message)
        End Try
        Close()
    End Sub
End Class
