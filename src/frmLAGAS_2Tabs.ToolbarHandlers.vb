' Toolbar, button and menu handlers of the outlet editing form. Most handlers look up the
' coordinates of the outlet held in myOutlID in the OUTL table and then either re-centre the map
' control or open a companion window at that point. Template application and find-by-id both
' reload the OUTL row into the shared dt and dr, then call Fill_Form and Set_Error_Mesages in that
' order. AddDirtyEvent wires change events of input controls to SetIsDirty so is_Dirty records
' edits. The address button reverse-geocodes the coordinate text boxes through Nominatim and
' copies parts of the reply into the address fields.
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports System.IO
Imports System.Net
Imports System.Xml

Partial Public Class frmLAGAS_2Tabs
    Inherits Syncfusion.Windows.Forms.MetroForm

    'dirty indicators

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim lk As String = InputBox("Escriba el nombre del nuevo jefe de zona", "Insertar Jefe de zona")
        If lk IsNot "" Then
            ' The new BASE_CODE is the largest code in the JEFE_ZONA group plus one, with NZ given
            ' 0 as the fallback for the query result; for example, a current maximum of 7 gives 8.
            Dim S As Integer = NZ(BD.QueryView("select max(BASE_CODE) from LK where LK_GRP_NAME like 'JEFE_ZONA' ").Rows(0)(0), 0) + 1
            ' The same escaped name goes into CODE_NAME, English and Spanish, so the entry has
            ' display text whichever language column is read.
            BD.QueryInsert("insert into LK(`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`)VALUES ('JEFE_ZONA', " & S & ", '" & MySqlHelper.EscapeString(lk) & "', '" & MySqlHelper.EscapeString(lk) & "', '" & MySqlHelper.EscapeString(lk) & "')")
            ' Language is spliced in unquoted, so it names a column; the display text is that
            ' column, or CODE_NAME when that column holds an empty string.
            Dim LKCom As String = "select BASE_CODE, if(" & Language & " = ''," & "CODE_NAME," & Language & "),LK_GRP_NAME from LK WHERE LK_GRP_NAME LIKE 'JEFE_ZONA' order by BASE_CODE"
            FillComboBox(cboJefeZona, BD.QueryView(LKCom), False, "")
            ' The combo is reloaded first, so setting Text can match and select the entry just
            ' inserted.
            cboJefeZona.Text = lk
        End If
    End Sub

    ''' <summary>
    ''' Re-centres the map on the coordinates stored for the current outlet, not on the values in
    ''' the text boxes.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim dtP As New DataTable
        Dim rowP As DataRow
        Dim Strsql As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dtP = BD.queryDataTable(Strsql)
        If dtP.Rows.Count > 0 Then
            rowP = dtP.Rows(0)
            Try
                ' PointLatLng takes latitude first, so LATY_NUM comes before LONX_NUM despite the
                ' SELECT order. A null or non-numeric value throws and is shown as a message, and
                ' the map does not move.
                myDORVANEXMap.Position = New GMap.NET.PointLatLng(Double.Parse(rowP("LATY_NUM")), Double.Parse(rowP("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub


    Private Sub InfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoToolStripMenuItem.Click
        Dim dtP As New DataTable
        ' A new station has ID 0 until it is saved, so there are no stored coordinates to look up.
        If myOutlID = 0 Then
            MsgBox("May need to save RO data. No ID associated with station...")
            Exit Sub
        End If
        Dim rowP As DataRow
        Dim Strsql As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dtP = BD.queryDataTable(Strsql)
        If dtP.Rows.Count > 0 Then
            rowP = dtP.Rows(0)
            Try
                With New frm_OSM_Map_info
                    .iniID(Double.Parse(rowP("LATY_NUM")), Double.Parse(rowP("LONX_NUM")))
                    .StartPosition = FormStartPosition.CenterParent
                    ' Opened modeless and owned by this form, centred on it.
                    .Show(Me)
                End With
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            MsgBox("No outlet number. May need to save RO data...")
        End If
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and attaches SetIsDirty to the change event of every
    ''' TextBox, ComboBox, ComboDORVANEX, CheckBox and RadioButton. Each call adds new handlers, so
    ''' calling it twice on the same container fires SetIsDirty twice per change, which only sets
    ''' the same flag again.
    ''' </summary>
    Private Sub AddDirtyEvent(ctrl As Control)
        For Each childCTRL As Control In ctrl.Controls
            If TypeOf childCTRL Is TextBox Then
                Dim tempTB As TextBox = DirectCast(childCTRL, TextBox)
                AddHandler tempTB.TextChanged, AddressOf SetIsDirty
            End If
            If TypeOf childCTRL Is ComboBox Then
                Dim tempCTRL As ComboBox = DirectCast(childCTRL, ComboBox)
                AddHandler tempCTRL.SelectedIndexChanged, AddressOf SetIsDirty
            End If

            If TypeOf childCTRL Is ComboDORVANEX Then
                Dim tempCTRL As ComboDORVANEX = DirectCast(childCTRL, ComboDORVANEX)
                AddHandler tempCTRL.SelectedIndexChanged, AddressOf SetIsDirty
            End If

            If TypeOf childCTRL Is CheckBox Then
                Dim tempCTRL As CheckBox = DirectCast(childCTRL, CheckBox)
                AddHandler tempCTRL.CheckedChanged, AddressOf SetIsDirty
            End If

            If TypeOf childCTRL Is RadioButton Then
                Dim tempCTRL As RadioButton = DirectCast(childCTRL, RadioButton)
                AddHandler tempCTRL.CheckedChanged, AddressOf SetIsDirty
            End If

            ' Recursing into any control with children reaches inputs nested in panels, group
            ' boxes and tab pages.
            If childCTRL.Controls.Count > 0 Then AddDirtyEvent(childCTRL)
        Next
    End Sub

    ''' <summary>
    ''' Only sets the flag and never clears it, so clearing is_Dirty is left to whatever saves or
    ''' reloads the data.
    ''' </summary>
    Private Sub SetIsDirty(sender As Object, e As EventArgs)
        is_Dirty = True
    End Sub

    Private Sub TS_BTN_LAYOUT_Click(sender As Object, e As EventArgs) Handles TS_BTN_LAYOUT.Click
        ' Page 0 is the layout tab. The two toolbar buttons swap colours so that only the selected
        ' one shows blue on AliceBlue.
        TabControl1.SelectedIndex = 0
        TS_BTN_LAYOUT.ForeColor = Color.Blue
        TS_BTN_LAYOUT.BackColor = Color.AliceBlue
        TS_btn_Ancillaries.BackColor = Color.White
        TS_btn_Ancillaries.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton2_Click_1(sender As Object, e As EventArgs) Handles TS_btn_Ancillaries.Click
        ' Page 1 is the ancillaries tab, with the same colour swap as the layout button.
        TabControl1.SelectedIndex = 1
        TS_BTN_LAYOUT.BackColor = Color.White
        TS_BTN_LAYOUT.ForeColor = Color.Black
        TS_btn_Ancillaries.BackColor = Color.AliceBlue
        TS_btn_Ancillaries.ForeColor = Color.Blue
    End Sub

    Private Sub TS_STREETVIEW_Click(sender As Object, e As EventArgs) Handles TS_STREETVIEW.Click
        Dim dtP As New DataTable
        Dim rowP As DataRow = Nothing
        If myOutlID = 0 Then
            MsgBox("May need to save RO data. No ID associated with station...")
            Exit Sub
        End If

        Dim Strsql As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dtP = BD.queryDataTable(Strsql)
        If dtP.Rows.Count > 0 Then
            rowP = dtP.Rows(0)
            Try

                With New NewStreet_View
                    .ini_(Double.Parse(rowP("LATY_NUM")), Double.Parse(rowP("LONX_NUM")), myOutlID)
                    ' The street view window is 90 pixels larger than this form in each dimension
                    ' and is placed 5 pixels to its right, aligned with its top.
                    .Width = Me.Width + 90
                    .Height = Me.Height + 90
                    .Show()
                    ' The position is set after Show because the default start position picks a
                    ' location when the form is first shown and would replace values set earlier.
                    .Top = Me.Top
                    .Left = Me.Left + Me.Width + 5
                End With
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub


    Private Sub frmLAGAS_2Tabs_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Any resize while not minimized snaps the form back to 794 by 683 pixels. Minimizing is
        ' excluded so the form can still minimize.
        If Me.WindowState <> FormWindowState.Minimized Then
            Me.Height = 683
            Me.Width = 794
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles butTemplateStore.Click
        ' Applies a template restricted to the "Store" area.
        applyTemplates("Store")
    End Sub
    ''' <summary>
    ''' Does nothing for an unsaved outlet. On OK, every TEMPLATE_ALTER row of the chosen template
    ''' with a non-empty SpecificValue becomes one assignment in a single UPDATE. For example, rows
    ''' (A, '1') and (B, '') for outlet 42 give "update OUTL set A='1' where OUTL_ID= 42".
    ''' </summary>
    Public Sub applyTemplates(area As String)
        If myOutlID = 0 Then
            MsgBox("New site has not beed saved." & vbCrLf & "Template cannot be applied...")
            Exit Sub
        End If
        Dim fm As New frmApplyTemplaresRO
        fm.Area_RO = area
        If fm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim dttemp As DataTable = BD.QueryView("Select * from TEMPLATE_ALTER where Template_Id= " & fm.TemplateID)
            Dim StrS As String = "update OUTL set "
            For I As Integer = 0 To dttemp.Rows.Count - 1
                If NZ(dttemp.Rows(I)("SpecificValue"), "") = "" Then
                    Continue For
                End If
                ' The field column is used as a column name without escaping; only the value is
                ' escaped and quoted.
                StrS = StrS & dttemp.Rows(I)("field") & "='" & MySqlHelper.EscapeString(CStr(dttemp.Rows(I)("SpecificValue"))) & "',"
            Next
            ' The trailing comma is removed here. When every value was empty no comma exists, no
            ' UPDATE is sent, and the form is still reloaded below.
            If StrS.EndsWith(",") Then
                StrS = StrS.ToString.Substring(0, StrS.Length - 1)
                StrS = StrS & " where OUTL_ID= " & myOutlID.ToString
                BD.QueryUpdate(StrS)
            End If
            Dim dtP As DataTable = BD.QueryView("SELECT * from OUTL Where OUTL_ID = " & myOutlID.ToString)
            If dtP.Rows.Count > 0 Then
                ' dt and dr are replaced before Fill_Form and Set_Error_Mesages run, so the form
                ' shows the row as now stored.
                dt = dtP
                dr = dt.Rows(0)
                Fill_Form()
                Set_Error_Mesages()
            End If
        End If
    End Sub

    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click
        ' Same template flow, restricted to the "Forecourt" area.
        applyTemplates("Forecourt")
    End Sub

    Private Sub btn_getaddr_Click(sender As Object, e As EventArgs) Handles btn_getaddr.Click
        Try


            ' The text box values are inserted into the query as typed. zoom=18 asks for
            ' building-level detail, and addressdetails=1 asks for the address broken into tagged
            ' parts.
            Dim strAPI As String = "https://nominatim.openstreetmap.org/reverse?format=jsonv2&lat=" & LATY_NUM.Text & "&lon=" & LONX_NUM.Text & "&zoom=18&addressdetails=1"
            Dim strJSON As String = Nothing
            Dim request As HttpWebRequest = WebRequest.Create(strAPI)
            request.UserAgent = ".NET Framework Test Client"
            Dim response As HttpWebResponse = request.GetResponse
            Dim reader As StreamReader = New StreamReader(response.GetResponseStream)
            strJSON = reader.ReadToEnd()
            reader.Close()
            response.Close()

            ' The reply has several top-level properties; wrapping it in one root object gives
            ' DeserializeXmlNode the single root element it needs.
            strJSON = "{ 'root': " & strJSON.ToString() & " }"


            Dim buildXMLDoc As XmlDocument = JsonConvert.DeserializeXmlNode(strJSON)
            Dim rootxml As XmlElement = buildXMLDoc.DocumentElement
            Dim nodeli As XmlNodeList = rootxml.GetElementsByTagName("display_name")
            Dim nodeTNlist As XmlNodeList = rootxml.GetElementsByTagName("address")
            ' The child elements of address keep the order of the reply and are read by position
            ' below.
            Dim node As XmlNodeList = nodeTNlist.Item(0).ChildNodes
            Dim iIndex As Integer = node.Count
            ' The branches below index node(0) to node(4) without a count check, so replies with
            ' fewer than five address parts leave every field unchanged.
            If iIndex < 5 Then
                Exit Sub
            End If
            TextBox80.Text = nodeli.Item(0).InnerText
            ' The outlet name is filled from the first address part only when that part is tagged
            ' amenity and the name box is empty.
            txtOUTLname.Text = If(node(0).Name.Length > 0 And node(0).Name = "amenity" And txtOUTLname.Text = "", node(0).InnerText, txtOUTLname.Text)
            ' Takes the first of the first six parts that is tagged municipality or whose text
            ' contains "(Municipio)", otherwise clears the box. For example, for parts road,
            ' suburb, city, municipality and state, node(3) is chosen. node(5) is tested only when
            ' a sixth part exists.
            If node(0).Name = "municipality" Or node(0).InnerText Like "*(Municipio)*" Then
                cboMUNICIPIO.Text = node(0).InnerText
            ElseIf node(1).Name = "municipality" Or node(1).InnerText Like "*(Municipio)*" Then
                cboMUNICIPIO.Text = node(1).InnerText
            ElseIf node(2).Name = "municipality" Or node(2).InnerText Like "*(Municipio)*" Then
                cboMUNICIPIO.Text = node(2).InnerText
            ElseIf node(3).Name = "municipality" Or node(3).InnerText Like "*(Municipio)*" Then
                cboMUNICIPIO.Text = node(3).InnerText
            ElseIf node(4).Name = "municipality" Or node(4).InnerText Like "*(Municipio)*" Then
                cboMUNICIPIO.Text = node(4).InnerText
            ElseIf node.Count > 5 AndAlso (node(5).Name = "municipality" Or node(5).InnerText Like "*(Municipio)*") Then
                cboMUNICIPIO.Text = node(5).InnerText
            Else
                cboMUNICIPIO.Text = ""
            End If

            ' Same first-match scan over the first six parts, for a neighborhood, hamlet, town or
            ' suburb tag.
            If node(0).Name = "neighborhood" Or node(0).Name = "hamlet" Or node(0).Name = "town" Or node(0).Name = "suburb" Then
                TextBox4.Text = node(0).InnerText
            ElseIf node(1).Name = "neighborhood" Or node(1).Name = "hamlet" Or node(1).Name = "town" Or node(1).Name = "suburb" Then
                TextBox4.Text = node(1).InnerText
            ElseIf node(2).Name = "neighborhood" Or node(2).Name = "hamlet" Or node(2).Name = "town" Or node(2).Name = "suburb" Then
                TextBox4.Text = node(2).InnerText
            ElseIf node(3).Name = "neighborhood" Or node(3).Name = "hamlet" Or node(3).Name = "town" Or node(3).Name = "suburb" Then
                TextBox4.Text = node(3).InnerText
            ElseIf node(4).Name = "neighborhood" Or node(4).Name = "hamlet" Or node(4).Name = "town" Or node(4).Name = "suburb" Then
                TextBox4.Text = node(4).InnerText

            ElseIf node.Count > 5 AndAlso (node(5).Name = "neighborhood" Or node(5).Name = "hamlet" Or node(5).Name = "town" Or node(5).Name = "suburb") Then
                TextBox4.Text = node(5).InnerText
            Else
                TextBox4.Text = ""
            End If

            ' Road and state are read only from fixed positions 1 and 3, upper-cased. If state
            ' arrives at position 4, cboDepto is cleared.
            TextBox2.Text = If(node(1).Name.Length > 0 And node(1).Name = "road", node(1).InnerText.ToUpper, "")
            cboDepto.Text = If(node(3).Name.Length > 0 And node(3).Name = "state", node(3).InnerText.ToUpper, "")
        Catch ex As Exception
            ' Network, parse and missing-element failures all end here; fields already set before
            ' the failure keep their new values.
            MsgBox(ex.Message & vbNewLine & "From: ")
        End Try


    End Sub
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TS_POI_PIC.Click
        With New FRM_View_POI_Image
            ' Passes the map's current centre, which may differ from the stored outlet
            ' coordinates, together with the map control itself.
            .iniID(myOutlID, myDORVANEXMap.Position.Lat, myDORVANEXMap.Position.Lng, myDORVANEXMap)
            .Show()
        End With
    End Sub

    Private Sub TS_btn_Find_OUTL_Click(sender As Object, e As EventArgs) Handles TS_btn_Find_OUTL.Click, ToolStripButton2.Click
        Dim findID As Integer
        ' Text that is not a positive integer is ignored and leaves the current outlet unchanged.
        If Integer.TryParse(TS_OUTL_ID.Text, findID) AndAlso findID > 0 Then
            myOutlID = findID
        Else
            Exit Sub
        End If

        Dim dtP As DataTable = BD.QueryView("SELECT * from OUTL Where OUTL_ID = " & myOutlID.ToString)
        If dtP.Rows.Count > 0 Then
            dt = dtP
            dr = dt.Rows(0)
            Fill_Form()
            Set_Error_Mesages()
            Try
                ' Unlike the reload in applyTemplates, this also re-centres the map on the loaded
                ' outlet.
                myDORVANEXMap.Position = New GMap.NET.PointLatLng(Double.Parse(dr("LATY_NUM")), Double.Parse(dr("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Exit Sub
        End If
        Dim currentForms As FormCollection = Application.OpenForms
        ' Iterates backwards because closing a form removes it from OpenForms, which would shift
        ' the indices still to be visited in a forward loop.
        For I As Short = currentForms.Count - 1 To 0 Step -1
            ' Windows are matched by their Name property. Each matching photo or street view
            ' window is closed and replaced with a new one for the outlet just loaded.
            If currentForms(I).Name = "MyPhotos1" Then
                currentForms(I).Close()
                With New MyPhotos1
                    .iniID(myOutlID, myDORVANEXMap)
                    .Show(Me)
                    ' The replacement photo window sits 2 pixels to the right of this form,
                    ' top-aligned and 750 pixels tall.
                    .Location = New Point(Me.Location.X + Me.Width + 2, Me.Location.Y)
                    .Height = 750
                End With
            ElseIf currentForms(I).Name = "StreetViewDORVANEX" Then
                currentForms(I).Close()
                With New frmStreetViewDORVANEX
                    ' Uses the coordinates from the freshly loaded dr, with the same size and
                    ' placement as the street view opened from the toolbar.
                    .ini_(Double.Parse(dr("LATY_NUM")), Double.Parse(dr("LONX_NUM")), myOutlID)
                    .Width = Me.Width + 90
                    .Height = Me.Height + 90
                    .Show()
                    .Top = Me.Top
                    .Left = Me.Left + Me.Width + 5
                End With
            End If
        Next

    End Sub

End Class
