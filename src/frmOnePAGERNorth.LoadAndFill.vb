' Sets up and fills an outlet-attributes form. The caller first runs iniID with an outlet ID or
' INI_ with new-record coordinates, storing the map control either way, because the Load handler
' reads those fields. Load sets the navigation buttons and print settings, then fills the lookup
' table and the brand and region combo boxes from the database. It then either clears the form and
' proposes a new OUTL_ID, or loads the OUTL row for myOutlID into dt and dr and lets Fill_Form
' copy it into the controls. Last, it translates the captions on every tab page.
Imports GMap
Imports GMap.NET.WindowsForms

Partial Public Class frmOnePAGERNorth
    Inherits System.Windows.Forms.Form

#Region "Properties-iniID-Function Initializr"
    ''' <summary>
    ''' Keeps the ID and the map (Centre map moves it). Call this before the form loads so that Load
    ''' reads the right outlet.
    ''' </summary>
    Public Sub iniID(ByVal Id As Double, ByVal mymap As GMapControl)
        myOutlID = Id
        _myDORVANEXMap = mymap
    End Sub
    ''' <summary>
    ''' Used for a new outlet instead of iniID. It must also run before Load, because Load branches
    ''' on NEW_RECORD and the coordinates are stored for later use.
    ''' </summary>
    Public Sub INI_(ByVal newR As Boolean, ByVal lat As Single, ByVal lon As Single, ByVal mymap As GMapControl)
        NEW_RECORD = newR
        newLatitud = lat
        newLongitud = lon
        _myDORVANEXMap = mymap
    End Sub


#End Region

#Region "LOAD"
    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StartPosition = FormStartPosition.CenterParent

        'PARA EL NAVEGADOR
        If ApplicationEmpresaUser = "DORVANEX" Then
            ' The navigation buttons and the Info menu are shown only when ApplicationEmpresaUser
            ' is "DORVANEX".
            butDORVANEXNext.Visible = True
            butDORVANEXPrevious.Visible = True
            InfoToolStripMenuItem.Visible = True
        Else
            butDORVANEXNext.Visible = False
            butDORVANEXPrevious.Visible = False
            InfoToolStripMenuItem.Visible = False
        End If

        ' Margins are in hundredths of an inch, so each side is a tenth of an inch. Pages print in
        ' portrait.
        Dim customMargin As New System.Drawing.Printing.Margins(10, 10, 10, 10)
        Me.PrintDocument1.DefaultPageSettings.Margins = customMargin
        Me.PrintDocument1.DefaultPageSettings.Landscape = False

        ' Fill DORVANEX combolists
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, " & ' 0
                                "if(" & Language & " = '',CODE_NAME," & Language & ")," & ' 1
                                "LK_GRP_NAME" & ' 2
                                " from LK order by BASE_CODE")

        ' Each query returns one distinct, non-null, sorted value per row and selects it twice, so
        ' the table has two identical columns.
        FillComboBox(cboGASBrand, BD.QueryView("select distinct P1_BR_NAME,P1_BR_NAME from OUTL where P1_BR_NAME is not null order by P1_BR_NAME"), True, "")
        FillComboBox(cboCVSBrand, BD.QueryView("select distinct P3_BR_NAME,P3_BR_NAME from OUTL where P3_BR_NAME is not null order by P3_BR_NAME"), True, "")
        FillComboBox(cbRegion, BD.QueryView("select distinct REGION,REGION from OUTL where REGION is not null order by REGION"), True, "")

        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        If NEW_RECORD Then
            Me.Form_Header.Text = "New Outlet Characteristics"
            Clear_Form()
            Me.Text = "Atributos: New"
            NEW_RECORD = True
            ' Proposes the highest existing OUTL_ID plus one, e.g. a maximum of 1041 gives 1042.
            ' On an empty OUTL max() returns NULL, which is taken as 0.
            txtOUTL_ID.Text = (Convert.ToUInt32(Class1.NZ(BD.QueryView("select max(outl_ID) from OUTL").Rows(0).Item(0), 0)) + 1).ToString
        Else
            Me.Form_Header.Text = "Outlet Characteristics - " & myOutlID.ToString
            ' myOutlID is put into the SQL as text. If no OUTL row matches, Rows(0) throws and
            ' Fill_Form is never reached.
            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            dr = dt.Rows(0)
            Fill_Form()
            Set_Error_Mesages()
        End If

        ' TRANSLATION
        For i As Integer = 0 To TabControl1.TabPages.Count - 1
            ' Only controls placed directly on a tab page, or one GroupBox deep, are translated.
            ' Controls nested further keep their designer text. If one caption fails, a message
            ' box appears and the loop moves on to the next control.
            For Each item In TabControl1.TabPages(i).Controls
                If TypeName(item) = "GroupBox" Then
                    For Each item3 In item.Controls()
                        If TypeName(item3) = "Label" Or
                            TypeName(item3) = "Button" Or
                            TypeName(item3) = "CheckBox" Then
                            Try
                                item3.Text = Translated_Str(item3.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                    Next
                Else
                    If TypeName(item) = "Label" Or
                        TypeName(item) = "Button" Or
                        TypeName(item) = "CheckBox" Then
                        Try
                            item.Text = Translated_Str(item.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End If
            Next
        Next
        ' The window title is translated last, after either branch has set it.
        Me.Text = Translated_Str(Me.Text)
    End Sub


    ''' <summary>
    ''' Needs dr to hold the current OUTL row. It walks the same two control levels as the
    ''' translation loop and hands each control to getData.
    ''' </summary>
    Private Sub Fill_Form()
            For i As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each item In TabControl1.TabPages(i).Controls
                    If TypeName(item) = "GroupBox" Then
                        For Each item3 In item.Controls()
                            getData(item3)
                        Next
                    Else
                    getData(item)
                    End If
                Next
            Next
        ' This title overwrites the one set in Load's existing-record branch, and Load translates
        ' it right after this method returns.
        Me.Text = "Atributos OUTL: " & dr("OUTL_ID") & " / " & dr("Outl_Name")

    End Sub

#End Region

End Class
