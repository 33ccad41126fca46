' Loads one record into the form's controls and marks every field where a second record holds a
' different value. Each control's Tag names the column it shows: values are read from dr, and when
' dr2 differs the control turns Chocolate and its tooltip shows the dr2 value. The group boxes in
' Panel1 are walked control by control, and each type is handled in its own way. txtBox_Comments
' then follows the same text-box rules on its own. Both dr and dr2 must be set before the call;
' otherwise a message box appears and nothing is filled, though the two brand lists are still
' loaded first.
Imports System.Data.OleDb
Imports System.Globalization
Imports Syncfusion.Windows.Forms.Notification
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Tools
Imports System.Drawing.Printing
Imports Syncfusion.Grouping
Imports Syncfusion.ComponentModel
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.GroupHelperClasses
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET
Imports Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl
Imports ZedGraph
Imports System.Security.Principal
Imports System.IO.Compression
Imports System.Math
Imports Syncfusion.XlsIO
Imports Geometry1 = GMap.NET.Geometry
Imports Syncfusion.XlsIO.Implementation
Imports Syncfusion.XlsIO.Implementation.Charts
Imports Syncfusion.XlsIO.Implementation.Chart_Classes
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Text
Imports LocationRatingComputer
Imports Newtonsoft.Json
Imports GoogleDirections


