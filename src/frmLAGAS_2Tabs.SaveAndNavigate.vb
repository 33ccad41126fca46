' Saves, error-checks and navigates outlet records on the two-tab form. A save of a new record
' inserts an OUTL row and then builds one UPDATE per tab page from that tab's controls through
' setData. A save of an existing record goes through Save_Attributes_to_OUTL1. Either way, the
' save then writes a historic row when OUTL_HISTORIC exists and refreshes the error grid. The
' grid's hidden second column holds a control tag, so clicking a message finds and focuses that
' control. Previous and Next load the neighbouring OUTL_ID, refill the form, recentre the map and
' reopen an open photo window (and, on Next, a street-view window) for the new record.
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports MySql.Data.MySqlClient
Partial Public Class frmLAGAS_2Tabs
    Inherits Syncfusion.Windows.Forms.MetroForm

#Region "Events"

    ''' <summary>
    ''' Validates the OUTL ID, then takes the insert path when NEW_RECORD is set and the update path
    ''' otherwise. The historic write and error refresh at the end run only if the chosen branch
    ''' finishes without an early exit.
    ''' </summary>
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click

        Dim iValue As Integer

        ' Any text CInt can convert is accepted, e.g. "42" gives 42; anything else aborts before
        ' the cursor changes. iValue, not the raw text, keys the per-tab UPDATEs and the historic
        ' insert.
        Try
            iValue = CInt(txtOUTL_ID.Text)
        Catch ex As Exception
            MsgBox("El OUTL ID debe ser un numero.")
            Exit Sub
        End Try


        'Check OUTL_ID not empty
        If txtOUTL_ID.Text.Trim().Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        End If
        Dim new_ID As Integer

        ' Each early exit from here on puts the cursor back to Default before leaving.
        Me.Cursor = Cursors.WaitCursor

        If NEW_RECORD Then ' Save new record

            ' The pending coordinates replace the box text only when both are non-zero, so a point
            ' with either value exactly 0 keeps what the boxes already show.
            If Not newLatitud = 0.0 And Not newLongitud = 0.0 Then
                LATY_NUM.Text = newLatitud
                LONX_NUM.Text = newLongitud
            End If

            ' A duplicate OUTL_ID stops the insert and resets New_OUTL_ID to 0.
            If BD.QueryView("select count(*) from OUTL where OUTL_ID=" + txtOUTL_ID.Text).Rows(0)(0) > 0 Then
                MsgBox("Esta OUTL ID ya se encuentra en uso.")
                New_OUTL_ID = 0
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            new_ID = 0

            ' ID is chosen apart from OUTL_ID: it reuses the OUTL_ID number unless that number is
            ' already an ID, in which case it is built from max(ID) plus one. E.g. OUTL_ID 500
            ' with ID 500 taken and max(ID) 730 gives 731, while a free 500 gives 500.
            If BD.QueryView("select count(*) from OUTL where ID=" + txtOUTL_ID.Text).Rows(0)(0) > 0 Then
                new_ID = NZ(BD.QueryView("select max(ID) from OUTL ").Rows(0)(0), 0) + 1
            Else
                new_ID = txtOUTL_ID.Text
            End If


            Dim latValue As Double
            Dim lonValue As Double
            ' The boxes hold the current culture's text, as written above and as setData reads them;
            ' the SQL below gets invariant "R" literals.
            If Not Double.TryParse(LATY_NUM.Text, Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, latValue) OrElse
               Not Double.TryParse(LONX_NUM.Text, Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, lonValue) Then
                ' Unparseable coordinate text stops the save before anything is inserted.
                MsgBox("Las coordenadas deben ser numeros.")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Only ID, OUTL_ID and the coordinates go in here; the remaining attributes come from
            ' the per-tab UPDATEs below, which find the row by OUTL_ID.
            BD.QueryInsert("Insert into OUTL(ID,OUTL_ID, laty_num, lonx_num) values(" & new_ID & ",'" & txtOUTL_ID.Text & "'," & latValue.ToString("R", Globalization.CultureInfo.InvariantCulture) & "," & lonValue.ToString("R", Globalization.CultureInfo.InvariantCulture) & ")")

            ' This re-read row is the one setData hands to SurveySetData, and its ID is used by
            ' the historic insert after the branch.
            dt = BD.QueryView("select * from OUTL where OUTL_ID=" + txtOUTL_ID.Text)
            dr = dt.Rows(0)

            ' myOutlID is the starting point for Previous and Next, so navigation continues from
            ' the new record.
            myOutlID = dr.Item("OUTL_ID")

            ' Store attributes in table outl
            Me.Cursor = Cursors.WaitCursor

            Dim mySql As String = ""
            Try

                ' Each tab page gets its own UPDATE. A failure on one tab skips the later tabs
                ' and ends the save; the inserted row stays.
                For pestaña As Integer = 0 To TabControl1.TabPages.Count - 1

                    ' setData takes the string by reference and appends to it per control. Only
                    ' direct children of the tab and of GroupBoxes on it are visited.
                    mySql = "Update OUTL Set "
                    Dim mycontrols = TabControl1.TabPages.Item(pestaña).Controls
                    For Each cntl In mycontrols
                        If TypeName(cntl) = "GroupBox" Then
                            Dim myTabs2 = cntl.Controls
                            For Each mycontrol2 In myTabs2
                                setData(mySql, mycontrol2)
                            Next
                        Else
                            setData(mySql, cntl)
                        End If
                    Next

                    ' Drops the last two characters, the separator left after the final appended
                    ' assignment.
                    mySql = mySql.Substring(0, mySql.Length - 2)

                    ' Every tab's UPDATE also writes the upper-cased, escaped brand,
                    ' PMT_POST_PAY=1 and a fresh LAST_MODIFIED, so these columns are rewritten
                    ' once per tab.
                    mySql = mySql & ", P2_BR_NAME=""" & MySqlHelper.EscapeString(UCase(cboGASBrand.Text)) & """, PMT_POST_PAY=1, LAST_MODIFIED='" & AssembleDateTime(Now()) & "' "

                    ' The row is matched with the parsed integer, e.g. text "42" matches OUTL_ID
                    ' 42.
                    mySql = mySql & " Where OUTL_ID=" & iValue

                    BD.QueryUpdate(mySql)

                Next
            Catch ex As Exception
                MsgBox(ex.Message)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            New_OUTL_ID = txtOUTL_ID.Text
            ' With NEW_RECORD cleared, the next save of this record takes the update path.
            NEW_RECORD = False


            MsgBox("Store attributes have been saved")
        Else    'Update existing record

            ' The message text depends only on Model; when the save reports failure, nothing is
            ' shown and the method still continues to the historic step.
            If Save_Attributes_to_OUTL1(True, Now) Then
                Dim cadena As String = ""
                If Model = "LAGAS" Then
                    cadena = "Outlet attributes have been saved"
                Else
                    cadena = "Store attributes have been saved"
                End If
                Dim myresp = MsgBox(cadena)

            End If

        End If
        'Historic
        If BD.QueryView("show tables like 'OUTL_HISTORIC'").Rows.Count > 0 Then
            ' One timestamp goes both into the OUTL_HISTORIC row and into the historic attribute
            ' save (outl=False).
            Dim myFecha As DateTime = Now()
            ' The historic ID comes from the row read last, not from new_ID.
            BD.QueryInsert("Insert into OUTL_HISTORIC(ID,OUTL_ID,fecha) values(" & dr.Item("ID") & "," & iValue & ",'" & AssembleDateTime(myFecha) & "')")

            If Not Save_Attributes_to_OUTL1(False, myFecha) Then
                MsgBox("Store historic attributes have not been saved")
            End If
        Else
            MsgBox("no existe tabla historica")
        End If

        'Error Mesages
        Set_Error_Mesages()

        ' is_Dirty is cleared even when the historic attribute save reported failure.
        is_Dirty = False

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ErrorCheck_Click(sender As Object, e As EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub

    ''' <summary>
    ''' Runs the latitude checks over the current table and sizes the form. When Error_Index_Lat is
    ''' below 1 the grid is hidden at height 615; otherwise the grid gets one row per error at
    ''' height 695.
    ''' </summary>
    Private Sub Set_Error_Mesages()


        QCONTROL_LA.LogicChecks_Lat(dt)

        If (QCONTROL_LA.Error_Index_Lat < 1) Then 'No Error Messages
            DataGridView1.Visible = False

            Me.Height = 615
        Else
            With DataGridView1
                .Columns.Clear()
                ' Errorlist_Lat is read by zero-based grid row with columns 1 and 2. Column 1 is
                ' the visible message and column 2 the tag that the click handlers compare with
                ' control tags.
                .RowCount = QCONTROL_LA.Error_Index_Lat
                .ColumnCount = 2

                .Columns(0).Width = 450
                .Columns(1).Width = .Columns(1).MinimumWidth ' Mono: a width below MinimumWidth throws; the column is hidden below

                For Each myRow As DataGridViewRow In .Rows
                    myRow.Cells(0).Value = QCONTROL_LA.Errorlist_Lat(myRow.Index, 1)
                    myRow.Cells(1).Value = QCONTROL_LA.Errorlist_Lat(myRow.Index, 2)
                Next

                .Columns(1).Visible = False
                Me.Height = 695
                .Visible = True
            End With

        End If

    End Sub

    ''' <summary>
    ''' Maps a message back to its control. A tag starting with "#" is compared without it, so
    ''' "#LATY_NUM" matches "LATY_NUM", and a Nothing tag compares as "". Every match selects its
    ''' tab and takes focus, so with several matches the last one visited keeps it.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        Dim myTag As String = ""

        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then

            For pestaña As Integer = 0 To TabControl1.TabPages.Count - 1
                Dim mycontrols = TabControl1.TabPages.Item(pestaña).Controls

                For Each cntl In mycontrols
                    If TypeName(cntl) = "GroupBox" Then
                        Dim myTabs2 = cntl.Controls
                        For Each mycontrol2 In myTabs2
                            If Strings.Left(mycontrol2.Tag, 1) = "#" Then
                                myTag = Strings.Right(mycontrol2.Tag, Len(mycontrol2.Tag) - 1).ToString
                            Else
                                If mycontrol2.Tag <> Nothing Then
                                    myTag = mycontrol2.Tag
                                Else
                                    myTag = ""
                                End If
                            End If
                            If myTag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = pestaña
                                mycontrol2.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            myTag = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                        Else
                            If cntl.Tag <> Nothing Then
                                myTag = cntl.Tag
                            Else
                                myTag = ""
                            End If
                        End If
                        If myTag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = pestaña
                            cntl.Focus()
                        End If
                    End If

                Next
            Next

        End If
    End Sub

    ''' <summary>
    ''' Runs the same search as CellContentClick. A Nothing tag is kept as Nothing here, but VB's
    ''' string = treats it as empty, so matching works the same.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Dim myTag As String

        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then

            For pestaña As Integer = 0 To TabControl1.TabPages.Count - 1
                Dim mycontrols = TabControl1.TabPages.Item(pestaña).Controls

                For Each cntl In mycontrols
                    If TypeName(cntl) = "GroupBox" Then
                        Dim myTabs2 = cntl.Controls
                        For Each mycontrol2 In myTabs2
                            If Strings.Left(mycontrol2.Tag, 1) = "#" Then
                                myTag = Strings.Right(mycontrol2.Tag, Len(mycontrol2.Tag) - 1)
                            Else
                                myTag = mycontrol2.Tag
                            End If
                            If myTag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = pestaña
                                mycontrol2.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            myTag = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)
                        Else
                            myTag = cntl.Tag
                        End If
                        If myTag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = pestaña
                            cntl.Focus()
                        End If
                    End If

                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Moves to the next lower OUTL_ID. At the lowest record the query returns no row and nothing
    ''' changes; otherwise the new row becomes current before Fill_Form and the error check run.
    ''' </summary>
    Private Sub butDORVANEXPrevious_Click(sender As Object, e As EventArgs) Handles TS_BTN_Previous.Click
        Dim mDr As DataTable

        ' Descending order with limit 1 picks the nearest smaller id, e.g. from 120 with ids 100,
        ' 110 and 130 it picks 110.
        mDr = BD.QueryView("SELECT * from OUTL Where OUTL_ID< " + myOutlID.ToString + " order by OUTL_ID desc limit 1 ;")

        If mDr.Rows.Count > 0 Then
            myOutlID = mDr.Rows(0)("OUTL_ID")
        Else
            Exit Sub ' No more records
        End If


        dt = mDr
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()

        ' Nullable Longitude  & Latitude
        Dim dtCoords As DataTable
        Dim sql As String = ""

        dtCoords = New DataTable
        sql = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        'Baja las coordenadas de las Tiendas
        dtCoords = BD.queryDataTable(sql)

        ' The coordinate query only decides whether to recentre; the values come from the
        ' navigated row. A null or non-numeric coordinate makes the parse throw, which shows a
        ' message and leaves the map where it was.
        If dtCoords.Rows.Count > 0 Then
            Dim datos As DataRow
            datos = dt.Rows(0)
            Try
                myDORVANEXMap.Position = New PointLatLng(Double.Parse(datos("LATY_NUM")), Double.Parse(datos("LONX_NUM")))

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If

        'CERRAR PHOTOS
        Dim myform As FormCollection
        myform = Application.OpenForms()


        ' Walks backwards because closing a form removes it from OpenForms. The photo window is
        ' closed and reopened for the new record, 2 pixels to the right of this form.
        For x As Int16 = myform.Count - 1 To 0 Step -1
            If myform.Item(x).Name = "MyPhotos1" Then
                myform.Item(x).Close()
                Dim frmPhotosLa As New MyPhotos1()
                frmPhotosLa.iniID(myOutlID, myDORVANEXMap)
                frmPhotosLa.Show(Me)
                frmPhotosLa.Location = New Point(Me.Location.X + Me.Width + 2, Me.Location.Y)
                frmPhotosLa.Height = 750
            End If
        Next

    End Sub

    Private Sub butDORVANEXNext_Click(sender As Object, e As EventArgs) Handles TS_btn_Next.Click
        Dim mDr As DataTable

        mDr = BD.QueryView("SELECT * from OUTL Where OUTL_ID> " + myOutlID.ToString + " order by OUTL_ID asc limit 1 ;")

        If mDr.Rows.Count > 0 Then
            myOutlID = mDr.Rows(0)("OUTL_ID")
        Else
            Exit Sub ' No more records
        End If


        dt = mDr
        dr = dt.Rows(0)

        Fill_Form()
        Set_Error_Mesages()

        ' Nullable Longitude  & Latitude
        Dim dtCoords As DataTable
        Dim sql As String = ""

        dtCoords = New DataTable
        sql = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        'Baja las coordenadas de las Tiendas
        dtCoords = BD.queryDataTable(sql)

        If dtCoords.Rows.Count > 0 Then
            Dim datos As DataRow
            datos = dt.Rows(0)
            Try
                myDORVANEXMap.Position = New PointLatLng(Double.Parse(datos("LATY_NUM")), Double.Parse(datos("LONX_NUM")))

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If

        Dim myform As FormCollection
        myform = Application.OpenForms()


        For x As Int16 = myform.Count - 1 To 0 Step -1
            If myform.Item(x).Name = "MyPhotos1" Then
                myform.Item(x).Close()
                Dim frmPhotosLa As New MyPhotos1()
                frmPhotosLa.iniID(myOutlID, myDORVANEXMap)
                frmPhotosLa.Show(Me)
                frmPhotosLa.Location = New Point(Me.Location.X + Me.Width + 2, Me.Location.Y)
                frmPhotosLa.Height = 750

            ElseIf myform.Item(x).Name = "StreetViewDORVANEX" Then
                myform.Item(x).Close()
                Dim frmStreetViewDORVANEX1 As New frmStreetViewDORVANEX
                Try
                    frmStreetViewDORVANEX1.ini_(CSng(Double.Parse(dr("LATY_NUM"))), CSng(Double.Parse(dr("LONX_NUM"))), myOutlID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Continue For
                End Try
                frmStreetViewDORVANEX1.Width = Me.Width + 90
                frmStreetViewDORVANEX1.Height = Me.Height + 90
                frmStreetViewDORVANEX1.Show()
                frmStreetViewDORVANEX1.Top = Me.Top
                frmStreetViewDORVANEX1.Left = Me.Left + Me.Width + 5
            End If
        Next

    End Sub

    Private Sub tsbPhoto_Click(sender As Object, e As EventArgs) Handles tsbPhoto.Click
        ' Opens another photo window for the current OUTL_ID beside this form, without closing any
        ' already open.
        Dim frmPhotosLa As New MyPhotos1()
        frmPhotosLa.iniID(myOutlID, myDORVANEXMap)
        frmPhotosLa.Show(Me)
        frmPhotosLa.Location = New Point(Me.Location.X + Me.Width + 2, Me.Location.Y)
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


    End Sub

#End Region

    ' setData, Save_Attributes_to_OUTL1 and Clear_Form follow the rules of SurveyData.
    Public Function setData(ByRef Update_Str As String, cntl As Object) As Boolean
        ' Because Update_Str is ByRef, whatever SurveySetData appends reaches the UPDATE that
        ' Save_Click is building.
        Return SurveySetData(Update_Str, cntl, dr)
    End Function
    Public Function Save_Attributes_to_OUTL1(outl As Boolean, fecha As DateTime) As Boolean
        ' outl is True for the main save on Save_Click's update path and False for the historic
        ' save; fecha and the brand text go through unchanged.
        Return SurveySaveTabs(TabControl1, dr, outl, fecha, cboGASBrand.Text)
    End Function
    Private Sub Clear_Form()
        ' Leaves clearing the tab pages to SurveyClearTabs.
        SurveyClearTabs(TabControl1)
    End Sub
End Class
