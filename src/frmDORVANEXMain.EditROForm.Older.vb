' Opens an edit or survey window for the outlet selected in cboOutlets, choosing the window class
' from Model, version_RO_FORM, Market_Name and, for JPCST, _AppID. Each chosen window gets the
' record ID through iniID, most also get DORVANEXMap, and it is then shown modelessly.
Imports System.Math
Imports System.Data.OleDb
Imports Syncfusion.Windows.Forms
Imports ZALLALIA.RTN
Imports ZALLALIA.Utilities
Imports GMap.NET.WindowsForms

Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub EditROToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditROToolStripMenuItem.Click
        ' The selected outlet's value becomes the record ID given to whichever form opens below.
        Dim idrecord As Integer = cboOutlets.ComboBox.SelectedValue
        If Model = "LAGAS" Then
            ' For LAGAS, version 1 picks a form by market, 0 opens the two-tab form, and any other
            ' value opens the one-page form, which gets only the ID.
            If version_RO_FORM = 1 Then
                If Market_Name.ToUpper = "DORTAVEX" Then
                    frmOpenForm = New frmGASluanda_Survey
                    frmOpenForm.iniID(idrecord, DORVANEXMap)
                    frmOpenForm.Show(Me)

                Else
                    frmOpenForm = New frmLA_GAS_SURVEY
                    frmOpenForm.iniID(idrecord, DORVANEXMap)
                    ' Shown without an owner, unlike the other LAGAS forms.
                    frmOpenForm.Show()
                End If

            Else
                If version_RO_FORM = 0 Then
                    frmOpenForm = New frmLAGAS_2Tabs
                    frmOpenForm.iniID(idrecord, DORVANEXMap)
                    frmOpenForm.Show(Me)
                Else
                    frmOpenForm = New frmOnePAGER
                    frmOpenForm.iniID(idrecord)
                    frmOpenForm.Show(Me)
                End If

            End If
        Else

            ' Any Model other than LAGAS or JPCST opens nothing.
            If Model = "JPCST" Then
                ' Planners always get the analyzer, whatever version_RO_FORM is.
                If _AppID = Utilities.AppID.Planner Then
                    frmOpenForm = New frmJP_Analyzer
                    frmOpenForm.iniID(idrecord, DORVANEXMap)
                    frmOpenForm.Show(Me)
                Else

                    If version_RO_FORM = 2 Then
                        ' These survey forms are held in local variables, so frmOpenForm keeps
                        ' referring to whichever form was opened earlier.
                        Dim modSurvey As New frmOnePAGER_JP
                        modSurvey.iniID(idrecord)
                        modSurvey.Show()
                    Else
                        If version_RO_FORM = 0 Then
                            frmOpenForm = New frmJP_Analyzer
                            frmOpenForm.iniID(idrecord, DORVANEXMap)
                            frmOpenForm.Show(Me)
                        Else
                            Dim modSurvey As New frmJP_Survey
                            modSurvey.iniID(idrecord, DORVANEXMap)
                            modSurvey.Show(Me)
                        End If
                    End If
                End If

            End If
        End If
    End Sub
End Class
