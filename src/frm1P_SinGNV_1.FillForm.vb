' Fills the controls on Panel1 from the data row dr and marks every bound field whose value
' differs from the matching field in dr2. A differing field is shown in chocolate text, with dr2's
' value in its tooltip. Each control's Tag or BCGfield holds the column name it binds to. After
' the controls are filled, a photo named by dr2's OUTL_ID is cropped by a file-size preset and
' shown in PictureBox3, and the window title is set from dr. The dr, dr2 and tabComboDORVANEX
' fields must be loaded before Fill_Form runs.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GoogleDirections
Imports GoogleDirections.Enums
Imports System.Globalization
Imports System.Data.OleDb
Imports ZedGraph
Imports System.IO
Imports GoogleMaps
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Syncfusion.Windows.Forms

Partial Public Class frm1P_SinGNV_1
    Inherits System.Windows.Forms.Form

    Private Sub Fill_Form()
        Try

            ' Only direct children of Panel1 are visited. Group boxes are searched one level down,
            ' and only for the custom radio type. The custom combo test comes before the generic
            ' ComboBox test, so a control matching both takes the first branch.
            For Each obj2 As Object In Me.Panel1.Controls

                If TypeOf obj2 Is ComboDORVANEX Then
                    comboBCGa = obj2
                    ' Empties the existing bound source so items from an earlier fill are not
                    ' kept.
                    If comboBCGa.DataSource Is Nothing Then
                    Else
                        comboBCGa.DataSource.Clear()
                    End If

                    Dim tempTable As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                    ' Keeps only the lookup rows whose LK_GRP_NAME equals this combo's LookUp
                    ' value, so each combo lists its own group. An empty Tag means the combo is
                    ' not bound and gets no selection.
                    tempTable.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"
                    If tempTable.Count > 0 Then
                        FillComboBox(comboBCGa, tempTable.ToTable(), False, "")
                        If comboBCGa.Tag <> "" Then
                            comboBCGa.SelectedValue = IIf(IsDBNull(dr.Item(comboBCGa.Tag)), 0, dr.Item(comboBCGa.Tag))
                        End If
                    End If

                    ' NZ maps null to 0 on both sides, so a null and a zero count as equal and are
                    ' not flagged.
                    If comboBCGa.Tag <> "" AndAlso NZ(dr.Item(comboBCGa.Tag), 0) <> NZ(dr2.Item(comboBCGa.Tag), 0) Then
                        If IsDBNull(dr2.Item(comboBCGa.Tag)) Then
                            ToolTip1.SetToolTip(comboBCGa, "NULL")
                        Else
                            ' Selects dr2's value only to read its display text for the tooltip.
                            ' The next step restores dr's value, so the control ends up showing
                            ' dr.
                            comboBCGa.SelectedValue = dr2.Item(comboBCGa.Tag)
                            ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        End If
                        comboBCGa.SelectedValue = IIf(IsDBNull(dr.Item(comboBCGa.Tag)), 0, dr.Item(comboBCGa.Tag))
                        comboBCGa.ForeColor = System.Drawing.Color.Chocolate
                    End If
                ElseIf TypeOf obj2 Is System.Windows.Forms.ComboBox Then
                    combo = obj2
                    ' The stored value is used directly as the item index. For example, with dr =
                    ' 2 and dr2 = 5, index 5 is selected so its text can go into the tooltip, and
                    ' then index 2 is restored.
                    combo.SelectedIndex = NZ(dr2.Item(combo.Tag), 0)
                    If NZ(dr.Item(combo.Tag), 0) <> NZ(dr2.Item(combo.Tag), 0) Then
                        ToolTip1.SetToolTip(combo, combo.Text)
                        combo.ForeColor = System.Drawing.Color.Chocolate
                    End If
                    combo.SelectedIndex = NZ(dr.Item(combo.Tag), 0)
                ElseIf TypeOf obj2 Is System.Windows.Forms.TextBox Then
                    ' A leading "#" marks a numeric field, and the column name is the Tag without
                    ' it; for example, "#LATY_NUM" reads column LATY_NUM.
                    If Strings.Left(obj2.Tag, 1) = "#" Then
                        ' Coordinates are shown raw because the "N0" format below rounds away all
                        ' decimals.
                        If obj2.Tag.ToString.ToUpper = "#LATY_NUM" Or obj2.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            obj2.Text = NZ(dr.Item(Strings.Right(obj2.Tag(), Len(obj2.Tag()) - 1)), 0)
                        Else
                            Dim numero As Double = Double.Parse(NZ(dr.Item(Strings.Right(obj2.Tag(), Len(obj2.Tag()) - 1)), 0))
                            ' A zero value shows as a single space. Any other value gets group
                            ' separators and no decimals; for example, 1234.6 shows as "1,235" in
                            ' an en-US culture.
                            If numero = 0 Then
                                obj2.Text = " "
                            Else
                                obj2.Text = numero.ToString("N0", CultureInfo.CurrentCulture.NumberFormat)
                            End If

                        End If

                        ' The comparison uses the raw field values, not the formatted text.
                        If NZ(dr.Item(Strings.Right(obj2.Tag, Len(obj2.Tag()) - 1)), 0) <> NZ(dr2.Item(Strings.Right(obj2.Tag, Len(obj2.Tag()) - 1)), 0) Then
                            ToolTip1.SetToolTip(obj2, NZ(dr2.Item(Strings.Right(obj2.Tag, Len(obj2.Tag()) - 1)), ""))
                            obj2.ForeColor = System.Drawing.Color.Chocolate
                        End If
                    Else
                        ' A null value shows as an empty string.
                        obj2.Text = NZ(dr.Item(obj2.Tag), "")
                        If NZ(dr.Item(obj2.Tag), 0) <> NZ(dr2.Item(obj2.Tag), 0) Then
                            ToolTip1.SetToolTip(obj2, NZ(dr2.Item(obj2.Tag), ""))
                            obj2.ForeColor = System.Drawing.Color.Chocolate
                        End If
                    End If
                ElseIf TypeOf obj2 Is GroupBox Then
                    For Each obj3 As Object In obj2.Controls

                        If TypeOf obj3 Is RadioButtonDORVANEX Then
                            radioDORVANEX = obj3
                            radioDORVANEX = obj3
                            ' Radios with an empty BCGfield are skipped. A radio is checked when
                            ' the field equals its Tag, so each radio stands for one value. This
                            ' code never unchecks a radio.
                            If radioDORVANEX.BCGfield.Length > 0 Then
                                If NZ(dr.Item(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                    radioDORVANEX.Checked = True
                                End If
                                If NZ(dr.Item(radioDORVANEX.BCGfield), 0) <> NZ(dr2.Item(radioDORVANEX.BCGfield), 0) Then
                                    ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2.Item(radioDORVANEX.BCGfield), "0"))
                                    radioDORVANEX.ForeColor = System.Drawing.Color.Chocolate
                                End If
                            End If

                        End If
                    Next
                ElseIf TypeOf obj2 Is System.Windows.Forms.CheckBox Then
                    myCheckbox = obj2
                    ' Only a value of 1 checks the box; any other value, null included, leaves it
                    ' unchecked.
                    If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = System.Windows.Forms.CheckState.Checked
                    Else
                        myCheckbox.CheckState = System.Windows.Forms.CheckState.Unchecked
                    End If
                    If NZ(dr.Item(myCheckbox.Tag), 0) <> NZ(dr2.Item(myCheckbox.Tag), 0) Then
                        ToolTip1.SetToolTip(myCheckbox, NZ(dr2.Item(obj2.Tag), ""))
                        myCheckbox.ForeColor = System.Drawing.Color.Chocolate
                    End If
                End If
            Next

            ' The previous image is disposed before it is replaced, so its GDI resources are
            ' released.
            If PictureBox3.Image IsNot Nothing Then PictureBox3.Image.Dispose()
            PictureBox3.Image = Nothing
            Dim rutaCarpetaImagen = ""
            ' The image folder depends on the machine name.
            If My.Computer.Name = "DEV-WORKSTATION" Then
                rutaCarpetaImagen = "C:\DORVANEX\2017"
            Else
                rutaCarpetaImagen = "X:\DORVANEX_AREA\Market 2017"

            End If
            ' The photo file name comes from dr2's OUTL_ID, while the title uses dr's.
            If IO.File.Exists(rutaCarpetaImagen & "\Guatemala\L\" & dr2.Item("OUTL_ID") & "L.JPG") Then
                Dim bmp As System.Drawing.Bitmap
                bmp = Bitmap.FromFile(rutaCarpetaImagen & "\Guatemala\L\" & dr2.Item("OUTL_ID") & "L.JPG")
                PictureBox3.SizeMode = PictureBoxSizeMode.Zoom
                Dim cropY As Integer
                Dim cropX As Integer = 0
                Dim cropheight As Integer
                Dim cropwidth As Integer
                ' The file size in bytes picks one of five crop presets. The thresholds are 300,
                ' 200, 150 and 100 KB, counted in 1024-byte units. For example, a 250,000-byte
                ' file exceeds 204,800 but not 307,200, so it gets Y 290 and sizes 800 and 325.
                If New System.IO.FileInfo(rutaCarpetaImagen & "\Guatemala\L\" & dr2.Item("OUTL_ID") & "L.JPG").Length > 307200 Then ' > 0.3 MB
                    cropY = 320
                    cropheight = 900
                    cropwidth = 425
                ElseIf New System.IO.FileInfo(rutaCarpetaImagen & "\Guatemala\L\" & dr2.Item("OUTL_ID") & "L.JPG").Length > 204800 Then   ' > 200 Kb
                    cropY = 290
                    cropheight = 800
                    cropwidth = 325
                ElseIf New System.IO.FileInfo(rutaCarpetaImagen & "\Guatemala\L\" & dr2.Item("OUTL_ID") & "L.JPG").Length > 153600 Then ' > 150 Kb
                    cropY = 250
                    cropheight = 800
                    cropwidth = 300
                ElseIf New System.IO.FileInfo(rutaCarpetaImagen & "\Guatemala\L\" & dr2.Item("OUTL_ID") & "L.JPG").Length > 102400 Then ' > 100 Kb
                    cropY = 210
                    cropheight = 680
                    cropwidth = 260
                Else ' < 100 Kb
                    cropY = 200
                    cropheight = 490
                    cropwidth = 240
                End If

                ' The new bitmap is cropheight pixels wide and cropwidth pixels tall. The source
                ' band starts at x 0 and y cropY and is copied pixel for pixel, without scaling.
                Dim bmpCrop As Bitmap = New Bitmap(cropheight, cropwidth)
                Using g As Graphics = Graphics.FromImage(bmpCrop)
                    Dim selection As Rectangle = New Rectangle(cropX, cropY, cropheight, cropwidth)
                    Dim cropArea As Rectangle = New Rectangle(0, 0, cropheight, cropwidth)
                    g.DrawImage(bmp, cropArea, selection, GraphicsUnit.Pixel)
                End Using
                PictureBox3.Image = bmpCrop
                ' Only the source bitmap is disposed; the crop stays alive as the PictureBox
                ' image. Bitmap.FromFile keeps the file locked until the bitmap is disposed.
                bmp.Dispose()
                bmpCrop = Nothing
                bmp = Nothing
            Else
                PictureBox3.Image = Nothing
            End If

            Me.Text = "Atributos EDS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")


        Catch ex As Exception
            ' Any exception shows its message and skips all remaining steps, including the photo
            ' and the title.
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
