' Fills the controls on Panel1 from the columns of dr and flags each control whose value differs
' from the same column in dr2 by coloring it Chocolate and putting the dr2 value in its tooltip. A
' control's Tag, or BCGfield for the custom radio buttons, names the column it shows, and a
' TextBox Tag starting with "#" marks a numeric column. Lookup combos are refilled from the lookup
' table before a value is selected. A photo is then loaded: a cropped local JPG named by dr2's
' OUTL_ID, else a web photo, else nothing. Any exception stops the fill and is shown in a message
' box.
Imports System.IO
Partial Public Class frm1P_Paraguay
    Inherits Form

    Private Sub Fill_Form()
        Try
            For Each c In Panel1.Controls
                ' Building the proper DV based on the LookUp field for each combo

                If TypeOf c Is ComboDORVANEX Then

                    comboBCGa = DirectCast(c, ComboDORVANEX) 'This handy cast will access all the properties of the combo
                    If comboBCGa.DataSource Is Nothing Then
                    Else
                        ' Emptying the old source first keeps rows from earlier calls from piling
                        ' up in the list.
                        comboBCGa.DataSource.Clear()  ' clears the datasource so we never append new values over and over again to each row we visit
                    End If

                    ' This resolves to the table's own default view, so the RowFilter below is
                    ' shared state that each combo overwrites in turn.
                    Dim dvRows As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                    ' Keeps only the lookup rows whose group name equals this combo's LookUp
                    ' value.
                    dvRows.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"

                    ' With no matching rows the combo is not refilled, and only the difference
                    ' check below can still run.
                    If dvRows.Count > 0 Then
                        Utilities.FillComboBox(comboBCGa, dvRows.ToTable, False, "")  ' calls a function defined in Utilities
                        ' An empty Tag means the combo is bound to no column, so nothing is
                        ' selected.
                        If comboBCGa.Tag = "" Then

                        Else

                            comboBCGa.SelectedValue = Honduras_Var.IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                        End If
                    End If
                    If comboBCGa.Tag <> "" AndAlso Class1.NZ(dr(comboBCGa.Tag), 0) <> Class1.NZ(dr2(comboBCGa.Tag), 0) Then
                        If IsDBNull(dr2(comboBCGa.Tag)) Then
                            ToolTip1.SetToolTip(comboBCGa, "NULL")
                        Else
                            ' Selecting the dr2 value makes Text show that value's display text,
                            ' which becomes the tooltip; the dr value is selected again two lines
                            ' below so the combo ends up showing dr.
                            comboBCGa.SelectedValue = dr2(comboBCGa.Tag)
                            ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        End If
                        If Not IsDBNull(dr2(comboBCGa.Tag)) Then ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        comboBCGa.SelectedValue = Honduras_Var.IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                        comboBCGa.ForeColor = Color.Chocolate
                    End If
                ElseIf TypeOf c Is ComboBox Then
                    combo = DirectCast(c, ComboBox) 'This handy cast will access all the properties of the combo
                    ' Same approach as the lookup combos: select the dr2 index to capture its text
                    ' for the tooltip, then select the dr index at the end.
                    combo.SelectedIndex = Class1.NZ(dr2(combo.Tag), 0)
                    If Class1.NZ(dr(combo.Tag), 0) <> Class1.NZ(dr2(combo.Tag), 0) Then

                        ToolTip1.SetToolTip(combo, combo.Text)
                        combo.ForeColor = Color.Chocolate
                    End If
                    combo.SelectedIndex = Class1.NZ(dr(combo.Tag), 0)
                    'TextBox setup whereby Tag equal "#Field_Name". We build the Text of the
                    'field by showing comma at the thousandths'. If a field has No value preserve the
                    'old/new value colors to highlight discrepancies
                ElseIf TypeOf c Is TextBox Then
                    ' The column name is the Tag without its leading "#", for example "#LATY_NUM"
                    ' reads column LATY_NUM.
                    If Microsoft.VisualBasic.Left(c.Tag, 1) = "#" Then  '#Field_Name
                        ' These two columns are written as they are, with no number formatting.
                        If (c.Tag.ToString.ToUpper = "#LATY_NUM") Or (c.Tag.ToString.ToUpper = "#LONX_NUM") Then
                            c.Text = Class1.NZ(dr(Microsoft.VisualBasic.Right(c.Tag, Len(c.Tag) - 1)), 0)

                        Else
                            ' Double.Parse uses the current culture, and the value is then shown
                            ' with grouping and no decimals.
                            Dim num As Double = Double.Parse(Class1.NZ(dr(Microsoft.VisualBasic.Right(c.Tag, Len(c.Tag) - 1)), 0))
                            ' Zero is shown as a single space, so an empty field and zero look the
                            ' same.
                            If num = 0 Then
                                c.Text = " "
                            Else
                                ' "N0" rounds to whole units with group separators, for example
                                ' 1234567.8 becomes "1,234,568" under an en-US culture.
                                c.Text = num.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                            End If
                        End If

                        If Class1.NZ(dr(Microsoft.VisualBasic.Right(c.Tag, Len(c.Tag) - 1)), 0) <> Class1.NZ(dr2(Microsoft.VisualBasic.Right(c.Tag, Len(c.Tag) - 1)), 0) Then
                            ToolTip1.SetToolTip(c, Class1.NZ(dr2(Microsoft.VisualBasic.Right(c.Tag, Len(c.Tag) - 1)), ""))
                            c.ForeColor = Color.Chocolate
                        End If
                    Else
                        ' Plain text boxes with an empty Tag are left untouched.
                        If c.Tag = "" Then
                        Else
                            c.Text = Class1.NZ(dr(c.Tag), "")
                            If Class1.NZ(dr(c.Tag), 0) <> Class1.NZ(dr2(c.Tag), 0) Then
                                ToolTip1.SetToolTip(c, Class1.NZ(dr2(c.Tag), ""))
                                c.ForeColor = Color.Chocolate
                            End If
                        End If
                    End If
                    'Attributes in a Groupbox are radio buttons. 
                    'We compare old value and new value, if different we use ToolTips
                ElseIf TypeOf c Is GroupBox Then
                    For Each r In c.Controls
                        If TypeOf r Is RadioButtonDORVANEX Then

                            radioDORVANEX = DirectCast(r, RadioButtonDORVANEX)
                            'This handy cast will access all the properties of the radioButtonDORVANEX
                            radioDORVANEX = DirectCast(r, RadioButtonDORVANEX)
                            If radioDORVANEX.BCGfield.Length > 0 Then  ' does this radio button have a DB field associated
                                ' A radio is checked only when the column value equals its Tag;
                                ' none are cleared here, so a radio checked earlier stays checked.
                                If Class1.NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                    radioDORVANEX.Checked = True
                                End If
                                If Class1.NZ(dr(radioDORVANEX.BCGfield), 0) <> Class1.NZ(dr2(radioDORVANEX.BCGfield), 0) Then
                                    ToolTip1.SetToolTip(radioDORVANEX, Class1.NZ(dr2(radioDORVANEX.BCGfield), "0"))
                                    radioDORVANEX.ForeColor = Color.Chocolate
                                End If
                            End If
                        End If
                    Next
                    'Attributes with a CheckBox are really logicals: their field values are 0 or 1.
                    'We compare old value and new value, if different we use ToolTips
                ElseIf TypeOf c Is CheckBox Then
                    myCheckbox = DirectCast(c, CheckBox)

                    ' Only a value of exactly 1 checks the box; 0 or any other value leaves it
                    ' unchecked.
                    If Class1.NZ(dr(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = CheckState.Checked
                    Else
                        myCheckbox.CheckState = CheckState.Unchecked
                    End If

                    If Class1.NZ(dr(myCheckbox.Tag), 0) <> Class1.NZ(dr2(myCheckbox.Tag), 0) Then
                        ToolTip1.SetToolTip(myCheckbox, Class1.NZ(dr2(c.Tag), ""))
                        myCheckbox.ForeColor = Color.Chocolate
                    End If
                End If
            Next
            ' The previous image is released before a new one is loaded.
            If PictureBox3.Image IsNot Nothing Then PictureBox3.Image.Dispose()
            PictureBox3.Image = Nothing

            If File.Exists("X:\DORVANEX_AREA\Market 2017\Guatemala\L\" & dr2("OUTL_ID") & "L.JPG") Then
                ' The file stays open while this bitmap is alive, which is why it is disposed once
                ' the crop has been copied.
                Dim orgPic As Bitmap = Bitmap.FromFile("X:\DORVANEX_AREA\Market 2017\Guatemala\L\" & dr2("OUTL_ID") & "L.JPG")

                PictureBox3.Image = orgPic
                PictureBox3.SizeMode = PictureBoxSizeMode.Zoom

                Dim xLoc, x2Loc, x1 As Integer
                Dim leftLoc As Integer = 0
                Dim f As New System.IO.FileInfo("X:\DORVANEX_AREA\Market 2017\Guatemala\L\" & dr2("OUTL_ID") & "L.JPG")
                ' The crop area is chosen by file size in bytes, not by pixel size; for example a
                ' 250 KB file passes the 200 KB test, so the crop starts at y 290 and is 800 wide
                ' and 325 high.
                If f.Length > 300 * 1024 Then
                    xLoc = 320
                    x1 = 900
                    x2Loc = 425
                ElseIf f.Length > 200 * 1024 Then
                    xLoc = 290
                    x1 = 800
                    x2Loc = 325
                ElseIf f.Length > 150 * 1024 Then
                    xLoc = 250
                    x1 = 800
                    x2Loc = 300
                ElseIf f.Length > 100 * 1024 Then
                    xLoc = 210
                    x1 = 680
                    x2Loc = 260
                Else
                    xLoc = 200
                    x1 = 490
                    x2Loc = 240
                End If


                ' Rectangle takes x, y, width, height: leftLoc is the x position, xLoc the top, x1
                ' the width and x2Loc the height.
                Dim cropRect As New Rectangle(leftLoc, xLoc, x1, x2Loc)
                ' The target is the same size as the crop, so pixels are copied one to one.
                Dim target As New System.Drawing.Bitmap(x1, x2Loc)

                Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(target)
                    Dim destRect As New Rectangle(0, 0, x1, x2Loc)
                    g.DrawImage(PictureBox3.Image, destRect, cropRect, GraphicsUnit.Pixel)
                End Using
                PictureBox3.Image = target
                ' At this point the box shows the cropped copy, so the original can be freed and
                ' its file released.
                orgPic.Dispose()
            ElseIf (Utilities.Web_Exist(Utilities.Photos_Dir & TextBox10.Text & "A.JPG")) Then

                Using wc As New System.Net.WebClient()
                    ' The downloaded bytes are wrapped in a memory stream so the bitmap can be
                    ' built without a temporary file.
                    PictureBox3.Image = New System.Drawing.Bitmap(New System.IO.MemoryStream(wc.DownloadData(Utilities.Photos_Dir & TextBox10.Text & "A.JPG")))
                End Using
                PictureBox3.SizeMode = PictureBoxSizeMode.Zoom
            Else
                PictureBox3.Image = Nothing
            End If
            ' The title uses dr's values even though the photo above was chosen from dr2.
            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        Catch ex As Exception
            ' Controls filled before the failure keep their new values.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
