' Copies the panel to the clipboard as an image, prints every outlet, or prints one blank form.
' Both print paths set the shared fields formEmpty, IprintAll and dtPrintAll before calling
' PrintDocument1.Print(), so those values must be in place before printing starts. The blank path
' first clears Panel1's controls with Fill_Form_Empty.
Imports Syncfusion.Windows.Forms

Partial Public Class frmOnePAGER
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Checkbox object to reduce server accessing time

    Private Sub CopyClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyClipboardToolStripMenuItem.Click
        'copy ONE pager to clipboard
        Dim size = Panel1.Size
        Dim m_Width = size.Width
        Dim m_Height = size.Height
        ' The bitmap takes Panel1's outer size, and DrawToBitmap then renders the panel's client
        ' rectangle into it.
        Dim m_bm As New Bitmap(m_Width, m_Height)                'Bitmap to the size we set

        With Panel1
            .DrawToBitmap(m_bm, .ClientRectangle)        'Draw the bitmap
        End With

        ' Passing True asks the clipboard to keep the image after the application exits.
        Clipboard.SetDataObject(m_bm, True)            'Assign to clipboard
        m_bm.Dispose()
    End Sub

    Private Sub PrintAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintAllToolStripMenuItem.Click
        ' dtPrintAll gets one row per outl_id in ascending order, and IprintAll starts at zero
        ' before printing.
        formEmpty = False
        IprintAll = 0
        dtPrintAll =BD.QueryView( "SELECT outl_id from OUTL order by outl_id")

        ' Printing runs only if the user confirms the dialog; on cancel the fields stay set but
        ' nothing prints.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If


    End Sub

    ''' <summary>
    ''' Walks Panel1's direct controls and inside its group boxes, clearing text boxes, combos and
    ''' check boxes and unchecking radio buttons, then retranslates the form's captions.
    ''' </summary>
    Private Sub Fill_Form_Empty()
        Dim ctlControl As Object
        Try
            For Each ctlControl In Panel1.Controls
                If TypeOf ctlControl Is TextBox Then
                    Try
                        If Strings.Left(ctlControl.Tag, 1) = "#" Then
                            ctlControl.Text = ""
                        Else
                            ctlControl.Text = ""
                        End If
                    Catch ex As Exception
                        ctlControl.Text = ""
                    End Try
                ElseIf TypeOf ctlControl Is GroupBox Then
                    Try
                        For Each cbControl In ctlControl.Controls
                            If TypeOf cbControl Is RadioButtonDORVANEX Then
                                Try
                                radioDORVANEX = CType(cbControl, RadioButtonDORVANEX)
                                If radioDORVANEX.BCGfield.Length > 0 Then
                                        ' A radio button is unchecked only when its BCGfield is
                                        ' non-empty and the dr value equals its Tag; any exception
                                        ' also unchecks it.
                                        If Class1.NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                            radioDORVANEX.Checked = False
                                           
                                        End If

                                End If
                            Catch ex As Exception
                                radioDORVANEX.Checked = False
                            End Try
                            End If
                            Next cbControl
                    Catch
                    End Try
                ElseIf TypeOf ctlControl Is CheckBox Then
                    myCheckbox = CType(ctlControl, CheckBox)
                    Try
                        ' Every branch, including the exception path, leaves the check box
                        ' unchecked.
                        If Class1.NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                            myCheckbox.CheckState = CheckState.Unchecked
                        Else
                            myCheckbox.CheckState = CheckState.Unchecked
                        End If
                    Catch ex As Exception
                        myCheckbox.CheckState = CheckState.Unchecked
                    End Try
                ElseIf TypeOf ctlControl Is ComboDORVANEX Then
                    ' Combo boxes are cleared by setting selectedvalue to an empty string.
                    ctlControl.selectedvalue = ""
                End If
            Next

            Form_Header.Text = Translations.TranslateText("ATRIBUTOS DE LA ESTACION", Utilities.Language)
            Me.Text = Translations.TranslateText("Atributos Estación de Gasolina: ", Utilities.Language)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub


    Private Sub BlankROToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlankROToolStripMenuItem.Click
        ' formEmpty is set to True both before and after clearing the form.
        formEmpty = True
        Fill_Form_Empty()
        formEmpty = True
        IprintAll = 0
        ' Limiting the query to one row means dtPrintAll holds at most one outl_id.
        dtPrintAll = BD.QueryView("SELECT  outl_id from OUTL limit 1 ")
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

End Class
