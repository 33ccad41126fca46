' Handles ribbon and toolbar events on the main form: the demographics checkbox sets the
' text-display flag and, in Analyzer mode, shows or hides its related controls, a menu item opens
' a diagram print window, and a toolbar button populates price tactics while driving the status
' progress bar.
Imports System.Drawing.Drawing2D
Imports Syncfusion.XlsIO
Imports GMap.NET
Imports MySql.Data.MySqlClient
Imports System.IO
Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub LoadAreasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
    End Sub
  
    Private Sub ckbxDemographics_Click(sender As System.Object, e As System.EventArgs) Handles ckbxDemographics.Click
        ' The flag is only ever set to True here, never cleared.
        If My.Settings.DisplayTxtDemog = True Then Utilities.DisplayDemogText = True
        If Utilities._AppID = Utilities.AppID.Analyzer Then
            ' Only in Analyzer mode do these controls follow the checkbox.
            Me.ckbxMoveDemographic.Visible = Me.ckbxDemographics.Checked
            Me.tchNewDemographics.Visible = Me.ckbxDemographics.Checked
        End If
    End Sub

    Private Sub DemograhicsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
    End Sub

   
    Private Sub PgDiagramToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PgDiagramToolStripMenuItem.Click

        Dim objForm_Print As New frm_DiagramprintLATIN
        ' Passing Me makes this form the owner of the non-modal print window.
        objForm_Print.Show(Me)

    End Sub

    Private Sub LoadKMLToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub PopulatePriceTactics_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Pop_Tactics.Click
        Try
            PRICING_UTILS.Populate_Price_Tactics(TS_ProgressBar1)

        Catch ex As Exception
            MsgBox(ex.Message)
            ' Returning here means the success message appears only when population finished
            ' without an exception.
            Return
        End Try
        MsgBox("PriceTactics have been successfully populated...")
    End Sub

End Class
