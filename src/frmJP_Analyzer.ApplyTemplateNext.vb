' Fills form controls from a template DataRow and moves the form to the next outlet record.
' getDataTemplate reads one column, named by the control's Tag, into one control, and picks how to
' set it by the control's type. butDORVANEXNext_Click fetches the next OUTL row by ID and moves
' the map to it. It then stores that row in the shared dt and dr fields before calling Fill_Form
' and Set_Error_Mesages.
Imports System.ComponentModel.Design
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Chart
Imports System.Windows.Threading
Imports System.Drawing.Drawing2D
Imports Syncfusion.Data
Imports Syncfusion.DataSource.Extensions
Imports Syncfusion.DataSource
Imports System.Globalization.CultureInfo
Imports MySql.Data.Types
Imports GMap.NET.WindowsForms
Imports System.Data.SqlClient
Imports Syncfusion.XlsIO.XmlSerialization


Partial Public Class frmJP_Analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    Public Sub getDataTemplate(ByVal cntl As Windows.Forms.Control, ByVal Dr_template As DataRow)
        Try

            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                ' A null column selects value 0.
                combo.SelectedValue = IIf(IsDBNull(Dr_template.Item(combo.Tag)) = True, 0, Dr_template.Item(combo.Tag))
            ElseIf TypeOf cntl Is ComboBox Then
                comboBox_ = cntl
                comboBox_.Text = NZ(Dr_template.Item(comboBox_.Tag), 0)
            ElseIf TypeOf cntl Is TextBox Then
                ' An empty Tag or a bare "#" leaves the control untouched.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    ' A leading "#" is stripped to get the column name, so "#NAME" reads column
                    ' NAME; a null value keeps the current text.
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        If IsDBNull(Dr_template(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1))) = False Then
                            cntl.Text = Dr_template(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1))
                        End If
                    Else
                        ' A null value, or one that is blank after trimming, keeps the existing
                        ' text.
                        If IsDBNull(Dr_template.Item(cntl.Tag)) = Not True And NZ(Dr_template.Item(cntl.Tag), "").ToString.Trim.Length > 0 Then
                            cntl.Text = Dr_template.Item(cntl.Tag)
                        End If
                    End If
                End If


            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                ' Only the value 1 checks the box; null counts as 0 and unchecks it.
                If NZ(Dr_template.Item(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    ' Tags starting with "*" are skipped entirely.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Return
                    If NZ(Dr_template.Item(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If

            End If

        Catch ex As Exception
            ' Errors, such as a Tag naming no column, are shown with the Tag appended and are not
            ' rethrown.
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub


    Private Sub butDORVANEXNext_Click(sender As Object, e As EventArgs) Handles butDORVANEXNext.Click
        ' Takes the smallest OUTL_ID greater than the current one.
        Dim tb As DataTable = BD.QueryView("SELECT * from OUTL Where OUTL_ID> " & myOutlID.ToString & " order by OUTL_ID asc limit 1 ;")

        If tb.Rows.Count > 0 Then
            myOutlID = tb.Rows(0).Item("OUTL_ID")
            Try
                ' A parse failure is reported, but the record still advances.
                myDORVANEXMap.Position = New GMap.NET.PointLatLng(Double.Parse(tb.Rows(0).Item("LATY_NUM")), Double.Parse(tb.Rows(0).Item("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        Else
            ' When there is no higher ID, the form stays unchanged.
            Return
        End If
        Me.Text = "STORE ATRIBUTES - " & myOutlID.ToString

        ' dt and dr are set to the new row before Fill_Form and Set_Error_Mesages run.
        dt = tb
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()

    End Sub

End Class
