Partial Public Class frmRO_JP_Planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer

    Dim ds As DataSet = New DataSet

    Dim NEW_RECORD As Boolean = True

    Public mycomboicon As New ComboIcon

    Dim TA_Button As New Button

    Dim IS_THIS_A_TACTIC As Boolean = False

    ''' <summary>
    ''' Shared, so every open planner window uses this same table, and its rows outlive any one
    ''' window.
    ''' </summary>
    Private Shared dt_ROData As New DataTable

    Dim myOutlID As Integer = 0

    Dim is_Dirty As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Metro Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs even when disposing is False, so the base form's cleanup always happens.
        MyBase.Dispose(disposing)
    End Sub

End Class
