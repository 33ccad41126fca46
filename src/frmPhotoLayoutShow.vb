' Shows one shop photo and paints a label onto it for each layout row stored under the ID that
' iniID sets, so iniID must be called before the form loads. The Load handler gets the photo from
' the local photo setting or from Photos_Dir, then queries the layout rows. It draws each label on
' a same-size copy of the photo and shows that copy. Any error after the photo is loaded shows a
' message box, and the plain photo stays on screen.
Imports System.Drawing.Text ' para lo del texto

Public Class frmPhotoLayoutShow
    ''' <summary>
    ''' Stays 0 unless iniID runs first; it builds the photo file names and filters both queries.
    ''' </summary>
    Private myOutlID As Integer = 0
    ''' <summary>
    ''' LoadWebImageToPictureBox checks this prefix, not its own URL argument, to choose between
    ''' downloading and reading a file.
    ''' </summary>
    Private Photos_Loc_Dir As String
    Public Sub iniID(ID As Integer)
        myOutlID = ID
    End Sub
    Private Sub frmPhotoPriceShow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim bg_image As Image, rct As Size, dt As DataTable
        Dim my_fnt As Font, sizetxt As Size, brush As Drawing.Brush
        Dim myGraph As Graphics
        Dim str_val As String, value As Double, total_audit As Integer

        Photos_Loc_Dir = Photos_Dir 'tomo las fotos desde la web
        Me.Text = "PHOTOS OF OUTL (" & myOutlID & ")"
        ' A non-empty local folder takes priority; there the file name is "<ID>L.JPG", while the
        ' other branch uses "<ID>_FC.JPG".
        If My.Settings.LOCAL_PHOTOS_DIR <> "" Then
            Me.PictureBox1.Image = System.Drawing.Image.FromFile(IO.Path.Combine(My.Settings.LOCAL_PHOTOS_DIR, myOutlID & "L.JPG"))
        Else
            ' When the remote photo is not found, the form closes with nothing drawn.
            If Not Web_Exist(Photos_Loc_Dir & myOutlID & "_FC.JPG") Then
                Me.Close()
                Exit Sub
            End If
            LoadWebImageToPictureBox(Me.PictureBox1, Photos_Loc_Dir & myOutlID & "_FC.JPG")
        End If

        Try
            bg_image = PictureBox1.Image
            brush = New SolidBrush(Color.Black)
            ' Sum of every non-9 row, used as the percentage base; NZ turns a null sum into 0.
            total_audit = NZ(BD.QueryView("select sum(value) from  FORM_PHOTO_LAYOUT where product_id<>9 and OUTL_ID=" & myOutlID).Rows(0).Item(0), 0)
            rct.Height = bg_image.Height
            rct.Width = bg_image.Width
            Dim b As New Bitmap(bg_image, rct)
            myGraph = Graphics.FromImage(b)
            my_fnt = New Font("Arial", 9)
            dt = BD.QueryView("select * from FORM_PHOTO_LAYOUT where OUTL_ID=" & myOutlID)

            For j As Integer = 0 To dt.Rows.Count - 1
                ' A new Graphics for each row keeps one row's rotation and offset from adding to
                ' the next row's.
                myGraph = Graphics.FromImage(b)

                ' Product 9 is the summary row, drawn in larger white text on a black box.
                If dt.Rows(j).Item("Product_ID") = 9 Then
                    my_fnt = New Font("Arial", 11)
                    brush = New SolidBrush(Color.White)
                Else
                    my_fnt = New Font("Arial", 9)
                    brush = New SolidBrush(Color.Black)
                End If
                str_val = ""
                ' Whole values show "value/percent%"; for example 50 out of a total of 200 gives
                ' "50/25%". Fractional values show their plain text with no percentage.
                If dt.Rows(j).Item("Value") = CInt(dt.Rows(j).Item("Value")) Then
                    value = Double.Parse(dt.Rows(j).Item("Value"))
                    If dt.Rows(j).Item("Product_ID") = 9 Then
                        str_val = "∑ " & value.ToString("N0", Globalization.CultureInfo.CurrentCulture.NumberFormat) & "/" & Math.Round((dt.Rows(j).Item("Value") / total_audit) * 100).ToString & "%"
                    Else
                        str_val = value.ToString("N0", Globalization.CultureInfo.CurrentCulture.NumberFormat) & "/" & Math.Round((dt.Rows(j).Item("Value") / total_audit) * 100).ToString & "%"
                    End If

                Else
                    str_val = dt.Rows(j).Item("Value").ToString
                End If
                sizetxt = TextRenderer.MeasureText(str_val, my_fnt)
                ' Rotation comes first and the translation is appended, so each label turns about
                ' its own corner and then moves to POS_X, POS_Y.
                myGraph.RotateTransform(dt.Rows(j).Item("Angle"))
                myGraph.TranslateTransform(dt.Rows(j).Item("POS_X"), dt.Rows(j).Item("POS_Y"), Drawing2D.MatrixOrder.Append)
                ' Only products 1–4 and 9 get a background box sized to the measured text.
                Select Case dt.Rows(j).Item("Product_ID")
                    Case 1
                        myGraph.FillRectangle(Brushes.LightGreen, 0, 0, sizetxt.Width, sizetxt.Height)
                    Case 2
                        myGraph.FillRectangle(Brushes.Salmon, 0, 0, sizetxt.Width, sizetxt.Height)
                    Case 3
                        myGraph.FillRectangle(Brushes.Yellow, 0, 0, sizetxt.Width, sizetxt.Height)
                    Case 4
                        myGraph.FillRectangle(Brushes.LightGray, 0, 0, sizetxt.Width, sizetxt.Height)
                    Case 9
                        myGraph.FillRectangle(Brushes.Black, 0, 0, sizetxt.Width, sizetxt.Height)

                End Select

                ' The same transform is rebuilt on a new Graphics so the text lands exactly on its
                ' box.
                myGraph = Graphics.FromImage(b)

                'Drawing a String
                myGraph.RotateTransform(dt.Rows(j).Item("Angle"))
                myGraph.TranslateTransform(dt.Rows(j).Item("POS_X"), dt.Rows(j).Item("POS_Y"), Drawing2D.MatrixOrder.Append)
                myGraph.DrawString(str_val, my_fnt, brush, 0, 0)

            Next
            PictureBox1.Image = b
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Returns True once an image is assigned and False on any exception.
    ''' </summary>
    Function LoadWebImageToPictureBox(ByRef pb As PictureBox, ByVal ImageURL As String) As Boolean
        Dim result As Boolean
        Try
            If Photos_Loc_Dir.ToUpper.StartsWith("HTTP") Then 'protocolo http
                Dim stream As IO.MemoryStream
                Dim Webclient As Net.WebClient

                Dim url_trim As String
                url_trim = Trim$(ImageURL)
                Webclient = New System.Net.WebClient
                stream = New IO.MemoryStream(Webclient.DownloadData(url_trim))
                pb.Image = System.Drawing.Bitmap.FromStream(stream)

                Me.DoubleBuffered = True
                result = True

            Else

                pb.Image = System.Drawing.Bitmap.FromFile(ImageURL)
                result = True
            End If
        Catch ex As Exception
            result = False

        End Try
        Return result
    End Function
End Class
