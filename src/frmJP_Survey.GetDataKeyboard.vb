
' Loads values from dr into form controls, choosing how to read and show each value by the
' control's type and by a prefix character on its Tag, which otherwise names the column. getData
' is called once per control, and the first time it fills a text box it also wires a mouse click
' handler, unless cargoUnavez is set. Those handlers open a modal on-screen keyboard, a text one
' or a numeric one, and copy its result back into the clicked text box when the dialog returns OK.
Imports System.Math
Imports System.Collections.Generic
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers


Partial Public Class frmJP_Survey
    Inherits System.Windows.Forms.Form


    Public Sub getData(ByVal cntl As Control)
        Try
            Dim mydrv As DataView

            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                If combo.DataSource Is Nothing Then

                Else
                    combo.DataSource.Clear()
                End If
                ' The filter is set on the table's shared default view, so it stays in place after
                ' this call; ToTable then copies only the rows for this combo's LookUp group.
                mydrv = tabComboDORVANEX.DefaultView.Table.DefaultView
                mydrv.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                If mydrv.Count > 0 Then

                    Call Utilities.FillComboBox(combo, mydrv.ToTable(), False, "")
                    If combo.Tag <> "" Then
                        ' Tag names the column holding the stored key; a DBNull there selects
                        ' value 0.
                        combo.SelectedValue = IIf(IsDBNull(dr(combo.Tag)), 0, dr(combo.Tag))
                    End If
                Else

                End If

            ElseIf TypeOf cntl Is ComboBox Then
                ' A leading "#" means the items come from DLookup_Array and the stored value is an
                ' item index; for example, Tag "#SIZE" reads column SIZE and lists its lookup
                ' entries.
                If Strings.Left(cntl.Tag, 1) = "#" Then
                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Strings.Len(cntl.Tag) - 1)))
                    comboBox_.SelectedIndex = Class1.NZ(dr(Strings.Right(cntl.Tag, Strings.Len(cntl.Tag) - 1)), 0)
                ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                    comboBox_ = cntl
                    comboBox_.Text = Class1.NZ(dr(Strings.Right(cntl.Tag, Strings.Len(cntl.Tag) - 1)), "")

                Else

                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
                    comboBox_.SelectedIndex = Class1.NZ(dr(comboBox_.Tag), 0)
                End If
            ElseIf TypeOf cntl Is TextBox Or TypeOf cntl Is CuadroDeTexto Then
                ' A tag of just "#" names no column, so such boxes are left untouched.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then

                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        If cntl.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl.Tag.ToString.ToUpper = "#LONX_NUM" Then 'then don't use the format, otherwise it is going to be cut off
                            cntl.Text = Class1.NZ(dr(Strings.Right(cntl.Tag, Strings.Len(cntl.Tag) - 1)), 0)

                            ' Handlers are added only while cargoUnavez is False, because each
                            ' AddHandler adds another subscription and a repeated load would open
                            ' the keyboard once per subscription.
                            If cargoUnavez = False Then
                                AddHandler cntl.MouseClick, AddressOf txtTecladoMouseClick
                            End If

                        Else
                            ' Other "#" fields are numeric: "#PRICE" reads PRICE, a null becomes
                            ' 0, and a stored "12.50" is parsed and shown as 12.5.
                            Dim myValue As Double = Double.Parse(Class1.NZ(dr(Strings.Right(cntl.Tag, Strings.Len(cntl.Tag) - 1)), 0))
                            cntl.Text = myValue
                            If cargoUnavez = False Then
                                AddHandler cntl.MouseClick, AddressOf txtTecladoNumericoMouseClick

                            End If
                        End If

                    Else
                        cntl.Text = Class1.NZ(dr(cntl.Tag), "")
                        If cargoUnavez = False Then
                            AddHandler cntl.MouseClick, AddressOf txtTecladoMouseClick

                        End If
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                ' Only a stored 1 counts as checked; null, 0 or any other value unchecks the box.
                If Class1.NZ(dr(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If

            ElseIf TypeOf cntl Is RadioButtonDORVANEX Then
                myRadioButtonbcg = cntl
                If myRadioButtonbcg.Tag <> "" Then
                    ' Several of these buttons can share the column in BCGfield, each holding its
                    ' own value in Tag, so the one whose Tag matches the stored value is checked.
                    If Class1.NZ(dr(myRadioButtonbcg.BCGfield), 0) = myRadioButtonbcg.Tag Then
                        myRadioButtonbcg.Checked = True
                    Else
                        myRadioButtonbcg.Checked = False
                    End If


                End If


            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag = "" Then

                Else
                    ' Plain radio buttons whose Tag starts with "*" keep their current state and
                    ' are not read from dr.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then

                    Else

                        If Class1.NZ(dr(myRadioButton.Tag), 0) = 1 Then
                            myRadioButton.Checked = True
                        Else
                            myRadioButton.Checked = False
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' The Tag is appended so the message shows which control's column failed.
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub

    Private Sub txtTecladoMouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Dim textbox_ As TextBox
        textbox_ = sender
        Dim tecl = New frmTeclado
        tecl.Text = "Keyboard"
        tecl.txtCodigo.Text = textbox_.Text
        ' The box changes only when the user confirms with OK; cancelling keeps the old text.
        If tecl.ShowDialog() = DialogResult.OK Then
            textbox_.Text = tecl._Observaciones
        End If
        tecl.Dispose()
        textbox_.Focus()
    End Sub

    Private Sub txtTecladoNumericoMouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Dim textbox_ As TextBox
        textbox_ = sender
        Dim tecl = New frmTecladoNumerico1
        tecl.Text = "Numeric Keyboard"
        ' The numeric pad opens empty rather than showing the current value, so confirming
        ' replaces the whole number.
        tecl.txtCodigo.Text = ""
        If tecl.ShowDialog() = DialogResult.OK Then
            textbox_.Text = tecl._Observaciones
        End If
        tecl.Dispose()
        textbox_.Focus()
    End Sub


End Class
