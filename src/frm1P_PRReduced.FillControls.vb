' Loads one form control from the values in dr and flags where dr2 holds a different value for the
' same column. The control's type decides how its value is read and shown. Tag usually names the
' column; radio buttons use BCGfield for the column and Tag for their own value. A differing
' control gets Chocolate text and a tooltip with the dr2 value. NZ maps nulls to a default, so
' null and 0 count as equal.
Option Explicit On

Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports System.Data.SqlClient
Imports DORVANEX_Dynamics.cDates
Imports DORVANEX_Dynamics.PublicVariables
Imports SharedFunctions.Utilities
Imports SharedFunctions.Honduras_Var
Imports SharedFunctions.clsDorvanexShared
Imports SharedFunctions.Class1
Imports SharedFunctions.ConstantsDORVANEX
Imports SharedFunctions.DataFrameFunctions
Imports SharedFunctions.clsDORVANEX
Imports Microsoft.Web.WebView2.Core
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms

Partial Public Class frm1P_PRReduced
    Inherits System.Windows.Forms.Form

    Sub fillControls(ByVal cntl1 As Object)
        If TypeOf (cntl1) Is ComboDORVANEX Then
            comboBCGa = CType(cntl1, ComboDORVANEX)

            ' Clearing the existing source before refilling keeps items from an earlier lookup
            ' group out of the list.
            If comboBCGa.DataSource Is Nothing Then
            Else
                comboBCGa.DataSource.Clear()
            End If

            Dim dView = tabComboDORVANEX.DefaultView.Table.DefaultView
            ' The combo's LookUp text is placed inside quotes in the filter; for example, LookUp
            ' "STATUS" gives [LK_GRP_NAME] = 'STATUS'.
            dView.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"

            If dView.Count > 0 Then
                FillComboBox(comboBCGa, dView.ToTable, False, "")
                '****  1-7-10 add IF line because existing data pulls up firt item if nothing assigned in database
                If comboBCGa.Tag <> "" Then
                    ' A null in dr selects value 0 rather than leaving the combo on the first item
                    ' that filling may have selected.
                    comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                End If
            End If
            If comboBCGa.Tag <> "" AndAlso NZ(dr(comboBCGa.Tag), 0) <> NZ(dr2(comboBCGa.Tag), 0) Then
                If IsDBNull(dr2(comboBCGa.Tag)) Then
                    ToolTip1.SetToolTip(comboBCGa, "NULL")
                Else
                    comboBCGa.SelectedValue = dr2(comboBCGa.Tag)
                    ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                End If

                If Not IsDBNull(dr2(comboBCGa.Tag)) Then ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                comboBCGa.ForeColor = Color.Chocolate
            End If

        ElseIf TypeOf (cntl1) Is ComboBox Then
            combo = CType(cntl1, ComboBox)
            combo.SelectedIndex = NZ(dr2(combo.Tag), 0)
            If NZ(dr(combo.Tag), 0) <> NZ(dr2(combo.Tag), 0) Then
                ToolTip1.SetToolTip(combo, combo.Text)
                combo.ForeColor = Color.Chocolate
            End If
            combo.SelectedIndex = NZ(dr(combo.Tag), 0)

        ElseIf TypeOf (cntl1) Is TextBox Then
            ' A leading "#" marks a numeric field, and the column name is the Tag without that
            ' character; for example, "#AREA_NUM" reads AREA_NUM.
            If Strings.Left(cntl1.Tag, 1) = "#" Then
                If cntl1.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl1.Tag.ToString.ToUpper = "#LONX_NUM" Then
                    ' These two columns keep six decimals instead of the whole-number format used
                    ' below.
                    cntl1.Text = DORVANEXRound(NZ(dr(Strings.Right(cntl1.Tag, Len(cntl1.Tag) - 1)), 0), 6)
                Else
                    Dim zz As Double = Double.Parse(NZ(dr(Strings.Right(cntl1.Tag, Len(cntl1.Tag) - 1)), 0))
                    If zz = 0 Then
                        ' Zero, and null through NZ, both show as a single space, so they look
                        ' blank.
                        cntl1.Text = " "
                    Else
                        ' N0 rounds and groups digits in the current culture; for example, 12345.6
                        ' shows as "12,346" under en-US.
                        cntl1.text = (zz.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat))
                    End If
                End If

                If NZ(dr(Strings.Right(cntl1.Tag, Len(cntl1.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(cntl1.Tag, Len(cntl1.Tag) - 1)), 0) Then
                    ToolTip1.SetToolTip(cntl1, NZ(dr2(Strings.Right(cntl1.Tag, Len(cntl1.Tag) - 1)), ""))
                    cntl1.ForeColor = Color.Chocolate
                End If
            Else
                ' A TextBox with an empty Tag is left untouched.
                If cntl1.tag <> "" Then
                    cntl1.Text = NZ(dr(cntl1.Tag), "")
                    If NZ(dr(cntl1.Tag), 0) <> NZ(dr2(cntl1.Tag), 0) Then
                        ToolTip1.SetToolTip(cntl1, NZ(dr2(cntl1.Tag), ""))
                        cntl1.ForeColor = Color.Chocolate
                    End If
                End If
            End If

        ElseIf TypeOf (cntl1) Is GroupBox Then
            For Each myy In cntl1.Controls
                If TypeOf (myy) Is RadioButtonDORVANEX Then
                    radioDORVANEX = CType(myy, RadioButtonDORVANEX)
                    radioDORVANEX = CType(myy, RadioButtonDORVANEX)
                    If radioDORVANEX.BCGfield.Length > 0 Then
                        ' A radio is checked when the column value equals its Tag; for example, 2
                        ' checks the radio tagged 2. Radios that do not match are not unchecked
                        ' here.
                        If NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then radioDORVANEX.Checked = True
                        If NZ(dr(radioDORVANEX.BCGfield), 0) <> NZ(dr2(radioDORVANEX.BCGfield), 0) Then
                            ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2(radioDORVANEX.BCGfield), "0"))
                            radioDORVANEX.ForeColor = Color.Chocolate
                        End If
                    End If
                End If
            Next
        ElseIf TypeOf (cntl1) Is CheckBox Then
            myCheckbox = CType(cntl1, CheckBox)
            ' Only a value of exactly 1 checks the box; null, 0 and any other value leave it
            ' unchecked.
            If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                myCheckbox.CheckState = CheckState.Checked
            Else
                myCheckbox.CheckState = CheckState.Unchecked
            End If
            If NZ(dr(myCheckbox.Tag), 0) <> NZ(dr2(myCheckbox.Tag), 0) Then
                ToolTip1.SetToolTip(myCheckbox, NZ(dr2(cntl1.Tag), ""))
                myCheckbox.ForeColor = Color.Chocolate
            End If
        End If

    End Sub
End Class
