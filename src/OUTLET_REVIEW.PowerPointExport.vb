' Builds a PowerPoint deck with one slide per outlet by moving the form to each outlet in turn and
' pasting a picture of the form onto a slide. The same code also refreshes the grid, loads outlet
' photos and copies the grid. Generate_POWERPOINT queries the outlets for the chosen product. For
' each row it selects the outlet in Cbo_OUTL_ID, waits in Delay so the form can reload and
' repaint, and then captures the form image through the clipboard. The photo buttons point
' WebBrowser1 at a photo URL, and WebBrowser1_DocumentCompleted copies the loaded image back into
' PictureBox1 through the clipboard. The slide export, the photo load and Copy_ClipBoard all share
' the system clipboard, so each one replaces whatever the user had copied.
Imports System.Data
Imports System.Runtime.InteropServices
Imports mshtml
Imports Office = Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Syncfusion.Windows.Forms.Tools

Partial Public Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' PowerPoint is driven through late-bound Object variables, so its members are resolved at run
    ''' time and a wrong member fails only when reached. A new outlet query is built only when
    ''' cbo_Product.SelectedValue is above zero; otherwise Sql_Strg keeps the query it last held.
    ''' </summary>
    Protected Sub Generate_POWERPOINT()
        Try

            LoadAllpics = False
            Dim CONTADOR As Integer = 0
            Dim Dta As DataTable
            Dim myHeigth As Integer

            Dim POWERPOINT_APP As Object
            Dim My_Presentation As Object
            Dim My_SLIDE As Object
            Dim myShape(50) As Object
            POWERPOINT_APP = CreateObject("PowerPoint.Application") ' start POWERPOINT
            My_Presentation = POWERPOINT_APP.Presentations.Add(1) ' create new presentation


            POWERPOINT_APP.Visible = True ' make it visible
            Cbo_OUTL_ID.Visible = True
            Dim mytext As String
            Dim mVol As Integer
            mVol = cbo_Product.SelectedValue
            If mVol > 0 Then


                ' All three queries have the same shape. They take outlets in OUTL with non-zero
                ' volume for product column P<n>, offer answer 1 and Type_of_Operation below 5,
                ' and drop those already in OUTL_TAC for the active tactic. They then union in
                ' every OUTL_TAC row for that tactic, ordered by OUTL_ID. Product 3, for example,
                ' gives P3_Vol, P3_OFFR_ANS and P3_BR_NAME.
                If cbo_Brand.Text = "ALL BRANDS" Then
                    Sql_Strg = "SELECT OUTL_ID,   OUTL_Name, ADDRESS_PRIMARY,SUBURB from OUTL where (P" & cbo_Product.SelectedValue & "_Vol<>0 " &
                                    " and (P" & cbo_Product.SelectedValue & "_OFFR_ANS=1)  " &
                                    " And (Type_of_Operation<5)) " &
                                    " And OUTL_ID Not in (Select OUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & Utilities.Active_TACTIC_ID _
                                & " and P" & cbo_Product.SelectedValue & "_VOL>0 And (Type_of_Operation<5)) " _
                                   & " Union " _
                                   & "Select OUTL_ID, OUTL_Name, ADDRESS_PRIMARY,SUBURB " _
                                   & "  FROM OUTL_TAC Where TACTIC_ID=" & Utilities.Active_TACTIC_ID _
                                & " Order by OUTL_ID;"
                Else

                    ' With Marca checked, the combo text is matched as a brand name and escaped
                    ' for MySQL; otherwise the same combo's SelectedValue is matched against
                    ' JEFE_ZONA_ID.
                    If Marca.Checked = True Then
                        Sql_Strg = "SELECT OUTL_ID, OUTL_Name , ADDRESS_PRIMARY,SUBURB from OUTL where ((P" & cbo_Product.SelectedValue & "_BR_NAME='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(cbo_Brand.Text) & "') And P" & cbo_Product.SelectedValue & "_Vol<>0 " _
                                   & " and (P" & cbo_Product.SelectedValue & "_OFFR_ANS=1)  " _
                                   & " And (Type_of_Operation<5)) " _
                                   & " And OUTL_ID Not in (Select OUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & Utilities.Active_TACTIC_ID _
                                   & " and P" & cbo_Product.SelectedValue & "_VOL>0 And (Type_of_Operation<5)) " _
                                   & " Union " _
                                   & "Select OUTL_ID, OUTL_Name , ADDRESS_PRIMARY,SUBURB" _
                                   & "  FROM OUTL_TAC Where TACTIC_ID=" & Utilities.Active_TACTIC_ID _
                                   & " Order by OUTL_ID;"
                    Else
                        Sql_Strg = "SELECT OUTL_ID,  OUTL_Name, ADDRESS_PRIMARY,SUBURB  from OUTL where ((JEFE_ZONA_ID='" & cbo_Brand.SelectedValue & "')  " _
                                   & " And P" & cbo_Product.SelectedValue & "_Vol<>0 " _
                                   & " and (P" & cbo_Product.SelectedValue & "_OFFR_ANS=1)  " _
                                   & " And (Type_of_Operation<5)) " _
                                   & " And OUTL_ID Not in (Select OUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & Utilities.Active_TACTIC_ID _
                                   & " and P" & cbo_Product.SelectedValue & "_VOL>0 And (Type_of_Operation<5)) " _
                                   & " Union " _
                                   & "Select OUTL_ID, OUTL_Name, ADDRESS_PRIMARY,SUBURB " _
                                   & "  FROM OUTL_TAC Where TACTIC_ID=" & Utilities.Active_TACTIC_ID _
                                   & " Order by OUTL_ID;"



                    End If

                End If

            End If

            Dta = BD.queryDataTable(Sql_Strg)
            SplitContainer1.FixedPanel = FixedPanel.Panel1
            myHeigth = SplitContainer1.Height
            Try
                ' Each row drives the form to that outlet before its picture is taken. Delay(10)
                ' then pumps window messages for about ten seconds so the controls can reload and
                ' repaint.
                For I = 0 To Dta.Rows.Count - 1

                    Cbo_OUTL_ID.SelectedValue = Dta.Rows(I).Item("OUTL_ID")
                    Cbo_OUTL_ID.Text = Dta.Rows(I).Item("OUTL_ID") & " | " & Class1.NZ(Dta.Rows(I).Item("outl_name"), "")
                    Cbo_OUTL_ID.Refresh()
                    Delay(10)

                    ' Index I + 1 appends slides in query order, because PowerPoint slide indexes
                    ' start at 1.
                    My_SLIDE = My_Presentation.Slides.Add(Index:=I + 1, Layout:=11) ' 11 = Title only layout.....12 = Blank Layout
                    ' The title reads "ID / name - address - suburb". The suburb replaces a blank
                    ' name, and the address part is dropped when it is empty. Example: ID 42, no
                    ' name, suburb Hilltop and an empty address give "42 / HILLTOP - HILLTOP".
                    If (Dta.Rows(I).Item("ADDRESS_PRIMARY").ToString.Length = 0) Then
                        mytext = Dta.Rows(I).Item("OUTL_ID") & " / " & IIf(Class1.NZ(Dta.Rows(I).Item("outl_name"), "") = "", Dta.Rows(I).Item("SUBURB"), Dta.Rows(I).Item("outl_name")) & " - " & Dta.Rows(I).Item("SUBURB")
                    Else
                        mytext = Dta.Rows(I).Item("OUTL_ID") & " / " & IIf(Class1.NZ(Dta.Rows(I).Item("outl_name"), "") = "", Dta.Rows(I).Item("SUBURB"), Dta.Rows(I).Item("outl_name")) & " - " & Dta.Rows(I).Item("ADDRESS_PRIMARY") & " - " & Dta.Rows(I).Item("SUBURB")
                    End If


                    My_SLIDE.Shapes.Title.TextFrame.TextRange.Text = mytext.ToUpper
                    ' Shapes(1) is the title placeholder of the title-only layout, so this styles
                    ' the text just set.
                    With My_SLIDE.Shapes(1).TextFrame.TextRange.Font
                        .Name = "ARIAL"
                        .Size = 24
                        .Color.RGB = RGB(0, 0, 0)
                        .Bold = Office.MsoTriState.msoCTrue
                        .Shadow = False
                    End With

                    Me.Activate()

                    Dim BM As Bitmap = GetFormImageWithoutBorders(Me)
                    ' PasteSpecial reads from the clipboard, so the bitmap goes there first and
                    ' replaces the user's clipboard content. BM is disposed only after the paste.
                    Clipboard.Clear()
                    Clipboard.SetImage(BM)

                    Dim myDataType As Integer

                    myDataType = 1

                    Dim myPasteSpecial As Object

                    myPasteSpecial = My_SLIDE.Shapes.PasteSpecial(DataType:=myDataType, Link:=Office.MsoTriState.msoFalse)
                    BM.Dispose()
                    ' The pasted picture is Shapes(2), after the title. With the aspect ratio
                    ' locked, setting Height to 412 points scales the width to match. The picture
                    ' is then centred horizontally, and centred vertically plus 17 points.
                    ' Example: a 720 x 540 slide and a 550-wide picture give Left 360 - 275 = 85
                    ' and Top 270 - 206 + 17 = 81.
                    With My_SLIDE.Shapes(2)
                        .LockAspectRatio = Office.MsoTriState.msoCTrue
                        .Height = 412
                        .Left = (My_Presentation.PageSetup.SlideWidth \ 2) - (.Width \ 2)
                        .Top = (My_Presentation.PageSetup.SlideHeight \ 2) - (.Height \ 2) + 17
                    End With
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
                Cbo_OUTL_ID.Visible = True
                Exit Sub
            End Try

            Try
                ' The template is looked up in the process's current working directory. A failure
                ' here only shows a message, and the export still reports that it finished.
                My_Presentation.ApplyTemplate(System.IO.Directory.GetCurrentDirectory & "\DORVANEX_Template.potx")
            Catch ex As Exception
                MsgBox("Cant apply template")
            End Try

            ' Only this reference is dropped; PowerPoint stays open and visible with the new
            ' presentation.
            POWERPOINT_APP = Nothing
            MsgBox("Finished ok...")

        Catch ex As Exception
            MsgBox("something went wrong..." & ex.Message)


        End Try
        Cbo_OUTL_ID.Visible = True
    End Sub
    ''' <summary>
    ''' Copies the control's screen pixels with BitBlt and returns a copy shrunk to 90% on each
    ''' side. The source offset (-10, -30) starts the copy 10 pixels left of and 30 pixels above the
    ''' origin of the control's device context.
    ''' </summary>
    Public Function CaptureControl(ByVal c As Control) As Bitmap
        ' Create new bitmap
        Dim bmp As Bitmap = New Bitmap(c.Width, c.Height)

        ' Get the graphics device for the bitmap
        Using g1 As Graphics = c.CreateGraphics()
            Using g2 As Graphics = Graphics.FromImage(bmp)
                ' Get handle for both device contexts
                Dim hdc1 As IntPtr = g1.GetHdc()
                ' The nested Try/Finally blocks release each device context handle even if BitBlt
                ' throws, and before Using disposes its Graphics.
                Try
                    Dim hdc2 As IntPtr = g2.GetHdc()
                    Try
                        ' Copy the control into the graphics device
                        BitBlt(hdc2, 0, 0, c.Width, c.Height, hdc1, -10, -30, SRCCOPY)
                    Finally
                        g2.ReleaseHdc(hdc2)
                    End Try
                Finally
                    g1.ReleaseHdc(hdc1)
                End Try
            End Using
        End Using
        ' reducedHeight actually holds the scaled width and reducedWidth the scaled height. They
        ' are passed to Bitmap in that order, so proportions are kept: 800 x 600 becomes 720 x
        ' 540.
        Dim imageRatio As Single = 0.1 ' to scale it by 10% use 10/100
        Dim reducedHeight As Integer = bmp.Width - (bmp.Width * imageRatio)
        Dim reducedWidth As Integer = bmp.Height - (bmp.Height * imageRatio)
        Dim reduced As Bitmap = New Bitmap(reducedHeight, reducedWidth)

        Dim graph As Graphics = Graphics.FromImage(reduced)

        graph.InterpolationMode = InterpolationMode.HighQualityBicubic
        ' Drawing the whole source rectangle into the smaller one lets GDI+ scale with bicubic
        ' interpolation. The source bitmap is then disposed, and the caller owns the returned
        ' bitmap.
        graph.DrawImage(bmp, New Rectangle(0, 0, reducedHeight, reducedWidth), New Rectangle(0, 0, bmp.Width, bmp.Height), GraphicsUnit.Pixel)
        graph.Dispose()
        bmp.Dispose()
        Return reduced

    End Function


    ''' <summary>
    ''' Busy-waits for dblSecs seconds while pumping messages, so other event handlers, clicks
    ''' included, can run during the wait. OneSec is one day's fraction of a second, but it is
    ''' passed to AddSeconds, so it adds only about 0.00001 seconds.
    ''' </summary>
    Public Sub Delay(ByVal dblSecs As Double)
        Const OneSec As Double = 1.0# / (1440.0# * 60.0#)
        Dim dblWaitTil As Date
        Now.AddSeconds(OneSec)
        dblWaitTil = Now.AddSeconds(OneSec).AddSeconds(dblSecs)
        Do Until Now > dblWaitTil
            Application.DoEvents() ' Allow windows messages to be processed
        Loop

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles TS_REFRESH.Click
        refresh_selection()
    End Sub
    ''' <summary>
    ''' The grid is formatted after the load because the load produces the columns. RadioButton1
    ''' selects the plain list, and otherwise the comparison is loaded.
    ''' </summary>
    Private Sub refresh_selection()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        If cbo_Product.SelectedIndex = -1 Then Exit Sub
        If RadioButton1.Checked = True Then
            Load_List()
        Else
            Load_Comparison()
        End If
        ' Only grids with more than 10 columns get the header of the third column (index 2)
        ' tinted.
        If DataGridView1.Columns.Count > 10 Then
            DataGridView1.Columns(2).HeaderCell.Style.BackColor = Color.MediumSeaGreen
        End If


        With DataGridView1
            For I = 0 To .ColumnCount - 1
                If .Columns(I).ValueType IsNot Nothing Then

                    ' Any type whose name contains "Int" (Int32, Int64, UInt16 and so on) gets
                    ' thousands separators with no decimals. Double and Decimal get up to two
                    ' decimals, and other types, Single included, keep the default. With these
                    ' all-'#' formats 1234567 shows as 1,234,567 and zero shows as an empty cell.
                    If .Columns(I).ValueType.Name.ToString.Contains("Int") Then
                        .Columns(I).DefaultCellStyle.Format = "###,###,###"
                    ElseIf .Columns(I).ValueType.Name = "Double" Or .Columns(I).ValueType.Name = "Decimal" Then
                        .Columns(I).DefaultCellStyle.Format = "###,###,###.##"

                    End If
                End If

            Next
            ' Together these leave no cell highlighted or current after a reload.
            .ClearSelection()
            .CurrentCell = Nothing
        End With


        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub




    ''' <summary>
    ''' Copies the first img element to the clipboard through an MSHTML control range and the
    ''' browser's Copy command, then reads it into PictureBox1. Any body containing "404" anywhere
    ''' is treated as a missing photo.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Dim doc As IHTMLDocument2 = CType(WebBrowser1.Document.DomDocument, IHTMLDocument2)

        If doc.body.innerHTML.Contains("404") Then
            PictureBox1.Image = Nothing
        Else

            If doc IsNot Nothing Then
                For Each element As IHTMLElement In doc.all
                    ' Elements are matched by the name of their runtime COM wrapper type, and Exit
                    ' For stops at the first image.
                    If element.GetType().ToString() = "mshtml.HTMLImgClass" Then
                        Dim body As IHTMLElement2 = doc.body
                        Dim range As IHTMLControlRange = body.createControlRange()
                        range.add(element)
                        range.execCommand("Copy", False, Nothing)
                        PictureBox1.Image = Clipboard.GetImage()
                        Exit For
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' One handler serves every photo button. For ToolStripItem senders, ToString gives the item's
    ''' text, which becomes the file-name suffix, except that "C-ST" maps to "T". For outlet 123
    ''' with "C-ST", the handler looks for Photos_Dir &amp; "123T.JPG".
    ''' </summary>
    Private Sub ToolStripEx1_click(sender As Object, e As EventArgs) Handles TSB4.Click, TSB5.Click, TSCB6.Click, TSCB7.Click, TSCB8.Click, TSCB9.Click, TSCB10.Click
        Dim photoSuffix As String = ""

        If sender.ToString = "C-ST" Then
            photoSuffix = "T"
        Else
            photoSuffix = sender.ToString
        End If

        ' Upper-case .JPG is tried first and, when found, both navigates the browser and loads the
        ' picture directly. The lower-case fallback only navigates, so DocumentCompleted fills
        ' PictureBox1. If neither file exists, the previous photo stays shown.
        If Utilities.Web_Exist(Utilities.Photos_Dir & myOutlID & photoSuffix & ".JPG") Then
            Dim the_url = Utilities.Photos_Dir & myOutlID & photoSuffix & ".JPG"
            WebBrowser1.Url = New Uri(Utilities.Photos_Dir & myOutlID & photoSuffix & ".JPG")
            LoadWebImageToPictureBox(PictureBox1, Utilities.Photos_Dir & myOutlID & photoSuffix & ".JPG", "")

        ElseIf Utilities.Web_Exist(Utilities.Photos_Dir & myOutlID & photoSuffix & ".jpg") Then
            WebBrowser1.Url = New Uri(Utilities.Photos_Dir & myOutlID & photoSuffix & ".jpg")
        End If

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs)
    End Sub


    ''' <summary>
    ''' Puts every cell, with a header row, on the clipboard in the grid's clipboard formats.
    ''' SelectAll also changes the user's selection.
    ''' </summary>
    Private Sub Copy_ClipBoard()



        DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridView1.SelectAll()
        Clipboard.SetDataObject(DataGridView1.GetClipboardContent())


    End Sub

End Class
