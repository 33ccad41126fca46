' Sets up the station attributes survey form. Callers pass the outlet id and map control through
' iniID, and the new-record flag and coordinates through INI, before the form loads. On Load it
' hides the tab strip, sets print margins, loads the lookup and brand lists, and hides some fields
' when the country is Mexico. It then either clears the form for a new record or reads the OUTL
' row for the stored id and fills the form from it. Finally it translates the captions and the
' title.
Imports GMap.NET.WindowsForms
Imports System.Drawing.Printing
Partial Public Class frmLA_GAS_SURVEY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CInt and CType throw here if Id is not numeric or MyMap is not a GMapControl.
    ''' </summary>
    Public Sub iniID(Id As Object, MyMap As Object)
        myOutlID = CInt(Id)
        _myMap = CType(MyMap, GMapControl)
    End Sub

    ''' <summary>
    ''' ROForm_Load reads NEW_RECORD, so this must be called before the form is shown.
    ''' </summary>
    Public Sub INI(newR As Boolean, lat As Single, lon As Single)
        NEW_RECORD = newR
        newLatitud = lat
        newLongitud = lon
    End Sub

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A one-pixel item height collapses the tab headers, leaving the next and previous toolbar
        ' buttons visible.
        TabControl1.ItemSize = New Size(0, 1)

        TabPage1.Text = ""
        TabPage2.Text = ""
        TS_btn_Next.Visible = True
        TS_btn_Prev.Visible = True

        ComboDORVANEX1.DropDownStyle = ComboBoxStyle.DropDownList

        ' Margins are in hundredths of an inch, so 10 gives 0.1 inch on each side.
        Dim MyMargins As New Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = MyMargins
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' For each row, the second column falls back to CODE_NAME when the current language column
        ' is empty.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = ''," & "CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        FillComboBox(cboGASBrand, BD.QueryView("select distinct P1_BR_NAME,P1_BR_NAME from OUTL where P1_BR_NAME is not null order by P1_BR_NAME"), True, "")
        FillComboBox(cboCVSBrand, BD.QueryView("select distinct P3_BR_NAME,P3_BR_NAME from OUTL where P3_BR_NAME is not null order by P3_BR_NAME"), True, "")
        If Country_name.ToUpper = "MEXICO" Then
            Label7.Visible = False
            Label32.Visible = False

            Label22.Visible = False
            TextBox8.Visible = False
            TextBox21.Visible = False
            TextBox22.Visible = False
            TextBox23.Visible = False
            TextBox24.Visible = False
            TextBox25.Visible = False
            CheckBox15.Visible = False
            CheckBox18.Visible = False

            Label15.Visible = False
            Label14.Visible = False
            Label13.Visible = False
            TextBox36.Visible = False
            TextBox37.Visible = False
            TextBox38.Visible = False
            TextBox39.Visible = False
            TextBox40.Visible = False
            CheckBox8.Visible = False
            CheckBox46.Visible = False
            ComboBox1.Visible = False

        End If

        Language = "Spanish"

        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        If NEW_RECORD Then
            Me.Text = "Atributos de la Nueva Estación"
            Clear_Form()
            Me.Text = "Atributos de la Nueva Estación"
            NEW_RECORD = True
            txtOUTL_ID.Text = ""
        Else
            Me.Text = "Atributos de la Estación" & " - " & myOutlID.ToString
            ' dt.Rows(0) throws when no OUTL row matches myOutlID.
            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            dr = dt.Rows(0)
            Fill_Form()

            Set_Error_Mesages()

        End If

        ' Only controls placed directly on a page, or one level down inside a GroupBox, are
        ' translated. A failed translation shows its message, and the loop goes on.
        For i As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each ctrlLabel In TabControl1.TabPages(i).Controls
                If (TypeName(ctrlLabel) = "GroupBox") Then
                    For Each ctrlLabel2 In ctrlLabel.Controls
                        If TypeName(ctrlLabel2) = "Label" Or TypeName(ctrlLabel2) = "Button" Or TypeName(ctrlLabel2) = "CheckBox" Then
                            Try
                                ctrlLabel2.Text = Translated_Str(ctrlLabel2.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try

                        End If
                    Next
                Else
                    If TypeName(ctrlLabel) = "Label" Or TypeName(ctrlLabel) = "Button" Or TypeName(ctrlLabel) = "CheckBox" Then
                        Try
                            ctrlLabel.Text = Translated_Str(ctrlLabel.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End If
            Next
        Next

        ' The title is translated last, after either branch has set it.
        Me.Text = Translated_Str(Text)
    End Sub

End Class
