' Opens an outlet survey form and fills it from the OUTL table. Callers first pass the record id
' and map through iniID and the new-record flag and coordinates through INI, since the Load
' handler reads these values. Load fills the brand combo boxes, then either clears the form or
' reads the OUTL row into the shared dt/dr and lets Fill_Form push it into the controls. Finally
' it translates the captions of labels, buttons and checkboxes on every tab.
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports MySql.Data.MySqlClient
Imports GMap.NET.WindowsForms.Markers
Imports System.Drawing.Printing
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Grid
Imports Microsoft.Office.Interop
Imports Microsoft.Web.WebView2.Wpf
Imports Syncfusion.Grouping
Imports Syncfusion.WinForms.DataGrid.Enums
Imports Syncfusion.WinForms.DataGrid
Imports Syncfusion.WinForms.Input
Imports Syncfusion.WinForms.ListView

Partial Public Class frmGASluanda_Survey
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must run before the form loads, because ROForm_Load builds its OUTL query from myOutlID.
    ''' </summary>
    Public Sub iniID(Id, myMap)
        myOutlID = Id
        Me._mymap = myMap
    End Sub
    ''' <summary>
    ''' The Load handler picks between clearing the form and loading a row by reading NEW_RECORD.
    ''' </summary>
    Public Sub INI(newR As Boolean, lat As Single, lon As Single)
        NEW_RECORD = newR
        newLatitud = lat
        newLongitud = lon
    End Sub

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        butDORVANEXNext.Visible = True
        butDORVANEXPrevious.Visible = True

        Dim margins1 As New System.Drawing.Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = margins1
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' The current value of Language is used as a column name here; when that column is empty
        ' the row falls back to CODE_NAME.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        ' Lists the distinct non-null brand names, with each name selected twice as the two
        ' columns.
        FillComboBox(Me.cboGASBrand, BD.QueryView("select distinct P1_BR_NAME,P1_BR_NAME from OUTL where P1_BR_NAME is not null order by P1_BR_NAME"), True, "")
        FillComboBox(Me.cboCVSBrand, BD.QueryView("select distinct P3_BR_NAME,P3_BR_NAME from OUTL where P3_BR_NAME is not null order by P3_BR_NAME"), True, "")

        Language = "Spanish"

        Me.ToolTip1.RemoveAll()
        Me.ToolTip1.Active = True

        If NEW_RECORD Then
            Form_Header.Text = "Atributos de la Nueva Estación"
            Clear_Form()
            Me.Text = "Atributos: New"
            NEW_RECORD = True
            txtOUTL_ID.Text = ""
        Else
            Form_Header.Text = "Atributos de la Estación - " & myOutlID.ToString
            ' The id is concatenated straight into the SQL text, and Rows(0) throws when no row
            ' matches.
            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            dr = dt.Rows(0)
            Fill_Form()
            Set_Error_Mesages()
        End If

        ' Only direct tab children and controls one group box deep are visited; a failed
        ' translation shows a message box and the loop goes on.
        For i As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each ctrl In TabControl1.TabPages(i).Controls
                If TypeName(ctrl) = "GroupBox" Then
                    For Each ctrl2 In ctrl.Controls
                        If TypeName(ctrl2) = "Label" Or TypeName(ctrl2) = "Button" Or TypeName(ctrl2) = "CheckBox" Then
                            Try
                                ctrl2.Text = Translated_Str(ctrl2.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                    Next
                Else
                    If TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then
                        Try
                            ctrl.Text = Translated_Str(ctrl.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End If
            Next
        Next
        Me.Text = Translated_Str(Me.Text)

    End Sub


    ''' <summary>
    ''' Needs dr to be set first, and uses the same one-group-box-deep walk as the translation loop.
    ''' </summary>
    Private Sub Fill_Form()
        For i As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each ctrl In TabControl1.TabPages(i).Controls
                If TypeName(ctrl) = "GroupBox" Then
                    For Each ctrl2 In ctrl.Controls
                        getData(ctrl2)
                    Next
                Else
                    getData(ctrl)
                End If
            Next
        Next
        ' Set only after every control has been filled.
        cargoUnavez = True
        Me.Text = "Atributos OUTL: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")
    End Sub

End Class
