' Supplies parts of the outlet review form: a 16x16 brand logo in the grid's "Marca" column, a
' PowerPoint export, centring the map on the current outlet, and loading a photo into a
' PictureBox. Logos come from files in Logos_Dir, named after the brand in the row's "Marca1"
' cell. The map position comes from the OUTL row for myOutlID. Photos are shown either through the
' embedded browser or by loading them directly from a web address or a file path.
Imports System.IO
Imports System.Net
Imports MySql.Data.MySqlClient
Imports GMap.NET.WindowsForms

Partial Public Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm


    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        Try

            ' Leaves the cell value unchanged when the column is absent or RadioButton1 is
            ' unchecked.
            If DataGridView1.Columns("Marca") Is Nothing Then Exit Sub

            If RadioButton1.Checked = False Then Exit Sub


            If e.ColumnIndex = DataGridView1.Columns("Marca").Index Then
                e.FormattingApplied = True

                Dim pic As Image = Nothing

                ' For example, brand "WHITE FLAG" with product value 3 shows CVS_GAS.png instead
                ' of a file named after the brand.
                If DataGridView1.Rows(e.RowIndex).Cells("Marca1").Value = "WHITE FLAG" And cbo_Product.SelectedValue = 3 Then
                    pic = LoadLogoThumbnail(Logos_Dir & "CVS_GAS" & ".png")
                    e.Value = pic
                Else

                    If File.Exists(Logos_Dir & DataGridView1.Rows(e.RowIndex).Cells("Marca1").Value & ".png") Then
                        pic = LoadLogoThumbnail(Logos_Dir & DataGridView1.Rows(e.RowIndex).Cells("Marca1").Value & ".png")
                        e.Value = pic
                    Else

                        ' When no file matches the brand, the models JPCST, HOCST and CLSUPER fall
                        ' back to CVS.png, and every other model falls back to GAS1.png.
                        If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
                            pic = LoadLogoThumbnail(Logos_Dir & "CVS" & ".png")
                        Else
                            pic = LoadLogoThumbnail(Logos_Dir & "GAS1" & ".png")
                        End If
                        e.Value = pic
                    End If
                End If
            End If

        Catch ex As System.Exception
            ' Only an out-of-memory message closes the form; any other exception is ignored.
            If ex.Message = "Out of memory." Then
                MsgBox("Out of memory")
                Me.Close()
            End If

        End Try

    End Sub


    Private Function LoadLogoThumbnail(ByVal path As String) As Image
        ' The thumbnail is a separate image, so the source file can be disposed and released as
        ' soon as the thumbnail is returned.
        Using img As Image = Image.FromFile(path)
            Return img.GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
        End Using
    End Function

    Private Sub PowerPointToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PowerPointToolStripMenuItem.Click

        ' LoadAllpics is cleared only for the duration of the export and set back only when
        ' Generate_POWERPOINT returns normally.
        LoadAllpics = False
        Generate_POWERPOINT()
        LoadAllpics = True
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles btn_center_map.Click

        Dim QUERY As String
        Dim mydatarow As DataRow
        Dim dt As New DataTable

        QUERY = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"

        dt = queryDataTable(QUERY)

        ' Only the first returned row is used, and nothing happens when the outlet has no row.
        If dt.Rows.Count > 0 Then

            mydatarow = dt.Rows(0)

            Try

                ' PointLatLng takes latitude first, so the columns are read in the opposite order
                ' to the SELECT; a failed conversion is shown in a message box.
                _MyDORVANEXMap.Position = New GMap.NET.PointLatLng(mydatarow("laty_num"), mydatarow("lonx_num"))

            Catch ex As System.Exception

                MsgBox(ex.Message)

            End Try


        End If

    End Sub

    ''' <summary>Loads a Picture Box with either a picture file location or a web based picture</summary>
    ''' <param name="pb">The pictureBox to display the picture into</param>
    ''' <param name="ImageURL">Can be either a shared drive, or an HTTP remote picture</param>
    Public Function LoadWebImageToPictureBox(ByRef pb As PictureBox, ByVal ImageURL As String, Optional ByRef error1 As String = "") As Boolean

        ' With this setting on, the browser navigates to the address and pb is never touched; True
        ' only means the Uri parsed.
        If My.Settings.GET_PHOTOS_WEB_WAY Then

            Try

                WebBrowser1.Url = New System.Uri(ImageURL)

                Return True

            Catch ex As Exception

                Return False

            End Try


        Else

            Try

                ' An address beginning with "HTTP" in any letter case is downloaded; anything else
                ' is opened as a file. An address shorter than four characters throws and returns
                ' False.
                If (ImageURL.Substring(0, 4).ToUpper = "HTTP") Then

                    Dim stream As MemoryStream
                    Dim Remote_Img As String
                    Dim Web_Client As WebClient

                    Remote_Img = Trim(ImageURL)
                    Web_Client = New WebClient()
                    Try
                        stream = New MemoryStream(Web_Client.DownloadData(Remote_Img))
                    Finally
                        Web_Client.Dispose()
                    End Try
                    ' The memory stream is left open because the bitmap reads from it.
                    pb.Image = Bitmap.FromStream(stream)

                    Return True

                Else

                    Using fs As New FileStream(ImageURL, FileMode.Open, FileAccess.Read)
                        Using img As Image = Bitmap.FromStream(fs)
                            ' Copying into a new Bitmap lets the file stream and source image be
                            ' closed, so the file is not held open.
                            pb.Image = New Bitmap(img)
                        End Using
                    End Using

                    Return True

                End If

            Catch ex As Exception

                ' The message is passed back through error1 for the caller to show.
                error1 = ex.Message
                Return False

            End Try

        End If

    End Function

End Class
