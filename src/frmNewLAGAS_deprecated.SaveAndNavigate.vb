Imports System.Drawing.Printing
Imports System.Globalization
Imports Syncfusion.Shared.Base

Partial Public Class frmNewLAGAS_deprecated
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' On a new record it inserts an OUTL row with only ID, OUTL_ID and coordinates, then fills the
    ''' remaining columns with one UPDATE per tab page. On an existing record it hands the work to
    ''' Save_Attributes_to_OUTL1 instead. Either way it then appends an OUTL_HISTORIC row when that
    ''' table exists, refreshes the error list and clears is_Dirty.
    ''' </summary>
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click

        Dim Old_OuTL_ID As Integer
        Try
            ' CInt converts through a number, so text such as "12.6" becomes 13, while text that
            ' is not a number throws and the save stops before anything is written.
            Old_OuTL_ID = CInt(txtOUTL_ID.Text)
        Catch ex As Exception
            MsgBox("El OUTL ID debe ser un numero.")
            Exit Sub
        End Try

        '
        'VALIDACIONES
        '

        If Me.txtOUTL_ID.Text.Trim.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        End If

        ' The wait cursor is set here, and each early exit below puts the cursor back to Default
        ' before leaving.
        Me.Cursor = Cursors.WaitCursor
        If NEW_RECORD Then

            ' Coordinates from newLatitud and newLongitud replace the text boxes only when both
            ' are nonzero. For example, latitude 19.4 with longitude 0 leaves the boxes as they
            ' are.
            If Not newLatitud = 0 And Not newLongitud = 0 Then
                LATY_NUM.Text = newLatitud
                LONX_NUM.Text = newLongitud
            End If

            ' A new record may not reuse an existing OUTL_ID. On a clash Utilities.New_OUTL_ID is
            ' reset to 0 so no caller picks up the rejected id.
            If BD.QueryView("select count(*) from OUTL where OUTL_ID=" & CStr(Old_OuTL_ID)).Rows(0).Item(0) > 0 Then
                MsgBox("Esta OUTL ID ya se encuentra en uso.")
                Utilities.New_OUTL_ID = 0
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim myID As Integer = 0
            ' ID normally takes the same number as OUTL_ID, but falls back to max(ID)+1 when
            ' another row already holds that ID. For example, OUTL_ID 150 with ID 150 taken and
            ' max(ID) 900 gives ID 901.
            If BD.QueryView("select count(*) from OUTL where ID=" & CStr(Old_OuTL_ID)).Rows(0).Item(0) > 0 Then
                myID = Class1.NZ(BD.QueryView("select max(ID) from OUTL ").Rows(0).Item(0), 0) + 1
            Else
                myID = CInt(txtOUTL_ID.Text)
            End If
            Dim latVal As Double
            Dim lonVal As Double
            ' The text is parsed in the current culture, so "19,4" is accepted under a
            ' comma-decimal culture. It is written with "R" in the invariant culture, so the SQL
            ' always gets a dot and round-trip digits.
            If Not Double.TryParse(LATY_NUM.Text, NumberStyles.Float, CultureInfo.CurrentCulture, latVal) _
               OrElse Not Double.TryParse(LONX_NUM.Text, NumberStyles.Float, CultureInfo.CurrentCulture, lonVal) Then
                MsgBox("Las coordenadas deben ser numeros.")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            BD.QueryInsert("Insert into OUTL(ID,OUTL_ID, laty_num, lonx_num) values(" & CStr(myID) & ",'" & CStr(Old_OuTL_ID) & "'," _
                           & latVal.ToString("R", CultureInfo.InvariantCulture) & "," & lonVal.ToString("R", CultureInfo.InvariantCulture) & ")"
                           )
            ' The new row is read back into dt and dr because setData and the historic insert
            ' below both read their values from dr.
            dt = BD.QueryView("select * from OUTL where OUTL_ID=" & CStr(Old_OuTL_ID))
            dr = dt.Rows(0)
            myOutlID = dr.Item("OUTL_ID")
            Me.Cursor = Cursors.WaitCursor
            Dim sqlUpdate As String = ""
            Try
                ' Each tab page builds and runs its own UPDATE. setData appends to sqlUpdate by
                ' reference, and only controls placed directly on the page or directly inside a
                ' GroupBox are visited.
                For i As Integer = 0 To Btn_CSTORE.TabPages.Count - 1
                    sqlUpdate = "Update OUTL Set "
                    For Each c As Control In Btn_CSTORE.TabPages(i).Controls
                        cntl = c
                        If TypeName(cntl) = "GroupBox" Then
                            For Each cc As Object In cntl.Controls
                                setData(sqlUpdate, cc)
                            Next
                        Else
                            setData(sqlUpdate, cntl)
                        End If
                    Next
                    ' The last two characters left by the final appended fragment are cut off
                    ' before the fixed columns are added.
                    sqlUpdate = sqlUpdate.Substring(0, sqlUpdate.Length - 2)
                    ' The brand is upper-cased, with backslashes doubled and double quotes doubled
                    ' so the value stays inside its quoted literal. For example, Shell "X" becomes
                    ' "SHELL ""X""".
                    sqlUpdate &= ", P2_BR_NAME=" & Chr(34) & UCase(cboGASBrand.Text).Replace("\", "\\").Replace(Chr(34), Chr(34) & Chr(34)) & Chr(34)
                    ' Every tab's UPDATE also sets PMT_POST_PAY to 1 and stamps LAST_MODIFIED with
                    ' the current time.
                    sqlUpdate &= ", PMT_POST_PAY=1,"
                    sqlUpdate &= " LAST_MODIFIED='" & Utilities.AssembleDateTime(Now) & "' "

                    sqlUpdate &= " Where OUTL_ID=" & Old_OuTL_ID
                    BD.QueryUpdate(sqlUpdate)

                Next i
            Catch ex As Exception
                ' A failure stops the remaining tabs. The inserted row and the tabs already
                ' updated stay in the database, and NEW_RECORD stays True.
                MsgBox(ex.Message)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            ' Clearing NEW_RECORD sends the next save through the update branch for this same row.
            Utilities.New_OUTL_ID = CInt(txtOUTL_ID.Text)
            NEW_RECORD = False
            MsgBox("Store attributes have been saved")
        Else
            ' Passing True writes the attributes to OUTL, stamped with the current time. The
            ' confirmation wording depends on Utilities.Model.
            If Save_Attributes_to_OUTL1(True, Now) Then
                Dim msg As String = ""
                If Utilities.Model = "LAGAS" Then
                    msg = "Outlet attributes have been saved"
                Else
                    msg = "Store attributes have been saved"
                End If
                Dim myResponse As MsgBoxResult = MsgBox(msg)
            End If
        End If

        ' The historic copy is optional and is written only when SHOW TABLES finds OUTL_HISTORIC.
        Dim st As DataTable = BD.QueryView("show tables like 'OUTL_HISTORIC'")
        If st.Rows.Count > 0 Then
            Dim fecha As DateTime = Now
            ' The header row and the attributes saved just below share the same fecha, so both
            ' carry one timestamp. ID comes from dr, which for a new record is the row read back
            ' above.
            BD.QueryInsert("Insert into OUTL_HISTORIC(ID,OUTL_ID,fecha) values(" & dr.Item("ID") & "," & Old_OuTL_ID & ",'" & Utilities.AssembleDateTime(fecha) & "')")

            If Not Save_Attributes_to_OUTL1(False, fecha) Then
                MsgBox("Store historic attributes have not been saved")
            End If
        Else
            MsgBox("no existe tabla historica")
        End If
        Set_Error_Mesages()
        is_Dirty = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ErrorCheck_Click(sender As Object, e As EventArgs) Handles ErrorCheck.Click
       Set_Error_Mesages()
    End Sub

    ''' <summary>
    ''' LogicChecks_Lat runs over dt and fills Error_Index_Lat and Errorlist_Lat. With no errors the
    ''' grid is hidden and the form is 590 high. Otherwise each error gets a grid row whose first
    ''' column shows the message and whose hidden second column holds the key the click handlers
    ''' use, and the form becomes 605 high.
    ''' </summary>
    Private Sub Set_Error_Mesages()
        QCONTROL_LA.LogicChecks_Lat(dt)
        Dim dg As DataGridView
        If QCONTROL_LA.Error_Index_Lat < 1 Then
            DataGridView1.Visible = False
            Me.Height = 590
        Else
            Dim CntA As Integer
            dg = DataGridView1
            dg.Columns.Clear()
            dg.RowCount = QCONTROL_LA.Error_Index_Lat
            dg.ColumnCount = 2
            dg.Columns(0).Width = 450
            dg.Columns(1).Width = dg.Columns(1).MinimumWidth ' Mono: a width below MinimumWidth throws; the column is hidden below
            For Each dgw As DataGridViewRow In dg.Rows
                CntA = dgw.Index
                ' The grid row index is the first index into Errorlist_Lat, so row 0 reads entry
                ' 0, with column 1 the text and column 2 the key.
                dgw.Cells(0).Value = QCONTROL_LA.Errorlist_Lat(CntA, 1)
                dgw.Cells(1).Value = QCONTROL_LA.Errorlist_Lat(CntA, 2)
            Next
            dg.Columns(1).Visible = False
            dg.Visible = True
            dg = Nothing
            Me.Height = 605
        End If

    End Sub

    ''' <summary>
    ''' A click on a message looks for the control whose Tag matches the row's hidden key, with any
    ''' leading "#" removed. For example, Tag "#P2_BR_NAME" matches the key P2_BR_NAME. Each match
    ''' selects its tab and takes focus, so if several controls match, the last one visited wins.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim myTag As String = ""

        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            For i As Integer = 0 To Btn_CSTORE.TabPages.Count - 1
                For Each c As Control In Btn_CSTORE.TabPages(i).Controls
                    cntl = c
                    If TypeName(cntl) = "GroupBox" Then
                        For Each cc As Object In cntl.Controls

                            If Microsoft.VisualBasic.Left(cc.Tag, 1) = "#" Then
                                myTag = Microsoft.VisualBasic.Right(cc.Tag, Len(cc.Tag) - 1).ToString
                            ElseIf cc.Tag <> Nothing Then
                                myTag = cc.Tag
                            Else
                                myTag = ""
                            End If
                            If myTag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                Btn_CSTORE.SelectedIndex = i
                                cc.Focus()
                            End If
                        Next
                    Else
                        If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                            myTag = Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                        ElseIf cntl.Tag <> Nothing Then
                            myTag = cntl.Tag
                        Else
                            myTag = ""
                        End If
                        If myTag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            Btn_CSTORE.SelectedIndex = i
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' A double-click runs the same tab and control search as a single click on the message column.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick

        Dim myTag As String
        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            For i As Integer = 0 To Btn_CSTORE.TabPages.Count - 1
                For Each c As Control In Btn_CSTORE.TabPages(i).Controls
                    cntl = c
                    If TypeName(cntl) = "GroupBox" Then
                        For Each cc As Object In cntl.Controls
                            If Microsoft.VisualBasic.Left(cc.Tag, 1) = "#" Then
                                myTag = Microsoft.VisualBasic.Right(cc.Tag, Len(cc.Tag) - 1)
                            Else
                                myTag = cc.Tag
                            End If
                            If myTag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                Btn_CSTORE.SelectedIndex = i
                                cc.Focus()
                            End If
                        Next
                    Else
                        If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                            myTag = Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)
                        Else
                            myTag = cntl.Tag
                        End If
                        If myTag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            Btn_CSTORE.SelectedIndex = i
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' The nearest lower OUTL_ID is loaded. For example, from 120 with 100 and 118 present, 118 is
    ''' loaded. When no lower id exists nothing changes.
    ''' </summary>
    Private Sub butDORVANEXPrevious_Click(sender As Object, e As EventArgs) Handles TS_BTN_Previous.Click

        Dim dtNav As DataTable
        Dim myForms As FormCollection
        dtNav = BD.QueryView("SELECT * from OUTL Where OUTL_ID< " & myOutlID.ToString & " order by OUTL_ID desc limit 1 ;")

        If dtNav.Rows.Count > 0 Then
            myOutlID = dtNav.Rows(0)("OUTL_ID")
        Else
            Exit Sub
        End If
        dt = dtNav
        dr = dt.Rows(0)
        Fill_Form()

        Set_Error_Mesages()
        Dim myTable As New DataTable
        Dim mySQLString As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        ' This query only decides whether the map moves. The coordinates themselves come from the
        ' row already loaded into dt.
        myTable = BD.queryDataTable(mySQLString)

        If myTable.Rows.Count > 0 Then
            Dim dtr As DataRow
            dtr = dt.Rows(0)

            Try
                myDORVANEXMap.Position = New GMap.NET.PointLatLng(Double.Parse(dtr("LATY_NUM")), Double.Parse(dtr("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        myForms = System.Windows.Forms.Application.OpenForms
        ' The loop counts down because closing a form removes it from OpenForms. Each reopened
        ' window is added at the end, above the current index, so it is not visited again.
        For i As Short = myForms.Count - 1 To 0 Step -1
            If myForms(i).Name = "MyPhotos1" Then
                myForms(i).Close()
                Dim LAGAS_PHOTOS As New MyPhotos1
                LAGAS_PHOTOS.iniID(myOutlID, myDORVANEXMap)
                LAGAS_PHOTOS.Show(Me)
                LAGAS_PHOTOS.Location = New Point(Me.Location.X + Me.Width + 2, Me.Location.Y)
                LAGAS_PHOTOS.Height = 750
            End If
        Next
    End Sub

    ''' <summary>
    ''' The nearest higher OUTL_ID is loaded, mirroring Previous, but both an open photo window and
    ''' an open street view window are reopened here.
    ''' </summary>
    Private Sub butDORVANEXNext_Click(sender As Object, e As EventArgs) Handles TS_btn_Next.Click

        Dim dtNav As DataTable
        Dim myForms As FormCollection
        dtNav = BD.QueryView("SELECT * from OUTL Where OUTL_ID> " & myOutlID.ToString & " order by OUTL_ID asc limit 1 ;")
        If dtNav.Rows.Count > 0 Then
            myOutlID = dtNav.Rows(0)("OUTL_ID")
        Else
            Exit Sub
        End If
        dt = dtNav
        dr = dt.Rows(0)
        Fill_Form()

        Set_Error_Mesages()
        Dim myTable As New DataTable
        Dim mySQLString As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        myTable = BD.queryDataTable(mySQLString)


        If myTable.Rows.Count > 0 Then
            Dim dtr As DataRow
            dtr = dt.Rows(0)

            Try
                myDORVANEXMap.Position = New GMap.NET.PointLatLng(Double.Parse(dtr("LATY_NUM")), Double.Parse(dtr("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If


        myForms = System.Windows.Forms.Application.OpenForms
        For i As Short = myForms.Count - 1 To 0 Step -1
            If myForms(i).Name = "MyPhotos1" Then
                myForms(i).Close()
                Dim LAGAS_PHOTOS As New MyPhotos1
                LAGAS_PHOTOS.iniID(myOutlID, myDORVANEXMap)
                LAGAS_PHOTOS.Show(Me)
                LAGAS_PHOTOS.Location = New Point(Me.Location.X + Me.Width + 2, Me.Location.Y)
                LAGAS_PHOTOS.Height = 794
            ElseIf myForms(i).Name = "StreetViewDORVANEX" Then
                myForms(i).Close()
                ' The coordinates are narrowed to Single before they are handed to the street view
                ' window.
                Dim STV As New frmStreetViewDORVANEX
                ' ASSIGN DR COORDINATES from dr
                STV.ini_(CSng(Double.Parse(dr("LATY_NUM"))), CSng(Double.Parse(dr("LONX_NUM"))), myOutlID)
                STV.Width = Me.Width + 90
                STV.Height = Me.Height + 90
                STV.Show()
                STV.Top = Me.Top
                STV.Left = Me.Left + Me.Width + 5
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each click opens a new photo window for the current outlet, 2 px to the right of this form,
    ''' whether or not one is already open.
    ''' </summary>
    Private Sub tsbPhoto_Click(sender As Object, e As EventArgs) Handles tsbPhoto.Click
        ' Photos from OUTL must be passed
        Dim LAGAS_PHOTOS As New MyPhotos1
        LAGAS_PHOTOS.iniID(myOutlID, myDORVANEXMap)
        LAGAS_PHOTOS.Show(Me)
        LAGAS_PHOTOS.Location = New Point(Me.Location.X + Me.Width + 2, Me.Location.Y)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub
    ' setData, Save_Attributes_to_OUTL1 and Clear_Form follow the rules of SurveyData.
    Public Function setData(ByRef Update_Str As String, cntl As Object) As Boolean
        ' setData hands SurveySetData the current row dr, along with the SQL text passed by
        ' reference.
        Return SurveySetData(Update_Str, cntl, dr)
    End Function
    Public Function Save_Attributes_to_OUTL1(outl As Boolean, fecha As DateTime) As Boolean
        ' Called with True when saving an existing record and with False for the historic copy.
        ' Both calls pass the tab control, dr, the date given and the current brand text.
        Return SurveySaveTabs(Btn_CSTORE, dr, outl, fecha, cboGASBrand.Text)
    End Function
    Private Sub Clear_Form()
        ' Every tab page of Btn_CSTORE is cleared through SurveyClearTabs.
        SurveyClearTabs(Btn_CSTORE)
    End Sub
End Class
