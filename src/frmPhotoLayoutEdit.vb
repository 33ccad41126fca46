' Edits the photo layout of one outlet: a grid of labelled positions stored in FORM_PHOTO_LAYOUT
' and a photo on which those labels are drawn. iniID must set the outlet ID before the form loads,
' because Load uses it to build the title, read the total of Value, load the outlet photo and bind
' the grid. Clicks on a row's GetPosition button or on "Set all" arm a capture mode, and the next
' clicks on the picture write Pos_X/Pos_Y into rows and mark them dirty through the ID cell's Tag.
' Button2 saves dirty or new rows, Button3 draws the labels over a copy of the original photo, and
' deleting a grid row deletes its database row at once.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Net

Public Class frmPhotoLayoutEdit
    ''' <summary>
    ''' Stays 0 until iniID is called; every query and title in the form filters on it.
    ''' </summary>
    Dim myOutlID As Integer = 0
    Dim Path As String = ""
    Dim Photos_Loc_Dir As String
    ''' <summary>
    ''' The photo as loaded, kept so that Button3 always draws on an unmarked copy and repeated
    ''' redraws do not pile labels on top of older ones.
    ''' </summary>
    Dim pic_ori As Image
    ''' <summary>
    ''' Sum of Value over this outlet's rows whose product is not 9; Button3 divides by it to get
    ''' each label's percentage.
    ''' </summary>
    Dim vol_total As Integer

    ''' <summary>
    ''' Single-row capture: when set, the next picture click goes to the grid row whose index (not
    ''' ID) is in GetsinglePositionID.
    ''' </summary>
    Dim GetsinglePosition As Boolean = False
    Dim GetsinglePositionID As Integer = 0
    ''' <summary>
    ''' 1-based index of the row waiting for its position in "Set all" mode; row itemSet - 1
    ''' receives the next click.
    ''' </summary>
    Dim itemSet As Integer = 0
    Dim GetAllPosition As Boolean = False
    ''' <summary>
    ''' New row IDs come from this counter, seeded from the table's highest ID when the form is
    ''' created. Save reads the highest ID again before each insert and uses one more than the
    ''' larger of the two. An empty table gives 0, so the first insert uses 1.
    ''' </summary>
    Dim id As Integer = NZ(BD.QueryView("select max(ID) from FORM_PHOTO_LAYOUT").Rows(0).Item(0), 0)
    Dim m_Angle As Integer = 0
    Public Sub iniID(ID As Integer)
        myOutlID = ID
    End Sub

    Private Sub frmPhotoPrice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Text = "PHOTOS OF OUTL (" & myOutlID & ")"

            vol_total = NZ(BD.QueryView("select sum(value) from  FORM_PHOTO_LAYOUT where product_id<>9 and OUTL_ID=" & myOutlID).Rows(0).Item(0), 0)
            Photos_Loc_Dir = Utilities.Photos_Dir
            LoadWebImageToPictureBox(PictureBox1, Photos_Loc_Dir & myOutlID & "_FC.JPG")




            ' Normal size mode draws the image unscaled at the top left, so mouse coordinates on
            ' the PictureBox equal image pixel coordinates, which Button3 later uses as label
            ' positions.
            PictureBox1.SizeMode = PictureBoxSizeMode.Normal
            pic_ori = PictureBox1.Image


            Me.DataGridView1.DataSource = BD.QueryView("select * from FORM_PHOTO_LAYOUT where OUTL_ID=" & myOutlID)
            DataGridView1.Columns("ID").Visible = False
            DataGridView1.Columns("OUTL_ID").Visible = False

            DataGridView1.ReadOnly = False

            ' The button column is added after binding, so it is not part of the bound table;
            ' clicking it only arms single capture.
            Dim b As New DataGridViewButtonColumn
            With b
                .Name = "GetPosition"
                .HeaderText = "GetPosition"
                .Text = "GetPosition"
            End With
            Me.DataGridView1.Columns.Add(b)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.UserPaint, True)
            UpdateStyles()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' The download-or-file choice tests Photos_Loc_Dir, not ImageURL, so Photos_Loc_Dir must be
    ''' set first. Any failure returns False and leaves pb.Image unchanged; the MemoryStream is kept
    ''' open, as Image.FromStream needs its stream for the life of the image.
    ''' </summary>
    Public Function LoadWebImageToPictureBox(ByRef pb As PictureBox, ByVal ImageURL As String) As Boolean
        Try

            ' A prefix of "HTTP" means download; anything else is read as a file path.
            If Photos_Loc_Dir.ToUpper.StartsWith("HTTP") Then
                Dim url As String = Trim(ImageURL)
                Dim wc As New System.Net.WebClient
                Dim MyStrem As New MemoryStream(wc.DownloadData(url))

                pb.Image = Image.FromStream(MyStrem)
                Me.DoubleBuffered = True
                Return True
            Else
                pb.Image = Image.FromFile(ImageURL)
                Return True
            End If

        Catch Ex As Exception
            Return False
        End Try
    End Function ''' END LoadWebImageToPictureBox

    ''' <summary>
    ''' Turns a cell value into text for a single-quoted SQL literal: Nothing and DBNull give an
    ''' empty string, anything else is converted with CStr and escaped, so O'Brien becomes O\'Brien.
    ''' </summary>
    Private Function SqlText(value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(value))
    End Function

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try


            ' RowIndex >= 0 excludes header clicks.
            If DataGridView1.Columns(e.ColumnIndex).Name = "GetPosition" AndAlso e.RowIndex >= 0 Then
                GetsinglePosition = True
                GetsinglePositionID = e.RowIndex
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The button caption holds the mode: "Cancel" means Set all is running, so clicking it
        ' again stops capture.
        If Button1.Text = "Cancel" Then
            GetAllPosition = False
            Button1.Text = "Set all"
            Me.Text = "PHOTOS OF OUTL (" & myOutlID & ")"
            Exit Sub
        End If

        itemSet = 1
        Me.Text = "Set Item : " & DataGridView1.Rows(itemSet - 1).Cells("Nro").Value

        GetAllPosition = True
        Button1.Text = "Cancel"
    End Sub

    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick
        ' Single capture is checked first, so it takes the click even while Set all is running,
        ' and Set all does not advance on that click.
        If GetsinglePosition = True Then
            DataGridView1.Rows(GetsinglePositionID).Cells("Pos_Y").Value = e.Y
            DataGridView1.Rows(GetsinglePositionID).Cells("Pos_X").Value = e.X
            ' Tag = 1 marks the row as changed so Button2 will update it.
            DataGridView1.Rows(GetsinglePositionID).Cells("ID").Tag = 1
            GetsinglePosition = False
            Exit Sub
        End If
        If GetAllPosition = True Then


            DataGridView1.Rows(itemSet - 1).Cells("Pos_Y").Value = e.Y
            DataGridView1.Rows(itemSet - 1).Cells("Pos_X").Value = e.X
            DataGridView1.Rows(itemSet - 1).Cells("ID").Tag = 1
            itemSet += 1
            Me.Text = "Set Item : " & DataGridView1.Rows(itemSet - 1).Cells("Nro").Value
            ' Rows.Count includes the grid's new-row placeholder. With 3 data rows, Count is 4:
            ' the third click fills row 2, itemSet becomes 4 and capture stops, so the placeholder
            ' never receives a position.
            If itemSet = DataGridView1.Rows.Count Then
                GetAllPosition = False
                Me.Text = "Photo Prices"
                Button1.Text = "Set all"
            End If

        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Stops at RowCount - 2 to skip the new-row placeholder. The update test runs before the
        ' insert test, so a row inserted in this pass is not also updated.
        For i As Integer = 0 To DataGridView1.RowCount - 2
            ' Only rows that are both marked and already have an ID are updated; every value is
            ' written as a quoted string.
            If DataGridView1.Rows(i).Cells("ID").Tag = 1 And NZ(DataGridView1.Rows(i).Cells("ID").Value, 0) > 0 Then
                BD.QueryUpdate("update FORM_PHOTO_LAYOUT set " &
                                "Nro='" & SqlText(DataGridView1.Rows(i).Cells("Nro").Value) &
                                "', Descripcion_Isla='" & SqlText(DataGridView1.Rows(i).Cells("Descripcion_Isla").Value) &
                                "',Description_Pump='" & SqlText(DataGridView1.Rows(i).Cells("Description_Pump").Value) &
                                "',Product_ID='" & SqlText(DataGridView1.Rows(i).Cells("Product_ID").Value) &
                                "',Value='" & SqlText(DataGridView1.Rows(i).Cells("Value").Value) &
                                "',Pos_Y='" & SqlText(DataGridView1.Rows(i).Cells("Pos_Y").Value) &
                                "',POS_X='" & SqlText(DataGridView1.Rows(i).Cells("POS_X").Value) &
                                "',Angle='" & SqlText(DataGridView1.Rows(i).Cells("Angle").Value) &
                                "' where ID=" & DataGridView1.Rows(i).Cells("ID").Value)
                DataGridView1.Rows(i).Cells("ID").Tag = 0
            End If
            ' A row with no ID is inserted whether or not it is marked; storing the new ID in the
            ' cell makes later saves update it instead.
            If NZ(DataGridView1.Rows(i).Cells("ID").Value, 0) = 0 Then
                ' Example: the counter is 40 and the table's max ID is now 42 because rows were
                ' added elsewhere, so the new ID is 43.
                id = Math.Max(id, CInt(NZ(BD.QueryView("select max(ID) from FORM_PHOTO_LAYOUT").Rows(0).Item(0), 0))) + 1
                DataGridView1.Rows(i).Cells("ID").Value = id

                BD.QueryInsert("insert into FORM_PHOTO_LAYOUT(ID,Nro,OUTL_ID,Descripcion_Isla,Description_Pump,Product_ID,Value,Pos_Y,Pos_X,Angle) values(" & id & ",'" &
                               SqlText(DataGridView1.Rows(i).Cells("Nro").Value) &
                                "'," & myOutlID & ",'" &
                                SqlText(DataGridView1.Rows(i).Cells("Descripcion_Isla").Value) &
                                "','" & SqlText(DataGridView1.Rows(i).Cells("Description_Pump").Value) &
                                "','" & SqlText(DataGridView1.Rows(i).Cells("Product_ID").Value) &
                                "','" & SqlText(DataGridView1.Rows(i).Cells("Value").Value) &
                                "','" & SqlText(DataGridView1.Rows(i).Cells("Pos_Y").Value) &
                                "','" & SqlText(DataGridView1.Rows(i).Cells("Pos_X").Value) &
                                "','" & SqlText(DataGridView1.Rows(i).Cells("Angle").Value) &
                               "')")
                DataGridView1.Rows(i).Cells("ID").Tag = 0
            End If

        Next
        Me.Text = "PHOTOS OF OUTL (" & myOutlID & ")"
        MsgBox("saved")
    End Sub

    ''' <summary>
    ''' Marks the row dirty as soon as editing starts, even if the value ends up unchanged.
    ''' </summary>
    Private Sub DataGridViewLK_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        DataGridView1.Rows(e.RowIndex).Cells("ID").Tag = 1
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            ' The total is read from the database, so unsaved grid edits to Value change each
            ' label's numerator but not this denominator.
            vol_total = NZ(BD.QueryView("select sum(value) from  FORM_PHOTO_LAYOUT where product_id<>9 and OUTL_ID=" & myOutlID).Rows(0).Item(0), 0)

            Dim img As Bitmap
            Dim imageOri As Image = pic_ori
            Dim bg = New SolidBrush(Color.Black)
            Dim newSize As New Size
            newSize.Height = imageOri.Height
            newSize.Width = imageOri.Width
            ' A new bitmap of the same size copies pic_ori, so drawing never touches the stored
            ' original.
            img = New Bitmap(imageOri, newSize)
            Dim g As Graphics = Graphics.FromImage(img)

            Dim font As New Font("Arial", 9)

            For i As Integer = 0 To DataGridView1.RowCount - 2
                ' Graphics is recreated for each row so the previous row's rotation and offset do
                ' not accumulate.
                g.Dispose()
                g = Graphics.FromImage(img)
                font.Dispose()
                bg.Dispose()

                ' Product 9 rows get larger white text over a black fill; others get black text
                ' over a fill chosen by product 1 to 4, and other product IDs get no fill.
                If DataGridView1.Rows(i).Cells("Product_ID").Value = 9 Then

                    font = New Font("Arial", 11)
                    bg = New SolidBrush(Color.White)

                Else

                    font = New Font("Arial", 9)

                    bg = New SolidBrush(Color.Black)

                End If
                Dim txt As String = ""
                ' A whole-number Value is shown with separators and its share of vol_total, e.g.
                ' 1500 of 6000 gives "1,500/25%" in an English culture, with "∑ " in front for
                ' product 9; any other Value is shown as its raw text.
                If DataGridView1.Rows(i).Cells("Value").Value = CInt(DataGridView1.Rows(i).Cells("Value").Value) Then
                    Dim v As Double = Double.Parse(DataGridView1.Rows(i).Cells("Value").Value)
                    If DataGridView1.Rows(i).Cells("Product_ID").Value = 9 Then
                        txt = "∑ " + v.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat) & "/" & Math.Round((DataGridView1.Rows(i).Cells("Value").Value / vol_total) * 100).ToString & "%"
                    Else
                        txt = v.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat) & "/" & Math.Round((DataGridView1.Rows(i).Cells("Value").Value / vol_total) * 100).ToString & "%"
                    End If
                Else
                    txt = DataGridView1.Rows(i).Cells("Value").Value.ToString
                End If

                ' The measured text size is also the size of the background rectangle.
                Dim size As Size = TextRenderer.MeasureText(txt, font)

                ' Rotating first and appending the translation turns the label about its own
                ' top-left corner and then moves that corner to (POS_X, POS_Y). With Angle 90 and
                ' position (100, 50), local point (10, 0) lands at (100, 60).
                g.RotateTransform(DataGridView1.Rows(i).Cells("Angle").Value)
                g.TranslateTransform(DataGridView1.Rows(i).Cells("POS_X").Value, DataGridView1.Rows(i).Cells("POS_Y").Value, System.Drawing.Drawing2D.MatrixOrder.Append)

                Select Case DataGridView1.Rows(i).Cells("Product_ID").Value
                    Case 1
                        g.FillRectangle(Brushes.LightGreen, 0, 0, size.Width, size.Height)
                    Case 2
                        g.FillRectangle(Brushes.Salmon, 0, 0, size.Width, size.Height)
                    Case 3
                        g.FillRectangle(Brushes.Yellow, 0, 0, size.Width, size.Height)
                    Case 4
                        g.FillRectangle(Brushes.LightGray, 0, 0, size.Width, size.Height)
                    Case 9
                        g.FillRectangle(Brushes.Black, 0, 0, size.Width, size.Height)

                End Select

                ' Recreating the Graphics and reapplying the same rotation and offset puts the
                ' text exactly over the fill drawn above.
                g.Dispose()
                g = Graphics.FromImage(img)
                g.RotateTransform(DataGridView1.Rows(i).Cells("Angle").Value)
                g.TranslateTransform(DataGridView1.Rows(i).Cells("POS_X").Value, DataGridView1.Rows(i).Cells("POS_Y").Value, System.Drawing.Drawing2D.MatrixOrder.Append)

                g.DrawString(txt, font, bg, 0, 0)

            Next
            g.Dispose()
            font.Dispose()
            bg.Dispose()
            PictureBox1.Image = img


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try



    End Sub


    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Opens the display form for the same outlet without blocking this one.
        Dim FrmShow As New frmPhotoLayoutShow
        FrmShow.iniID(myOutlID)
        FrmShow.Show()

    End Sub

    Private Sub DataGridView1_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles DataGridView1.UserDeletingRow
        Try

            ' Deletion reaches the database immediately, without waiting for Button2; rows never
            ' saved have no ID and only leave the grid. An error shows a message, but the grid row
            ' is still removed.
            If NZ(e.Row.Cells("ID").Value, 0) > 0 Then
                BD.QueryDelete("delete from FORM_PHOTO_LAYOUT where ID=" & e.Row.Cells("ID").Value)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
End Class