Partial Public Class frmOnePAGER_JP
    Inherits Syncfusion.Windows.Forms.MetroForm


    Private Sub Fill_Form()

        ' The brand lists are filled before dr and dr2 are checked, so they load even when no
        ' record is available to show.
        FillComboBox(Me.cboCVSBrand, BD.QueryView("select distinct P1_BR_NAME,P1_BR_NAME from OUTL where P1_BR_NAME is not null order by P1_BR_NAME"), True, "")

        FillComboBox(Me.cboEX_KANJI_BRAND, BD.QueryView("select Distinct EX_KANJI_BRAND,EX_KANJI_BRAND from OUTL Order by EX_KANJI_BRAND;"), True, "")

        ' If either record is missing, the method stops here and every field keeps whatever it
        ' showed before.
        If dr Is Nothing Then
            MsgBox("no exist")
        Else
            If dr2 Is Nothing Then
                MsgBox("no exist")
            Else
                For Each oGroupBox As GroupBox In Me.Panel1.Controls

                    For Each oControl As Control In oGroupBox.Controls

                        ' ComboDORVANEX is tested before ComboBox, so a control of that type never
                        ' reaches the plain ComboBox branch.
                        If TypeOf (oControl) Is ComboDORVANEX Then
                            Me.comboBCGa = CType(oControl, ComboDORVANEX)

                            ' In Visual Basic, a Tag of Nothing compares equal to "", so a lookup
                            ' combo with no Tag is skipped entirely.
                            If Not Me.comboBCGa.Tag = "" Then

                                If comboBCGa.DataSource Is Nothing Then
                                Else
                                    comboBCGa.DataSource.Clear()
                                End If
                                ' This resolves to the shared default view of tabComboDORVANEX, so
                                ' each lookup combo replaces the filter left by the previous one;
                                ' ToTable then copies the matching rows into a new table for this
                                ' combo alone.
                                Dim oDataView As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView

                                oDataView.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"

                                ' If no lookup group matches, the combo keeps no list, and only
                                ' the SelectedValue assignment below applies.
                                If oDataView.Count > 0 Then

                                    FillComboBox(Me.comboBCGa, oDataView.ToTable, False, "")

                                    If Not Me.comboBCGa.Tag = "" Then
                                        Me.comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                                    End If
                                End If

                                ' A null column is shown as value 0 rather than as no selection.
                                Me.comboBCGa.SelectedValue = IIf(IsDBNull(dr(Me.comboBCGa.Tag)), 0, dr(Me.comboBCGa.Tag))

                                comboBCGa.ForeColor = Color.Black

                                '' begin of ToolTip

                                If NZ(dr(comboBCGa.Tag), 0) <> NZ(dr2(comboBCGa.Tag), 0) Then

                                    If IsDBNull(dr2(comboBCGa.Tag)) Then
                                        ToolTip1.SetToolTip(Me.comboBCGa, "NULL")
                                    Else
                                        ' The combo is briefly set to the dr2 value only so that
                                        ' its display Text can be read for the tooltip. The dr
                                        ' value is restored below.
                                        Me.comboBCGa.SelectedValue = dr2(comboBCGa.Tag)
                                        ToolTip1.SetToolTip(Me.comboBCGa, comboBCGa.Text)

                                    End If
                                    If Not IsDBNull(dr2(comboBCGa.Tag)) Then ToolTip1.SetToolTip(Me.comboBCGa, comboBCGa.Text)

                                    Me.comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                                    comboBCGa.ForeColor = Color.Chocolate
                                End If

                                '' end of ToolTip

                            End If

                        ElseIf TypeOf (oControl) Is ComboBox Then
                            combo = CType(oControl, ComboBox)
                            ' A plain combo shows the raw column text and does not match it
                            ' against its list values.
                            combo.Text = NZ(dr(combo.Tag), "")
                            combo.ForeColor = Color.Black

                            ' The values are compared as strings with "" for null, so null and an
                            ' empty string count as equal.
                            If NZ(dr(combo.Tag), "") <> NZ(dr2(combo.Tag), "") Then
                                ToolTip1.SetToolTip(combo, NZ(dr2(combo.Tag), ""))
                                combo.ForeColor = System.Drawing.Color.Chocolate

                            End If
                        ElseIf TypeOf (oControl) Is TextBox Then
                            oControl.ForeColor = Color.Black

                            ' A leading "#" marks a numeric column. The column name is the Tag
                            ' without that character, so "#AREA" reads column AREA.
                            If Strings.Left(oControl.Tag, 1) = "#" Then

                                If oControl.Tag.ToString.ToUpper = "#LATY_NUM" Or oControl.Tag.ToString.ToUpper = "#LONX_NUM" Then

                                    ' Latitude and longitude keep their decimals; formatting with
                                    ' N0 would turn 35.68 into "36".
                                    oControl.Text = NZ(dr(Strings.Right(oControl.Tag, Len(oControl.Tag) - 1)), 0)
                                Else
                                    ' Other numeric columns are parsed in the current culture and
                                    ' shown with group separators and no decimals. For example,
                                    ' 12345.6 becomes "12,346" under an English culture.
                                    Dim oTxt As Double = Double.Parse(NZ(dr(Strings.Right(oControl.Tag, Len(oControl.Tag) - 1)), 0))
                                    oControl.Text = oTxt.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)

                                End If

                                ' The comparison uses the raw column values, so two values that
                                ' display the same after rounding can still be marked as
                                ' different.
                                If NZ(dr(Strings.Right(oControl.Tag, Len(oControl.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(oControl.Tag, Len(oControl.Tag) - 1)), 0) Then
                                    ToolTip1.SetToolTip(oControl, NZ(dr2(Strings.Right(oControl.Tag, Len(oControl.Tag) - 1)), 0))
                                    oControl.ForeColor = Color.Chocolate
                                End If
                            Else
                                oControl.Text = NZ(dr(oControl.Tag), "")

                                If NZ(dr(oControl.Tag), "") <> NZ(dr2(oControl.Tag), "") Then
                                    ToolTip1.SetToolTip(oControl, NZ(dr2(oControl.Tag), ""))
                                    oControl.ForeColor = Color.Chocolate
                                End If
                            End If


                        ElseIf TypeOf (oControl) Is CheckBox Then

                            Me.myCheckbox = CType(oControl, CheckBox)
                            myCheckbox.ForeColor = Color.Black

                            ' Only a stored value of 1 checks the box. A null, a 0 or any other
                            ' number such as -1 leaves it unchecked.
                            If NZ(dr(myCheckbox.Tag), 0) = 1 Then myCheckbox.CheckState = CheckState.Checked Else myCheckbox.CheckState = CheckState.Unchecked
                            If NZ(dr(myCheckbox.Tag), 0) <> NZ(dr2(myCheckbox.Tag), 0) Then
                                ' The tooltip shows the dr2 value, or "" when that value is null.
                                Me.ToolTip1.SetToolTip(myCheckbox, NZ(dr2(oControl.Tag), ""))
                                myCheckbox.ForeColor = Color.Chocolate
                            End If

                        End If

                    Next

                Next

                txtBox_Comments.ForeColor = Color.Black

                ' txtBox_Comments applies the same "#" numeric and plain-text rules as the text
                ' boxes inside the group boxes.
                If Strings.Left(txtBox_Comments.Tag, 1) = "#" Then
                    If txtBox_Comments.Tag.ToString.ToUpper = "#LATY_NUM" Or txtBox_Comments.Tag.ToString.ToUpper = "#LONX_NUM" Then
                        txtBox_Comments.Text = NZ(dr(Strings.Right(txtBox_Comments.Tag, Len(txtBox_Comments.Tag) - 1)), 0)
                    Else
                        Dim oTxt As Double = Double.Parse(NZ(dr(Strings.Right(txtBox_Comments.Tag, Len(txtBox_Comments.Tag) - 1)), 0))

                        txtBox_Comments.Text = oTxt.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                    End If

                    If NZ(dr(Strings.Right(txtBox_Comments.Tag, Len(txtBox_Comments.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(txtBox_Comments.Tag, Len(txtBox_Comments.Tag) - 1)), 0) Then
                        ToolTip1.SetToolTip(txtBox_Comments, NZ(dr2(Strings.Right(txtBox_Comments.Tag, Len(txtBox_Comments.Tag) - 1)), 0))
                        txtBox_Comments.ForeColor = Color.Chocolate
                    End If
                Else
                    txtBox_Comments.Text = NZ(dr(txtBox_Comments.Tag), "")

                    If NZ(dr(txtBox_Comments.Tag), "") <> NZ(dr2(txtBox_Comments.Tag), "") Then
                        ToolTip1.SetToolTip(txtBox_Comments, NZ(dr2(txtBox_Comments.Tag), ""))
                        txtBox_Comments.ForeColor = Color.Chocolate
                    End If
                End If

                Me.Refresh()

                ' The form title names the record from dr, not the one used for comparison.
                Me.Text = "Attributes CVS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
            End If

        End If

    End Sub


End Class
