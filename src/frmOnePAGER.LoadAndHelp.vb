' Prepares the form before it is shown: set_is_a_Tactic and iniID store the IDs that the Load
' handler then uses to query OUTL_TAC or OUTL. Load picks a logo by app ID, chooses lookup names
' by Version1, fills dt/dr and dt2/dr2, loads the lookup table, calls Fill_Form, translates Panel1
' captions and hides controls based on PRODS and country. The logo bitmap opened at load is
' disposed when the form closes. Apply_help_to_controls walks Panel1 and its GroupBoxes,
' translating captions and attaching help strings keyed from each control's Tag.
Imports System.Drawing.Printing

Partial Public Class frmOnePAGER
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Must run before Load so the tactic branch queries OUTL_TAC; nothing in this file sets the
    ''' flag back to False.
    ''' </summary>
    Public Sub set_is_a_Tactic(tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub

    Public Sub iniID(ID As Integer)
        myOutlID = ID
    End Sub

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If _AppID = Utilities.AppID.Planner Then
            Me.PictureBox2.Image = TryCast(Bitmap.FromFile(Logos_Dir + "Planner.jpg"), Bitmap)
        ElseIf _AppID = Utilities.AppID.Analyzer Then
            Me.PictureBox2.Image = TryCast(Bitmap.FromFile(Logos_Dir + "Analyzer.jpg"), Bitmap)
        Else
            Me.PictureBox2.Image = TryCast(Bitmap.FromFile(Logos_Dir + "DORVANEXLogo.jpg"), Bitmap)
        End If


        ' Both branches use the same FORECOURT_LAYOUT lookup; only the operation-type and island
        ' lookups differ by Version1.
        If Version1 > 1 Then
            combobcg1.LookUp = "TYPE_OF_OPERATION"
            combobcg23.LookUp = "Disposicion_Islas1"
            combobcg14.LookUp = "FORECOURT_LAYOUT"
        Else
            combobcg1.LookUp = "TYPE_OF_OPERATION2"
            combobcg23.LookUp = "Disposicion_Islas2"
            combobcg14.LookUp = "FORECOURT_LAYOUT"

        End If
        ' Margins are in hundredths of an inch, so each side gets 0.1 inch, in portrait.
        Dim oPageMargins As New Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = oPageMargins
        PrintDocument1.DefaultPageSettings.Landscape = False
        Form_Header.Text = Translated_Str("Atributos de la Estación") & ": " & myOutlID

        If IS_THIS_A_TACTIC Then

            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")
            ' When the tactic row's TAC_TYpe is 2, dr2 comes from the base OUTL row, falling back
            ' to the tactic table when OUTL has no such row.
            If BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0)(0) = 2 Then
                dt2 = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")

                If dt2.Rows.Count = 0 Then
                    dt2 = dt
                End If

            Else
                dt2 = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            End If

        Else
            ' For a plain outlet, dt and dt2 are the same table, so dr and dr2 refer to the same
            ' row.
            dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            dt2 = dt
        End If
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        ' The column named by Language is used unless it is empty, then CODE_NAME; e.g. Language
        ' "EN" yields if(EN = '', CODE_NAME, EN).
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = ''," & "CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")


        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        Fill_Form()
        ' Only direct children of Panel1 are translated here; a failed translation shows a message
        ' box and the loop continues.
        For Each ctrl In Panel1.Controls
            If TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then
                Try
                    ctrl.Text = Translated_Str(ctrl.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Next


        ' When MODELED for Ref_Prod 4 is 0, this whole group of inputs and labels is hidden.
        If BD.QueryView("select MODELED from PRODS where Ref_Prod = 4 ").Rows(0)(0) = 0 Then
            Label18.Visible = False
            TextBox12.Visible = False
            TextBox11.Visible = False
            Label100.Visible = False
            combobcg22.Visible = False
            TextBox66.Visible = False
            ComboDORVANEX15.Visible = False
            Label70.Visible = False
            Label38.Visible = False
            Label35.Visible = False
            TextBox47.Visible = False
            TextBox44.Visible = False
            TextBox46.Visible = False
            TextBox45.Visible = False
            TextBox43.Visible = False
            CheckBox18.Visible = False
            Label22.Visible = False
            TextBox85.Visible = False
            Label101.Visible = False
            combobcg23.Visible = False
            Label99.Visible = False
            TextBox82.Visible = False
            TextBox81.Visible = False
        End If
        ' ToUpper makes the country match case-insensitive.
        If Country_name.ToUpper = "MEXICO" Then
            combobcg19.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Bitmap.FromFile keeps the logo file open, so disposing the image here releases it.
    ''' </summary>
    Private Sub Release_Logo_Image(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Me.PictureBox2.Image IsNot Nothing Then
            Me.PictureBox2.Image.Dispose()
            Me.PictureBox2.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Goes only one level deep: a GroupBox's children are handled, but a GroupBox nested inside
    ''' another GroupBox is not searched.
    ''' </summary>
    Private Sub Apply_help_to_controls()
        For Each cntl In Panel1.Controls
            If TypeName(cntl) = "GroupBox" Then
                For Each des As Control In cntl.Controls

                    If TypeName(des) = "Label" Or TypeName(des) = "Button" Or TypeName(des) = "CheckBox" Then
                        Try
                            des.Text = Translated_Str(des.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                    If TypeName(des) = "RadioButtonDORVANEX" Then
                        Dim k As RadioButtonDORVANEX
                        k = des
                        ' The help key is BCGfield followed by the Tag with "#" and "$" removed;
                        ' BCGfield "F" and Tag "#X$" give "FX".
                        HelpProvider1.SetHelpString(des, Help_Str(k.BCGfield & k.Tag.ToString.Replace("#", "").Replace("$", "")))
                        HelpProvider1.SetShowHelp(des, True)
                    ElseIf TypeName(des) <> "Label" Then
                        ' Any other non-Label control without a Tag gets no help string; Labels
                        ' never get one.
                        If des.Tag Is Nothing Then Continue For
                        HelpProvider1.SetHelpString(des, Help_Str(des.Tag.ToString.Replace("#", "").Replace("$", "")))
                        HelpProvider1.SetShowHelp(des, True)

                    End If

                Next
            Else
                If TypeName(cntl) = "Label" Or TypeName(cntl) = "Button" Or TypeName(cntl) = "CheckBox" Then
                    Try
                        cntl.Text = Translated_Str(cntl.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
                ' Top-level controls follow the same rules as GroupBox children: translate
                ' captions, then attach help from the Tag.
                If TypeName(cntl) = "RadioButtonDORVANEX" Then
                    Dim k As RadioButtonDORVANEX
                    k = cntl
                    HelpProvider1.SetHelpString(cntl, Help_Str(k.BCGfield & k.Tag.ToString.Replace("#", "").Replace("$", "")))
                    HelpProvider1.SetShowHelp(cntl, True)

                ElseIf TypeName(cntl) <> "Label" Then
                    If cntl.Tag Is Nothing Then Continue For
                    HelpProvider1.SetHelpString(cntl, Help_Str(cntl.Tag.ToString.Replace("#", "").Replace("$", "")))
                    HelpProvider1.SetShowHelp(cntl, True)
                End If
            End If
        Next

    End Sub

End Class
