' Event handlers for an outlet-editing form. Three panel buttons switch a tab control's page and
' highlight the active button, and a borderless top panel drags the window. A toolbar lookup loads
' an outlet by ID, refills the form, moves the map, and reopens any photo or street-view window
' for the new outlet. The handlers share the form's myOutlID, dt/dr, is_Dirty and drag fields, so
' the lookup must set myOutlID and dr before the map and companion windows read them.
Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Imports GMap.NET.WindowsForms.Markers
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports MySql.Data.MySqlClient
Partial Public Class frmNewLAGAS_deprecated

    Inherits Syncfusion.Windows.Forms.MetroForm

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim Nuevo_Gerente As String
        Nuevo_Gerente = InputBox("Escriba el nombre del nuevo jefe de zona", "Insertar Jefe de zona")
        If Nuevo_Gerente Is "" Then Exit Sub
        ' The new code is the highest BASE_CODE in the JEFE_ZONA group plus one, so if the top
        ' existing code is 7 the new row gets 8.
        Dim code As Integer = NZ(BD.QueryView("select max(BASE_CODE) from LK where LK_GRP_NAME like 'JEFE_ZONA' ").Rows(0).Item(0), 0) + 1
        ' The escaped name is placed in CODE_NAME, English and Spanish, because the insert is
        ' built by string concatenation.
        Dim Nombre_Seguro As String = MySqlHelper.EscapeString(Nuevo_Gerente)
        BD.QueryInsert("insert into LK(`LK_GRP_NAME`, `BASE_CODE`, `CODE_NAME`, `English`, `Spanish`)VALUES ('JEFE_ZONA', " & code & ", '" & Nombre_Seguro & "', '" & Nombre_Seguro & "', '" & Nombre_Seguro & "')")
        Dim strcb As String = "select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK WHERE LK_GRP_NAME LIKE 'JEFE_ZONA' order by BASE_CODE"
        FillComboBox(cboJefeZona, BD.QueryView(strcb), False, "")
        cboJefeZona.Text = Nuevo_Gerente
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim dta As New DataTable
        Dim dra As DataRow
        ' Both map handlers read the coordinates fresh from OUTL for the current myOutlID, not
        ' from the loaded row dr.
        Dim strS As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dta = BD.queryDataTable(strS)
        If dta.Rows.Count > 0 Then
            dra = dta.Rows.Item(0)
            Try
                ' PointLatLng takes latitude first, so LATY_NUM goes before LONX_NUM. A null or
                ' non-numeric value makes Double.Parse throw, and the catch shows the message
                ' instead.
                myDORVANEXMap.Position = New PointLatLng(Double.Parse(dra.Item("LATY_NUM")), Double.Parse(dra.Item("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub InfoToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Walks the control tree recursively and hooks every editable control to SetIsDirty. Each call
    ''' adds handlers again, so a second call on the same container registers each control twice.
    ''' </summary>
    Private Sub AddDirtyEvent(ctrl As System.Windows.Forms.Control)
        'Each time the values change on controls we have to check that the record has changed
        For Each bx As Windows.Forms.Control In ctrl.Controls
            If TypeOf bx Is TextBox Then
                Dim txt = DirectCast(bx, TextBox)
                AddHandler txt.TextChanged, AddressOf SetIsDirty
            End If

            If TypeOf bx Is ComboBox Then
                Dim cb = DirectCast(bx, ComboBox)
                AddHandler cb.SelectedIndexChanged, AddressOf SetIsDirty
            End If
            If TypeOf bx Is ComboDORVANEX Then
                Dim cb = DirectCast(bx, ComboDORVANEX)
                AddHandler cb.SelectedIndexChanged, AddressOf SetIsDirty
            End If

            If TypeOf bx Is CheckBox Then
                Dim ck = DirectCast(bx, CheckBox)
                AddHandler ck.CheckedChanged, AddressOf SetIsDirty
            End If
            If TypeOf bx Is RadioButton Then
                Dim rd = DirectCast(bx, RadioButton)
                AddHandler rd.CheckedChanged, AddressOf SetIsDirty
            End If
            ' Recurses into containers such as panels and tab pages, so nested inputs are also
            ' tracked.
            If bx.Controls.Count > 0 Then Call AddDirtyEvent(bx)
        Next
    End Sub
    ''' <summary>
    ''' Any tracked change marks the record dirty. Nothing here clears the flag.
    ''' </summary>
    Private Sub SetIsDirty(sender As Object, e As EventArgs)
        is_Dirty = True
    End Sub
    Private Sub TS_STREETVIEW_Click(sender As Object, e As EventArgs) Handles TS_STREETVIEW.Click
        Dim dta As New DataTable
        Dim dra As DataRow = Nothing
        Dim strS As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dta = BD.queryDataTable(strS)
        If dta.Rows.Count > 0 Then
            dra = dta.Rows.Item(0)
            Try
                Dim mySW As New frmStreetViewDORVANEX
                mySW.ini_(Double.Parse(dra.Item("LATY_NUM")), Double.Parse(dra.Item("LONX_NUM")), myOutlID)
                ' The street-view window is 90 px larger than this form each way. Its position is
                ' set after Show, so it ends up top-aligned 5 px to the right of this form.
                mySW.Width = Me.Width + 90
                mySW.Height = Me.Height + 90
                mySW.Show()
                mySW.Top = Me.Top
                mySW.Left = Me.Left + Me.Width + 5
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Any resize other than minimizing snaps the form back to 865x794, so user resizing and
    ''' maximizing are undone.
    ''' </summary>
    Private Sub frmLAGAS_2Tabs_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Not WindowState = Windows.Forms.FormWindowState.Minimized Then
            Me.Height = 794
            Me.Width = 865
        End If
    End Sub

    ''' <summary>
    ''' The three buttons act as tabs for the control named Btn_CSTORE: Layout shows page 0,
    ''' Ancillaries page 1 and C-store page 2. The active button is blue on AliceBlue and the others
    ''' are black on white.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles BTN_LAYOUT.Click
        Btn_CSTORE.SelectedIndex = 0
        BTN_LAYOUT.ForeColor = Color.Blue
        BTN_LAYOUT.BackColor = Color.AliceBlue
        Btn_C_STORE.ForeColor = Color.Black
        Btn_C_STORE.BackColor = Color.White
        Btn_Ancillarries.ForeColor = Color.Black
        Btn_Ancillarries.BackColor = Color.White


    End Sub

    Private Sub Btn_C_STOR_Click(sender As Object, e As EventArgs) Handles Btn_C_STORE.Click
        Btn_CSTORE.SelectedIndex = 2
        BTN_LAYOUT.ForeColor = Color.Black
        BTN_LAYOUT.BackColor = Color.White
        Btn_C_STORE.ForeColor = Color.Blue
        Btn_C_STORE.BackColor = Color.AliceBlue
        Btn_Ancillarries.ForeColor = Color.Black
        Btn_Ancillarries.BackColor = Color.White

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Btn_Ancillarries.Click
        Btn_CSTORE.SelectedIndex = 1
        BTN_LAYOUT.ForeColor = Color.Black
        BTN_LAYOUT.BackColor = Color.White
        Btn_C_STORE.ForeColor = Color.Black
        Btn_C_STORE.BackColor = Color.White
        Btn_Ancillarries.ForeColor = Color.Blue
        Btn_Ancillarries.BackColor = Color.AliceBlue

    End Sub
    ''' <summary>
    ''' Stores the cursor's offset from the form origin so dragging keeps the same grab point. If
    ''' the cursor is at X 500 with Left 300, mousex is 200, and moving the cursor to 520 sets Left
    ''' to 320.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LeftTopPanel.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LeftTopPanel.MouseUp
        drag = False
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LeftTopPanel.MouseMove
        If drag Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Me.Close()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Me.WindowState = Windows.Forms.FormWindowState.Minimized

    End Sub

    Private Sub Create_TAC_Click(sender As Object, e As EventArgs) Handles Create_TAC.Click


        ' The flag is set before validation, so it stays True even when the type check fails or
        ' the dialog is cancelled.
        IS_THIS_A_TACTIC = True

        ' Index 0 is treated as no tactic type chosen.
        If Tipo_Tactica.SelectedIndex > 0 Then
            Me.Tipo_de_Tactica = Tipo_Tactica.SelectedIndex

            Dim mysavTac As New Save_Tac_Frm
            mysavTac.setOutl(myOutlID)
            mysavTac.ShowDialog()
            ' NB_Cancel_Early and Tactic_File_Name are read only after the modal dialog returns.
            If NB_Cancel_Early Then
                Exit Sub
            End If

            If Not Tactic_File_Name = "" Then
                ' The form closes only after the tactic is written and the tree refreshed; an
                ' empty name keeps the form open.
                Create_Alter_EDS()
                New_Tactic_File = False
                REFRES_TACTIC_TREE()
                Me.Close()
            Else
                MsgBox("Tactic name cannot be empty.")
            End If
        Else
            MsgBox("No indicó tipo de táctica.")
        End If
    End Sub

    Private Sub TS_btn_Find_OUTL_Click(sender As Object, e As EventArgs) Handles TS_btn_Find_OUTL.Click
        Dim idBuscado As Integer
        ' Only positive integers are accepted; anything else leaves the current outlet unchanged.
        If Integer.TryParse(TS_OUTL_ID.Text, idBuscado) AndAlso idBuscado > 0 Then
            myOutlID = TS_OUTL_ID.Text
        Else
            Exit Sub
        End If

        Dim dta As DataTable
        dta = BD.QueryView("SELECT * from OUTL Where OUTL_ID = " & myOutlID.ToString)
        ' dt and dr must be replaced before Fill_Form runs. An unknown ID exits here, so companion
        ' windows keep the previous outlet.
        If dta.Rows.Count > 0 Then
            dt = dta
            dr = dt.Rows(0)
            Call Fill_Form()
            Call Set_Error_Mesages()
            Try
                myDORVANEXMap.Position = New PointLatLng(Double.Parse(dr("LATY_NUM")), Double.Parse(dr("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Exit Sub
        End If

        ' The open forms are copied into an array first, because closing forms while looping over
        ' the live collection would change it. Forms opened inside the loop are not in the
        ' snapshot.
        Dim Forms As FormCollection = Application.OpenForms
        Dim Abiertos(Forms.Count - 1) As System.Windows.Forms.Form
        CType(Forms, System.Collections.ICollection).CopyTo(Abiertos, 0)
        For i As Int16 = 0 To Abiertos.Length - 1
            ' A photo or street-view window already open is closed and recreated for the new
            ' outlet ID, docked to the right of this form.
            If Abiertos(i).Name = "MyPhotos1" Then
                Abiertos(i).Close()
                Dim MyPhts As New MyPhotos1
                MyPhts.iniID(myOutlID, myDORVANEXMap)
                MyPhts.Show(Me)
                MyPhts.Location = New Point(Me.Location.X + Me.Width + 2, Me.Location.Y)
                MyPhts.Height = 704
            ElseIf Abiertos(i).Name = "StreetViewDORVANEX" Then
                Abiertos(i).Close()
                Dim mySW As New frmStreetViewDORVANEX
                mySW.ini_(Double.Parse(dr.Item("LATY_NUM")), Double.Parse(dr.Item("LONX_NUM")), myOutlID)
                mySW.Width = Me.Width + 90
                mySW.Height = Me.Height + 90
                mySW.Show()
                mySW.Top = Me.Top
                mySW.Left = Me.Left + Me.Width + 5
            End If
        Next
    End Sub

End Class
