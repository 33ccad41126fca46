' Opens an outlet-editing form for the outlet selected in the outlets combo box, chosen by Model,
' the application mode and version_RO_FORM. Each branch creates its form, passes the outlet ID
' (and, for most forms, DORVANEXMap) through iniID, then shows it. Most branches keep the form in
' the shared frmOpenForm field, while the JP one-pager and JP survey forms live only in local
' variables.
Imports System.Convert

Imports System.Xml.Serialization
Imports System.Data.SqlTypes
Imports System.Security.Permissions
Imports System.Drawing.Printing
Imports System.Drawing.Imaging

Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.XlsIO
Imports Syncfusion.Drawing

Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips

Imports System.Data.SqlClient

Imports MySql.Data.MySqlClient
Imports MySql.Data.MySqlClient.MySqlBulkLoader

Imports System.Data.OleDb


Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub EditROToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditROToolStripMenuItem.Click

        Dim outlet_ID As Integer = cboOutlets.ComboBox.SelectedValue


        ' Any Model other than "LAGAS" or "JPCST" opens no form.
        If Model = "LAGAS" Then

            If version_RO_FORM = 1 Then '------- LAGAS POPUP FORM



                ' Upper-casing Market_Name lets any casing of the name match.
                If Market_Name.ToUpper = "DORTAVEX" Then ' OUTLIER WAS CHANGE FOR DORTAVEX
                    frmOpenForm = New frmGASluanda_Survey
                    frmOpenForm.iniID(outlet_ID, DORVANEXMap)
                    ' Only this survey form is shown with this form as owner; the other survey
                    ' form opens unowned.
                    frmOpenForm.Show(Me)
                Else
                    frmOpenForm = New frmLA_GAS_SURVEY
                    frmOpenForm.iniID(outlet_ID, DORVANEXMap)
                    frmOpenForm.Show()
                End If


            ElseIf version_RO_FORM = 0 Then '------- LAGAS STANDARD FORM 0 = TESTING VERSION

                frmOpenForm = New frmLAGAS_2Tabs
                frmOpenForm.iniID(outlet_ID, DORVANEXMap)
                frmOpenForm.Show(Me)

            Else     '------- LAGAS ONE PAGER FORM '

                ' Any version_RO_FORM other than 0 or 1 lands here, and this form receives only
                ' the outlet ID, no map.
                frmOpenForm = New frmOnePAGER
                frmOpenForm.iniID(outlet_ID)
                frmOpenForm.Show(Me)

            End If

        ElseIf Model = "JPCST" Then


            ' In Planner mode the analyzer opens whatever version_RO_FORM holds.
            If _AppID = Utilities.AppID.Planner Then

                frmOpenForm = New frmJP_Analyzer
                frmOpenForm.iniID(outlet_ID, DORVANEXMap)
                frmOpenForm.Show(Me)

            Else

                If version_RO_FORM = 2 Then ' JP ONE PAGER

                    ' Kept in a local, so frmOpenForm still refers to whichever form it held
                    ' before.
                    Dim FRM As New frmOnePAGER_JP
                    FRM.iniID(outlet_ID)

                    FRM.Show()

                ElseIf version_RO_FORM = 0 Then


                    frmOpenForm = New frmJP_Analyzer
                    frmOpenForm.iniID(outlet_ID, DORVANEXMap)
                    frmOpenForm.Show(Me)

                Else

                    ' Reached for any version_RO_FORM other than 0 or 2.
                    Dim FRM_TEST As New frmJP_Survey
                    FRM_TEST.iniID((outlet_ID), DORVANEXMap)
                    FRM_TEST.Show(Me)

                End If


            End If

        End If


    End Sub


End Class
