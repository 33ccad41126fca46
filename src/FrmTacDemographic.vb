' Lets the user create, edit and delete demand points ("growth areas") stored in table D for the
' active tactic. Each point is placed at the current center of a map control and drawn as an image
' marker on Demographics_Overlay. INI must run before the form loads, because the load shows the
' description it stores and the create and update handlers read the map center through it. The
' form keeps a DataTable of the tactic's rows, whose order matches the DMD_ID combo, and a
' dictionary from DMD_ID to marker. Create, update and delete write the database first and then
' bring the table, combo and markers into step, computing GAS_DEMAND and CST_DEMAND from the
' entered figures.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports Syncfusion.Windows.Forms
Imports MySql.Data.MySqlClient


Public Class FrmTacDemographic
    ''' <summary>
    ''' Set from the combo's selected value in Update_btn_Click and used as the key for both the
    ''' UPDATE's WHERE clause and the marker lookup.
    ''' </summary>
    Private _DMD_ID As String
    ''' <summary>
    ''' Rows of D for the active tactic, plus one row of empty strings added by the UNION that
    ''' appears as a blank DMD_ID and puts the form in create mode. The second DMD_ID column is
    ''' addressed as DMD_ID1 when rows are added. Combo indexes are used directly as row indexes, so
    ''' this table and the combo list must stay in the same order.
    ''' </summary>
    Private dt As DataTable
    ''' <summary>
    ''' Map whose current center (Position) is the location given to created and updated demand
    ''' points; set by INI.
    ''' </summary>
    Private _myBCGmap As GMapControl
    Private _tac_desc As String
    ''' <summary>
    ''' Relative path, so the marker image is looked up under the process's current directory.
    ''' </summary>
    Private Resources_Dir As String = "Resources" & IO.Path.DirectorySeparatorChar
    Private DORVANEX_Tooltip_Font As Font = New Font("Times New Roman", 10, FontStyle.Bold)
    ''' <summary>
    ''' Maps each DMD_ID, as a string, to its marker so update can move it and delete can remove it
    ''' from the overlay; keys are written with the indexer, so a repeated ID replaces the earlier
    ''' marker.
    ''' </summary>
    Private DMD_Markers As New System.Collections.Generic.Dictionary(Of String, GMapMarker)
    ''' <summary>
    ''' Evaluated once when the form object is constructed: total positive P1_VOL in OUTL divided by
    ''' total AUTO_CNT of D rows that belong to no tactic (TACTIC_ID 0 or null). GAS_DEMAND is the
    ''' auto count times this ratio, e.g. 50000 / 10000 gives 5, so 200 autos store 1000.
    ''' </summary>
    Private DMD_Ratio As Double = BD.QueryView("SELECT SUM(p1_VOL) FROM OUTL WHERE P1_VOL>0;").Rows(0)(0) / BD.QueryView("SELECT SUM(AUTO_CNT) FROM D WHERE TACTIC_ID=0 OR TACTIC_ID IS null;").Rows(0)(0)


    ''' <summary>
    ''' Must be called before the form is shown: Load displays tac_Desc, and create and update
    ''' dereference the map to read its center.
    ''' </summary>
    Public Sub INI(ByVal mymap As GMapControl, ByVal tac_Desc As String)
        _myBCGmap = mymap
        _tac_desc = tac_Desc
    End Sub
    Private Sub frmNewDemographic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CenterToParent()
        txt_Tac_Description.Text = _tac_desc
        ' Without an active tactic nothing is loaded and the form stays open and empty; update and
        ' delete check Active_TACTIC_ID again themselves.
        If Active_TACTIC_ID = 0 Then
            MsgBox("Must be in a tactic to add or view growth...")
            Exit Sub
        End If

        ' The type list comes from lookup group TYPE_OF_D and shows the column named by Language,
        ' falling back to CODE_NAME when that column is empty. Only the selected index is saved as
        ' TYPE_OF_D, so the list order (by BASE_CODE) decides the stored value.
        FillComboBox(ComboDORVANEX1, BD.QueryView("Select BASE_CODE ,if(" & Language & " = '', CODE_NAME," & Language & ") from LK where LK_GRP_NAME like 'TYPE_OF_D' Order by BASE_CODE"), False, "")

        ' The same query runs again after an update; keep the two copies identical, since both
        ' feed the combo and the marker loop.
        dt = BD.queryDataTable("Select " & _
                  "'' AS DMD_ID, '' AS DMD_ID, " & _
                  " '' AS DMD_TXT, " & _
                  " '' AS Departamento, " & _
                  " '' AS Municipio, " & _
                  "  '' AS HSEHLD_CNT, " & _
                  " '' AS POPULATION_CNT, " & _
                  " '' AS AUTO_CNT,  " & _
                  " '' AS MED_HH_INC_AMT, " & _
                  " '' AS LATY_NUM, " & _
                  " '' AS LONX_NUM, '' AS TYPE_OF_D , " & _
                  " '' AS Tactic_ID Union  " & _
                  "Select DMD_ID, DMD_ID, DMD_TXT, Departamento, Municipio,  HSEHLD_CNT, D.POPULATION_CNT, D.AUTO_CNT, D.MED_HH_INC_AMT, LATY_NUM, LONX_NUM, TYPE_OF_D , Tactic_ID " & _
                  "From D " & _
                  "where Tactic_id=" & Active_TACTIC_ID)

        If dt.Rows.Count = 0 Then
            cbo_DMD_ID.Visible = False
            Label1.Visible = False
            Update_btn.Visible = False
            Delete_Btn.Visible = False
        Else
            FillComboBox(cbo_DMD_ID, dt, False, "")
            Dim myImage As Bitmap
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                ' Skips the blank placeholder row so it gets no marker.
                If dt.Rows(i).Item("DMD_ID") <> "" Then
                    Dim DMD_IMAGE As String = Resources_Dir & "POP_Growth.jpg"
                    myImage = TryCast(Image.FromFile(DMD_IMAGE), Bitmap)
                    Dim marker1 As GMapMarker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(dt.Rows(i).Item("LATY_NUM"), dt.Rows(i).Item("LONX_NUM")), myImage, False)
                    Demographics_Overlay.Markers.Add(marker1)
                    ' marker2 is the marker just added; its Tag records its position in the
                    ' overlay's list at the time of adding, e.g. the third marker gets
                    ' "Growth||2".
                    Dim marker2 As GMapMarker = Demographics_Overlay.Markers(Demographics_Overlay.Markers.Count - 1)
                    marker2.Tag = ("Growth||" & (Demographics_Overlay.Markers.Count - 1).ToString)
                    marker2.ToolTip = New GMapRoundedToolTip(marker1)
                    With marker2.ToolTip
                        .TextPadding = New Size(1, 1)
                        .Stroke = Pens.Blue
                        .Font = DORVANEX_Tooltip_Font
                        .Foreground = New SolidBrush(Color.Blue)
                    End With
                    marker2.ToolTipMode = MarkerTooltipMode.OnMouseOver
                    ' Same tooltip layout as in create and update; values are shown as stored,
                    ' without formatting.
                    marker2.ToolTipText = "Dmd ID: " & dt.Rows(i).Item("DMD_ID") & vbNewLine & "Pop: " & dt.Rows(i).Item("POPULATION_CNT") & vbNewLine & "HH: " & dt.Rows(i).Item("HSEHLD_CNT") & vbNewLine & "Income: " & dt.Rows(i).Item("MED_HH_INC_AMT") & vbNewLine & "Autos: " & dt.Rows(i).Item("AUTO_CNT")
                    marker2.Size = New System.Drawing.Size(18, 18)
                    marker2.IsVisible = True
                    ' Registers the marker under its DMD_ID so update and delete can find it.
                    DMD_Markers(CStr(dt.Rows(i).Item("DMD_ID"))) = marker2
                End If
            Next
            ' Update and delete stay hidden until a non-blank entry is selected in the combo.
            Update_btn.Visible = False
            Delete_Btn.Visible = False
        End If

        ' Translation section.
        For Each ctrl As Object In Controls
            ' Only direct children of a group box are visited. Labels, buttons and checkboxes get
            ' translated text, and a failure on one control is reported without stopping the loop.
            If TypeName(ctrl) = "GroupBox" Then
                ' Translate any control on the FrmTacDemographic form or group box.
                For Each innerCtrl As Object In ctrl.Controls
                    If TypeName(innerCtrl) = "Label" Or TypeName(innerCtrl) = "Button" Or TypeName(innerCtrl) = "CheckBox" Then
                        Try
                            innerCtrl.Text = Translated_Str(innerCtrl.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            Else
                If TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then
                    Try
                        CType(ctrl, Object).Text = Translated_Str(ctrl.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
        Next

        ' Translate recently modified objects.
        Me.Text = Translated_Str(Me.Text)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        ' A Cancel result lets a caller that used ShowDialog see the form as dismissed.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub Update_btn_Click(sender As Object, e As EventArgs) Handles Update_btn.Click
        ' Update existing record.
        Try
            If Active_TACTIC_ID > 0 Then
                ' Empty numeric boxes become 0 so the UPDATE and the CST_DEMAND formula below
                ' receive numbers.
                If txtPOPULATION_CNT.Text.Trim.Length = 0 Then
                    txtPOPULATION_CNT.Text = 0
                End If
                If txtHSEHLD_CNT.Text.Trim.Length = 0 Then
                    txtHSEHLD_CNT.Text = 0
                End If
                If txtMED_HH_INC_AMT.Text.Trim.Length = 0 Then
                    txtMED_HH_INC_AMT.Text = 0
                End If
                If txtAUTO_CNT.Text.Trim.Length = 0 Then
                    txtAUTO_CNT.Text = 0
                End If
                _DMD_ID = CStr(cbo_DMD_ID.SelectedValue)
                ' The record moves to wherever the map is centered now, not to its saved
                ' coordinates; the lat/lon boxes are refreshed to show that point.
                txt_lat.Text = _myBCGmap.Position.Lat
                txt_lon.Text = _myBCGmap.Position.Lng
                ' Text values are escaped and numeric ones pass through SqlNumber; TYPE_OF_D
                ' stores the type combo's index. CST_DEMAND is the square root of income times
                ' households plus ten per auto, e.g. income 10000, 50 households and 20 autos give
                ' 100*50+200 = 5200. The box texts are converted implicitly here, so a non-numeric
                ' entry throws while the statement is built and is reported by the Catch before
                ' anything is written.
                BD.QueryUpdate("Update D set " &
                    "DMD_TXT='" & MySqlHelper.EscapeString(txtDMD_TXT.Text) & "'," &
                    "MED_HH_INC_AMT = " & SqlNumber(txtMED_HH_INC_AMT.Text) & "," &
                    "HSEHLD_CNT = " & SqlNumber(txtHSEHLD_CNT.Text) & "," &
                    "Municipio = '" & MySqlHelper.EscapeString(txtMuni.Text) & "'," &
                    "Departamento = '" & MySqlHelper.EscapeString(txtDepto.Text) & "'," &
                    "TYPE_OF_D = " & ComboDORVANEX1.SelectedIndex &
                    ",POPULATION_CNT = " & SqlNumber(txtPOPULATION_CNT.Text) &
                    ",AUTO_CNT = " & SqlNumber(txtAUTO_CNT.Text) &
                    ",GAS_DEMAND = " & (Val(txtAUTO_CNT.Text) * DMD_Ratio).ToString(System.Globalization.CultureInfo.InvariantCulture) &
                    ",CST_DEMAND = " & (Math.Pow(txtMED_HH_INC_AMT.Text, 0.5) * txtHSEHLD_CNT.Text + txtAUTO_CNT.Text * 10).ToString(System.Globalization.CultureInfo.InvariantCulture) &
                    ",LATY_NUM = " & _myBCGmap.Position.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) &
                    ",LONX_NUM = " & _myBCGmap.Position.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) &
                    " Where DMD_ID='" & _DMD_ID & "' and Tactic_ID=" & Active_TACTIC_ID)
                ' A marker exists only for IDs loaded or created in this form instance; it is
                ' moved to the map center and its tooltip rebuilt from the box values.
                If DMD_Markers.ContainsKey(_DMD_ID) Then
                    Dim movedMarker As GMapMarker = DMD_Markers(_DMD_ID)
                    movedMarker.Position = _myBCGmap.Position
                    movedMarker.ToolTipText = "Dmd ID: " & _DMD_ID & vbNewLine & "Pop: " & txtPOPULATION_CNT.Text & vbNewLine & "HH: " & txtHSEHLD_CNT.Text & vbNewLine & "Income: " & txtMED_HH_INC_AMT.Text & vbNewLine & "Autos: " & txtAUTO_CNT.Text
                End If
            End If

            ' Runs even when no tactic is active; the table and combo are rebuilt from the
            ' database so they show the updated values.
            dt = BD.queryDataTable("Select " & _
                      "'' AS DMD_ID, '' AS DMD_ID, " & _
                      " '' AS DMD_TXT, " & _
                      " '' AS Departamento, " & _
                      " '' AS Municipio, " & _
                      "  '' AS HSEHLD_CNT, " & _
                      " '' AS POPULATION_CNT, " & _
                      " '' AS AUTO_CNT,  " & _
                      " '' AS MED_HH_INC_AMT, " & _
                      " '' AS LATY_NUM, " & _
                      " '' AS LONX_NUM, '' AS TYPE_OF_D , " & _
                      " '' AS Tactic_ID Union  " & _
                      "Select DMD_ID, DMD_ID, DMD_TXT, Departamento, Municipio,  HSEHLD_CNT, D.POPULATION_CNT, D.AUTO_CNT, D.MED_HH_INC_AMT, LATY_NUM, LONX_NUM, TYPE_OF_D , Tactic_ID " & _
                      "From D " & _
                      "where Tactic_id=" & Active_TACTIC_ID)
            FillComboBox(cbo_DMD_ID, dt, False, "")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Btn_create_Click(sender As Object, e As EventArgs) Handles btn_create.Click
        ' Population may be left empty; SqlNumber turns it into 0.
        If txtAUTO_CNT.Text = "" Then
            MsgBox("Autos field cannot be empty.")
            Exit Sub
        End If
        If txtMED_HH_INC_AMT.Text = "" Then
            MsgBox("Income field cannot be empty.")
            Exit Sub
        End If
        If txtHSEHLD_CNT.Text = "" Then
            MsgBox("Household field cannot be empty.")
            Exit Sub
        End If

        ' Generate a new DEMAND ID.
        Dim dt1 As DataTable = BD.queryDataTable("Select Max(CONVERT(DMD_ID, signed)) from D " &
                                             "where Tactic_id=" & Active_TACTIC_ID)
        Dim DMD_ID As Integer
        If dt1.Rows.Count = 0 Then
            DMD_ID = 1
        Else
            DMD_ID = Class1.NZ(dt1.Rows(0).Item(0), 0) + 1
        End If

        ' Check for matching rows.
        dt1 = BD.queryDataTable("Select * from D where DMD_ID=" & DMD_ID & " And Tactic_id=" & Active_TACTIC_ID)

        If dt1.Rows.Count = 0 Then
            ' Unlike update, the CST_DEMAND inputs go through Val, so empty or non-numeric text
            ' counts as 0 instead of throwing.
            Dim _myString As String = "Insert Into D " &
            "(DMD_ID, Departamento, Municipio, DMD_TXT, HSEHLD_CNT, " &
            "D.POPULATION_CNT, D.AUTO_CNT, D.MED_HH_INC_AMT, LATY_NUM, LONX_NUM, " &
            "TYPE_OF_D , Tactic_ID, GAS_DEMAND, CST_DEMAND) " &
            "Values(" &
            "'" & DMD_ID & "', " &
            "'" & MySqlHelper.EscapeString(txtDepto.Text) & "', " &
            "'" & MySqlHelper.EscapeString(txtMuni.Text) & "', " &
            "'" & MySqlHelper.EscapeString(txtDMD_TXT.Text) & "', " &
            "" & SqlNumber(txtHSEHLD_CNT.Text) & ", " &
            "" & SqlNumber(txtPOPULATION_CNT.Text) & ", " &
            "" & SqlNumber(txtAUTO_CNT.Text) & ", " &
            "" & SqlNumber(txtMED_HH_INC_AMT.Text) & ", " &
            "" & _myBCGmap.Position.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
            "" & _myBCGmap.Position.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
            "" & ComboDORVANEX1.SelectedIndex & ", " &
            "" & Active_TACTIC_ID & ", " &
            "" & (Val(txtAUTO_CNT.Text) * DMD_Ratio).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
            "" & (Math.Pow(Val(txtMED_HH_INC_AMT.Text), 0.5) *
                        Val(txtHSEHLD_CNT.Text) + Val(txtAUTO_CNT.Text) * 10).ToString(System.Globalization.CultureInfo.InvariantCulture) & ");"
            BD.QueryInsert(_myString)

            'Add a display marker for the newly created demand source.

            Dim DMD_IMAGE As String = Resources_Dir & "POP_Growth.jpg"
            Dim myImage As Bitmap = TryCast(Image.FromFile(DMD_IMAGE), Bitmap)

            ' The marker goes at the map center, the same point written to LATY_NUM and LONX_NUM.
            Dim marker1 As GMapMarker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(_myBCGmap.Position.Lat, _myBCGmap.Position.Lng), myImage, False)
            Demographics_Overlay.Markers.Add(marker1)
            Demographics_Overlay.IsVisibile = True
            Dim marker2 As GMapMarker = Demographics_Overlay.Markers(Demographics_Overlay.Markers.Count - 1)
            marker2.Tag = ("Growth||" & (Demographics_Overlay.Markers.Count - 1).ToString)
            marker2.ToolTip = New GMapRoundedToolTip(marker1)
            With marker2.ToolTip
                .TextPadding = New Size(1, 1)
                .Stroke = Pens.Blue
                .Font = DORVANEX_Tooltip_Font
                .Foreground = New SolidBrush(Color.Blue)
            End With
            marker2.ToolTipMode = MarkerTooltipMode.OnMouseOver
            marker2.ToolTipText = "Dmd ID: " & DMD_ID & vbNewLine & "Pop: " & txtPOPULATION_CNT.Text & vbNewLine & "HH: " & txtHSEHLD_CNT.Text & vbNewLine & "Income: " & txtMED_HH_INC_AMT.Text & vbNewLine & "Autos: " & txtAUTO_CNT.Text
            marker2.Size = New System.Drawing.Size(18, 18)
            marker2.IsVisible = True
            ' Registered under the same string form of the ID that update and delete use as key.
            DMD_Markers(CStr(DMD_ID)) = marker2

            ' The in-memory row mirrors the insert so the combo lists the new entry without
            ' requerying; TYPE_OF_D and Tactic_ID are left unset in it.
            Dim NewRow As DataRow = dt.NewRow
            NewRow("DMD_ID") = DMD_ID
            NewRow("DMD_ID1") = DMD_ID
            NewRow("Departamento") = txtDepto.Text
            NewRow("Municipio") = txtMuni.Text
            NewRow("DMD_TXT") = txtDMD_TXT.Text
            NewRow("HSEHLD_CNT") = txtHSEHLD_CNT.Text
            NewRow("POPULATION_CNT") = txtPOPULATION_CNT.Text
            NewRow("AUTO_CNT") = txtAUTO_CNT.Text
            NewRow("MED_HH_INC_AMT") = txtMED_HH_INC_AMT.Text
            NewRow("LATY_NUM") = _myBCGmap.Position.Lat
            NewRow("LONX_NUM") = _myBCGmap.Position.Lng
            dt.Rows.Add(NewRow)
            FillComboBox(cbo_DMD_ID, dt, False, "")
            ' When this changes the selection, the selection handler fills the boxes from the new
            ' row and switches the buttons to edit mode.
            cbo_DMD_ID.SelectedIndex = dt.Rows.Count - 1

            cbo_DMD_ID.Visible = True
            Label1.Visible = True
            Update_btn.Visible = True
            Delete_Btn.Visible = True
        Else
            MsgBox("Dmd ID already exist for this tactic. Try updating the existing demand source.")
        End If
    End Sub

    ''' <summary>
    ''' Uses the combo's SelectedIndex directly as a row index into dt, so combo items and dt rows
    ''' must be in the same order. The blank placeholder row yields an empty DMD_ID, which hides
    ''' update and delete and shows create; any real row does the reverse. An index of -1 throws on
    ''' the row lookup and is reported by the Catch.
    ''' </summary>
    Private Sub Cbo_DMD_ID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_DMD_ID.SelectedIndexChanged
        Try
            cbo_DMD_ID.Text = Class1.NZ(dt.Rows(cbo_DMD_ID.SelectedIndex).Item("DMD_ID"), 0)
            txtDMD_TXT.Text = Class1.NZ(dt.Rows(cbo_DMD_ID.SelectedIndex).Item("DMD_TXT"), "")
            txtMED_HH_INC_AMT.Text = Class1.NZ(dt.Rows(cbo_DMD_ID.SelectedIndex).Item("MED_HH_INC_AMT"), 0)
            txtHSEHLD_CNT.Text = Class1.NZ(dt.Rows(cbo_DMD_ID.SelectedIndex).Item("HSEHLD_CNT"), 0)
            txtPOPULATION_CNT.Text = Class1.NZ(dt.Rows(cbo_DMD_ID.SelectedIndex).Item("POPULATION_CNT"), 0)
            txtAUTO_CNT.Text = Class1.NZ(dt.Rows(cbo_DMD_ID.SelectedIndex).Item("AUTO_CNT"), 0)
            txt_lat.Text = Class1.NZ(dt.Rows(cbo_DMD_ID.SelectedIndex).Item("LATY_NUM"), 0)
            txt_lon.Text = Class1.NZ(dt.Rows(cbo_DMD_ID.SelectedIndex).Item("LONX_NUM"), 0)
            txtDepto.Text = Class1.NZ(dt.Rows(cbo_DMD_ID.SelectedIndex).Item("Departamento"), "")
            txtMuni.Text = Class1.NZ(dt.Rows(cbo_DMD_ID.SelectedIndex).Item("Municipio"), "")
            If cbo_DMD_ID.Text <> "" Then
                Update_btn.Visible = True
                Delete_Btn.Visible = True
                btn_create.Visible = False
            Else
                Update_btn.Visible = False
                Delete_Btn.Visible = False
                btn_create.Visible = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by the combo's selected DMD_ID within the active tactic, then removes the marker and
    ''' the matching dt rows so the map and combo agree with the database.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Delete_Btn.Click
        If Active_TACTIC_ID > 0 Then
            BD.QueryDelete("Delete from D where DMD_ID='" & cbo_DMD_ID.SelectedValue & "' And Tactic_ID=" & Active_TACTIC_ID)
            Dim markerKey As String = "" & cbo_DMD_ID.SelectedValue
            If DMD_Markers.ContainsKey(markerKey) Then
                Demographics_Overlay.Markers.Remove(DMD_Markers(markerKey))
                DMD_Markers.Remove(markerKey)
            End If
            Dim ii As Integer
            ' Rows loaded from the query stay in the collection, marked Deleted, until
            ' AcceptChanges. Added rows are removed at once, so the loop runs backwards.
            For ii = dt.Rows.Count - 1 To 0 Step -1
                Dim row As DataRow = DirectCast(dt.Rows(ii), DataRow)
                If row("DMD_ID") = cbo_DMD_ID.SelectedValue Then
                    row.Delete()
                End If
            Next
            ' Commits the deletions so the Deleted rows leave the collection before Rows.Count is
            ' checked.
            dt.AcceptChanges()
            ' With no rows left, the boxes are cleared instead of refilling the combo.
            If dt.Rows.Count = 0 Then
                cbo_DMD_ID.Text = ""
                txtDepto.Text = ""
                txtMuni.Text = ""
                txtDMD_TXT.Text = ""
                txtAUTO_CNT.Text = ""
                txtHSEHLD_CNT.Text = ""
                txtPOPULATION_CNT.Text = ""
                txtMED_HH_INC_AMT.Text = ""
            Else
                FillComboBox(cbo_DMD_ID, dt, False, "")
            End If

            MsgBox("Growth area has been deleted!!!!")
        End If
    End Sub

    ''' <summary>
    ''' Val reads the leading number with '.' as the decimal point in any culture and yields 0 for
    ''' empty or non-numeric text; the invariant output keeps '.' in the SQL. For example "12.5kg"
    ''' gives "12.5", "" gives "0" and "1,234" gives "1".
    ''' </summary>
    Private Function SqlNumber(ByVal value As String) As String
        Return Val(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
