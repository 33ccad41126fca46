Imports GMap.NET
Imports GMap.NET.WindowsForms

Partial Public Class frmGasLatNew2analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Both paths end the same way: on success, a historic row is added when the historic table
    ''' exists, the error checks run again and the dirty flag is cleared. For a new record, the row
    ''' is inserted first and then filled by one update per tab page. For an existing record,
    ''' Save_Attributes_to_OUTL1 writes the tabs.
    ''' </summary>
    Private Sub Save_Click(sender As System.Object, e As System.EventArgs) Handles Save.Click
        Dim i As Integer
        Try
            ' Non-numeric text, including blank text, fails CInt here and exits before anything is
            ' written to the database.
            i = CInt(txtOUTL_ID.Text)
        Catch ex As Exception
            MsgBox("El OUTL ID debe ser un numero.")
            Exit Sub
        End Try

        If txtOUTL_ID.Text.Trim.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        If NEW_RECORD Then
            ' Picked coordinates replace the typed ones only when both are nonzero, so a point
            ' with a latitude or longitude of exactly 0 keeps the textbox values.
            If newLatitud <> 0 And newLongitud <> 0 Then
                LATY_NUM.Text = newLatitud
                LONX_NUM.Text = newLongitud
            End If

            ' A new record may not reuse an existing OUTL_ID; the save stops with nothing
            ' inserted.
            If BD.QueryView("select count(*) from OUTL where OUTL_ID=" & i).Rows(0)(0) > 0 Then
                MsgBox("Esta OUTL ID ya se encuentra en uso.")
                Utilities.New_OUTL_ID = 0
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim N As Integer = 0
            ' ID and OUTL_ID are separate columns. The new ID is the typed OUTL_ID unless that
            ' number is already used as an ID, e.g. OUTL_ID 50 with ID 50 taken and max(ID) 200
            ' gives ID 201.
            If BD.QueryView("select count(*) from OUTL where ID=" & i).Rows(0)(0) > 0 Then
                N = Class1.NZ(BD.QueryView("select max(ID) from OUTL ").Rows(0)(0), 0) + 1
            Else
                N = txtOUTL_ID.Text
            End If

            ' TryParse reads the text in the current culture and leaves 0 when it cannot parse;
            ' the values are then written with InvariantCulture so the SQL always has a dot
            ' decimal separator, e.g. -12.05 stays "-12.05".
            Dim latValue As Double = 0
            Dim lonValue As Double = 0
            Double.TryParse(LATY_NUM.Text, latValue)
            Double.TryParse(LONX_NUM.Text, lonValue)
            ' The insert creates a row holding only ID, OUTL_ID and the coordinates; every other
            ' field comes from the per-page updates below.
            BD.QueryInsert("Insert into OUTL(ID,OUTL_ID, laty_num, lonx_num) values(" & N & "," & "'" & i & "'," & latValue.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & lonValue.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")")
            ' Reloading the row sets dt and dr, which setData receives and the historic insert
            ' later reads ID from.
            dt = BD.QueryView("select * from OUTL where OUTL_ID=" & i)
            dr = dt.Rows(0)
            myOutlID = dr("OUTL_ID")

            Me.Cursor = Cursors.WaitCursor
            Dim sqlUpdate As String = ""
            Try
                ' Each tab page becomes its own UPDATE, built from the controls on the page and
                ' one GroupBox level below it.
                For p As Integer = 0 To TabControl1.TabPages.Count - 1
                    sqlUpdate = "Update OUTL Set "
                    For Each cntl In TabControl1.TabPages(p).Controls
                        If TypeName(cntl) = "GroupBox" Then
                            For Each ctt In cntl.Controls
                                setData(sqlUpdate, ctt)
                            Next
                        Else
                            setData(sqlUpdate, cntl)
                        End If
                    Next
                    ' The last two characters are cut before the fixed fields are appended, so the
                    ' text setData adds must end with a two-character separator.
                    sqlUpdate = sqlUpdate.Substring(0, sqlUpdate.Length - 2)
                    ' The gasoline brand text is uppercased, with backslashes and double quotes
                    ' doubled to fit inside a double-quoted SQL literal. Every page's update also
                    ' forces PMT_POST_PAY to 1 and stamps LAST_MODIFIED.
                    sqlUpdate = sqlUpdate & ", P2_BR_NAME=" & Chr(34) & UCase(cboGASBrand.Text).Replace("\", "\\").Replace("""", """""") & Chr(34) & ", PMT_POST_PAY=1, " & "LAST_MODIFIED='" & Utilities.AssembleDateTime(Now) & "' "
                    sqlUpdate = sqlUpdate & " Where OUTL_ID=" & i
                    BD.QueryUpdate(sqlUpdate)
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
                NEW_RECORD = False
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Utilities.New_OUTL_ID = txtOUTL_ID.Text
            NEW_RECORD = False
            MsgBox("Store attributes have been saved")
        Else
            ' True writes the tabs into OUTL itself. On a False result no message is shown, but
            ' the historic step still runs.
            If (Save_Attributes_to_OUTL1(True, Now)) Then
                Dim result As String = ""
                If Utilities.Model = "LAGAS" Then
                    result = "Outlet attributes have been saved"
                Else
                    result = "Store attributes have been saved"
                End If
                Dim q As MsgBoxResult = MsgBox(result)
            End If
        End If

        ' "show tables like" is MySQL syntax. The historic row and the historic attribute copy
        ' share one timestamp, Ahora, and the row's ID comes from dr, so dr must hold the record
        ' just saved.
        If BD.QueryView("show tables like 'OUTL_HISTORIC'").Rows.Count > 0 Then
            Dim Ahora As Date = Now
            BD.QueryInsert("Insert into OUTL_HISTORIC(ID,OUTL_ID,fecha) values(" & dr("ID") & "," & i & ",'" & Utilities.AssembleDateTime(Ahora) & "')")
            If Not Save_Attributes_to_OUTL1(False, Ahora) Then MsgBox("Store historic attributes have not been saved")
        Else
            MsgBox("no existe tabla historica")
        End If
        Set_Error_Mesages()
        is_Dirty = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ErrorCheck_Click(sender As System.Object, e As System.EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub

    ''' <summary>
    ''' Runs the logic checks on dt and shows the results. With no errors the grid is hidden and the
    ''' form is 615 high; otherwise the grid is shown and the form grows to 695.
    ''' </summary>
    Private Sub Set_Error_Mesages()
        QCONTROL_LA.LogicChecks_Lat(dt)

        If QCONTROL_LA.Error_Index_Lat < 1 Then
            DataGridView1.Visible = False
            Height = 615
        Else
            With DataGridView1
                .Columns.Clear()
                ' Grid row n shows Errorlist_Lat(n, 1) as the message. Errorlist_Lat(n, 2) goes
                ' into the hidden column, and the grid handlers below match it against control
                ' tags.
                .RowCount = QCONTROL_LA.Error_Index_Lat
                .ColumnCount = 2
                .Columns(0).Width = 450
                .Columns(1).Width = .Columns(1).MinimumWidth ' Mono: a width below MinimumWidth throws; the column is hidden below
                For Each s As DataGridViewRow In .Rows
                    s.Cells(0).Value = QCONTROL_LA.Errorlist_Lat(s.Index, 1)
                    s.Cells(1).Value = QCONTROL_LA.Errorlist_Lat(s.Index, 2)
                Next
                .Columns(1).Visible = False
            End With
            Height = 695
            DataGridView1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Looks up the field named in the hidden column of the clicked row. The control whose tag,
    ''' with any leading "#" removed, equals that name gets its page selected and focus. If several
    ''' controls match, the last one found keeps focus.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim s As String = ""

        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            For p As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(p).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each c In cntl.Controls
                            If Strings.Left(c.Tag, 1) = "#" Then
                                s = Strings.Right(c.Tag, Len(c.Tag) - 1).ToString
                            Else
                                ' A Nothing tag becomes "", so controls without a tag never match
                                ' a field name.
                                If c.Tag <> Nothing Then s = c.Tag Else s = ""
                            End If

                            If s = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = p
                                c.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            s = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                        Else
                            If cntl.Tag <> Nothing Then s = cntl.Tag Else s = ""
                        End If

                        If s = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = p
                            cntl.Focus()
                        End If

                    End If

                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Does the same search as a single click on the message column; here a Nothing tag stays
    ''' Nothing, which still fails to match any field name.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Dim s As String

        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            For p As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(p).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each c In cntl.Controls
                            If Strings.Left(c.Tag, 1) = "#" Then
                                s = Strings.Right(c.Tag, Len(c.Tag) - 1)
                            Else
                                s = c.Tag
                            End If
                            If s = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = p
                                c.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            s = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)
                        Else
                            s = cntl.Tag
                        End If
                        If s = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = p
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Moves to the nearest lower OUTL_ID. At the lowest record the query returns no row and
    ''' nothing on the form changes.
    ''' </summary>
    Private Sub butDORVANEXPrevious_Click(sender As System.Object, e As System.EventArgs) Handles TS_BTN_Previous.Click
        Dim sql9 As String
        Dim dt1 As DataTable
        'Read the outlets in outlet table
        sql9 = "SELECT * from OUTL Where OUTL_ID< " & myOutlID.ToString & " order by OUTL_ID desc limit 1 ;"
        dt1 = BD.QueryView(sql9)

        If dt1.Rows.Count > 0 Then
            myOutlID = dt1.Rows(0)("OUTL_ID")
        Else
            Exit Sub
        End If
        ' Replacing dt and dr before Fill_Form is needed because getData and the error checks read
        ' the current row from them.
        dt = dt1
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()

        'position the map
        Dim sql5 As String
        Dim dt2 As New DataTable
        Dim dr4 As DataRow

        'read data from outlet table
        sql5 = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        ' This query only confirms the record exists; the coordinates themselves are read from dt,
        ' which holds the same row. A NULL or non-numeric coordinate makes Double.Parse throw, and
        ' that is reported.
        dt2 = BD.queryDataTable(sql5)
        If dt2.Rows.Count > 0 Then
            dr4 = dt.Rows(0)
            Try
                myDORVANEXMap.Position = New PointLatLng(Double.Parse(dr4("LATY_NUM")), Double.Parse(dr4("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        Dim k As Int16
        Dim fc As System.Windows.Forms.FormCollection
        'this If determines if the photo form is open
        fc = Application.OpenForms
        ' The loop counts down because closing a form removes it from OpenForms. A reopened form
        ' is added at the end, past k, so it is not visited again.
        For k = fc.Count - 1 To 0 Step -1
            If fc.Item(k).Name = "MyPhotos1" Then
                fc.Item(k).Close()
                ' The photo form is recreated for the new outlet and placed 2 pixels to the right
                ' of this form.
                Dim frmphotos As New MyPhotos1
                frmphotos.iniID(myOutlID, myDORVANEXMap)
                frmphotos.Show(Me)
                frmphotos.Location = New System.Drawing.Point(Me.Location.X + Me.Width + 2, Me.Location.Y)
                frmphotos.Height = 750
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors Previous, moving to the nearest higher OUTL_ID. It also reopens an open street-view
    ''' form on the new record.
    ''' </summary>
    Private Sub butDORVANEXNext_Click(sender As System.Object, e As System.EventArgs) Handles TS_btn_Next.Click
        Dim sql9 As String
        Dim dt1 As New DataTable
        'Read the outlets in outlet table
        sql9 = "SELECT * from OUTL Where OUTL_ID> " & myOutlID.ToString & " order by OUTL_ID asc limit 1 ;"
        dt1 = BD.QueryView(sql9)

        If dt1.Rows.Count > 0 Then
            myOutlID = dt1.Rows(0)("OUTL_ID")
        Else
            Exit Sub
        End If
        dt = dt1
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()

        'position the map
        Dim sql5 As String
        Dim dt2 As New DataTable
        Dim dr4 As DataRow
        'read data from outlet table
        sql5 = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dt2 = BD.queryDataTable(sql5)
        If dt2.Rows.Count > 0 Then
            dr4 = dt.Rows(0)
            Try
                myDORVANEXMap.Position = New PointLatLng(Double.Parse(dr4("LATY_NUM")), Double.Parse(dr4("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        Dim k As Int16
        Dim fc As System.Windows.Forms.FormCollection

        'this If determines if the photo form is open
        fc = Application.OpenForms
        For k = fc.Count - 1 To 0 Step -1
            If fc.Item(k).Name = "MyPhotos1" Then
                fc.Item(k).Close()
                Dim frmphotos As New MyPhotos1
                frmphotos.iniID(myOutlID, myDORVANEXMap)
                frmphotos.Show(Me)
                frmphotos.Location = New System.Drawing.Point(Me.Location.X + Me.Width + 2, Me.Location.Y)
                frmphotos.Height = 750
            ElseIf fc.Item(k).Name = "StreetViewDORVANEX" Then
                fc.Item(k).Close()
                Dim frmStreetViewDORVANEX As New frmStreetViewDORVANEX
                Try
                    ' Coordinates come from dr, the newly loaded row. If parsing fails, the
                    ' replacement street-view form is never shown and the loop moves on.
                    frmStreetViewDORVANEX.ini_(Double.Parse(dr("LATY_NUM")), Double.Parse(dr("LONX_NUM")), myOutlID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Continue For
                End Try
                ' The street-view form is 90 pixels wider and taller than this form and sits 5
                ' pixels to its right, top-aligned.
                frmStreetViewDORVANEX.Width = Me.Width + 90
                frmStreetViewDORVANEX.Height = Me.Height + 90
                frmStreetViewDORVANEX.Show()
                frmStreetViewDORVANEX.Top = Me.Top
                frmStreetViewDORVANEX.Left = Me.Left + Me.Width + 5
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens another photo form for the current outlet without closing any that are already open.
    ''' </summary>
    Private Sub tsbPhoto_Click(sender As System.Object, e As System.EventArgs) Handles tsbPhoto.Click
        Dim frmphotos As New MyPhotos1
        frmphotos.iniID(myOutlID, myDORVANEXMap)
        frmphotos.Show(Me)
        frmphotos.Location = New System.Drawing.Point(Me.Location.X + Me.Width + 2, Me.Location.Y)
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
    End Sub

    ' setData, Save_Attributes_to_OUTL1 and Clear_Form follow the rules of SurveyData.
    Public Function setData(ByRef Update_Str As String, cntl As Object) As Boolean
        Return SurveySetData(Update_Str, cntl, dr)
    End Function
    ''' <summary>
    ''' Save_Click passes True to write OUTL, and False with the historic timestamp for the historic
    ''' copy.
    ''' </summary>
    Public Function Save_Attributes_to_OUTL1(outl As Boolean, fecha As DateTime) As Boolean
        Return SurveySaveTabs(TabControl1, dr, outl, fecha, cboGASBrand.Text)
    End Function
    Private Sub Clear_Form()
        SurveyClearTabs(TabControl1)
    End Sub
End Class
