' Handles the Edit RO menu click by taking the outlet chosen in the outlets combo box and opening
' a form for it. Model, version_RO_FORM, Market_Name and _AppID decide which form opens. Each
' branch creates the form, passes the outlet id (most also pass DORVANEXMap) through iniID, then
' shows it.
Imports System.Net.Security
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports Microsoft.Web.WebView2
Imports ZALLALIA.Utilities
Imports Microsoft.Web.WebView2.Core
Imports System.Security.Cryptography

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub EditROToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditROToolStripMenuItem.Click
        Dim _outlID As Integer
        _outlID = cboOutlets.ComboBox.SelectedValue

        ' Only the LAGAS and JPCST models open a form; any other Model value makes the click do
        ' nothing.
        If Model = "LAGAS" Then
            If version_RO_FORM = 1 Then
                ' ToUpper makes the market name match regardless of case.
                If Market_Name.ToUpper = "DORTAVEX" Then
                    frmOpenForm = New frmGASluanda_Survey
                    frmOpenForm.iniID(_outlID, DORVANEXMap)
                    frmOpenForm.Show(Me)
                Else
                    frmOpenForm = New frmLA_GAS_SURVEY
                    frmOpenForm.iniID(_outlID, DORVANEXMap)
                    frmOpenForm.Show()
                End If
            ElseIf version_RO_FORM = 0 Then
                frmOpenForm = New frmLAGAS_2Tabs
                frmOpenForm.iniID(_outlID, DORVANEXMap)
                frmOpenForm.Show(Me)

            Else
                ' Any version other than 0 or 1 opens the one-page form, which gets only the
                ' outlet id and no map.
                frmOpenForm = New frmOnePAGER
                frmOpenForm.iniID(_outlID)
                frmOpenForm.Show(Me)
            End If
        ElseIf Model = "JPCST" Then
            ' The Planner app always gets the analyzer, whatever version_RO_FORM holds.
            If _AppID = Utilities.AppID.Planner Then
                frmOpenForm = New frmJP_Analyzer
                frmOpenForm.iniID(_outlID, DORVANEXMap)
                frmOpenForm.Show(Me)
            Else
                If version_RO_FORM = 2 Then
                    ' This form is kept in a local variable, so frmOpenForm does not refer to it.
                    Dim oc As New frmOnePAGER_JP
                    oc.iniID(_outlID)
                    oc.Show()
                ElseIf version_RO_FORM = 0 Then
                    frmOpenForm = New frmJP_Analyzer
                    frmOpenForm.iniID(_outlID, DORVANEXMap)
                    frmOpenForm.Show(Me)
                Else
                    Dim oc As New frmJP_Survey
                    oc.iniID(_outlID, DORVANEXMap)
                    oc.Show(Me)

                End If
            End If
        End If

    End Sub

End Class
