' Prepares the store attributes form on load: it sets print margins, lists template names, loads a
' lookup table, then either clears the form for a new record or reads one OUTL row and copies its
' columns into controls. Each bound control's Tag holds the column name. Fill_Form walks the tab
' pages, one level into group boxes, and hands each control to getData, which picks a fill rule by
' control type. Afterwards captions are translated and digit-only key filtering is attached to
' text boxes tagged with "#". The lookup table and dr must both be set before Fill_Form runs,
' since getData reads them.
Imports ZALLALIA.DORVANEX_SKIN

Partial Public Class frmJP_Analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private cntl As Control
    Private combo As ComboDORVANEX
    Private myCheckbox As CheckBox
    Private myRadioButton As RadioButton
    ''' <summary>
    ''' The OUTL row being edited. It is set only when an existing record is opened, and getData
    ''' reads it for every bound control.
    ''' </summary>
    Private dr As DataRow

    ''' <summary>
    ''' Holds code, display name and group name for each lookup entry. getData filters it by each
    ''' ComboDORVANEX's LookUp group.
    ''' </summary>
    Private tabComboDORVANEX As DataTable

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_background(Me, Logos_Dir + "DORVANEX1.bmp")
        'espacio denuestro diseño retail

        If Version1 > 6 Then
            chbLicenseRice.Visible = False
            lblLicenseRice.Visible = False
        Else

        End If

        If ApplicationEmpresaUser = "DORVANEX" Or ApplicationEmpresaUser = "TALDEFEN" Then
            butDORVANEXNext.Visible = True
            butDORVANEXPrevious.Visible = True
        Else
            butDORVANEXNext.Visible = False
            butDORVANEXPrevious.Visible = False
        End If

        'print document
        Dim marg As Printing.Margins = New Printing.Margins(10, 10, 10, 10)
        ' Printing.Margins uses hundredths of an inch, so each side gets a tenth of an inch.
        PrintDocument1.DefaultPageSettings.Margins = marg
        PrintDocument1.DefaultPageSettings.Landscape = False

        Dim templates As DataTable = BD.queryDataTable("Select Plantilla_NAME From OUTL_TEMPLATE;")
        With cbo_Templates
            .Items.Clear()
            For n As Integer = 0 To templates.Rows.Count - 1
                .Items.Add(templates.Rows(n)(0))
            Next
            .Visible = True
        End With

        ' The second column shows the column named by Language, falling back to CODE_NAME when
        ' that is empty, so untranslated codes still get a label.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" + Language + " = '',CODE_NAME," + Language + "),LK_GRP_NAME from LK order by BASE_CODE")

        'Pantalla principal
        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        If NEW_RECORD Then
            'Significa es para cuando agreguen un registro nuevo
            Me.Text = "New Store Atributes"
            Clear_Form()


            Me.Text = "New Store Atributes"
            NEW_RECORD = True

            If ApplicationEmpresaUser = "DORVANEX" Then
                ' Suggests the next id as the current maximum plus one. For example, a maximum of
                ' 41 gives 42. On an empty table Nz turns the null maximum into 0, so the first id
                ' is 1.
                Dim t As DataTable = BD.QueryView("select max(OUTL_ID) from OUTL;")
                Dim r As Integer = Nz(t.Rows(0).Item(0), 0)
                r = r + 1
                txtOUTL_ID.Text = r
            Else
                txtOUTL_ID.Text = ""

            End If

            txtOUTL_ID.ReadOnly = False


        Else
            'significa es para cuando van abrir un registro
            Me.Text = "Store Atributes" & " - " & Me.myOutlID.ToString

            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & Me.myOutlID & ";")

            ' Expects the query to return at least one row for myOutlID.
            dr = dt.Rows(0)

            Fill_Form()

            ''Mensajes de Error
            Set_Error_Mesages()

        End If

        ' Only controls sitting directly on a tab page, or directly inside a group box on it, are
        ' visited. Deeper nesting is not translated or filtered.
        For i As Integer = 0 To Me.TabControl1.TabPages.Count - 1
            For Each cntl As Control In Me.TabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each ctrol As Control In cntl.Controls
                        If TypeName(ctrol) = "Label" Or TypeName(ctrol) = "Button" Or TypeName(ctrol) = "CheckBox" Then
                            Try

                                ctrol.Text = Translated_Str(ctrol.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try

                        ElseIf TypeName(ctrol) = "TextBox" Then
                            ' A Tag starting with "#" marks a numeric field, so these boxes get
                            ' the digit-only key handler.
                            If ctrol.Tag IsNot Nothing AndAlso ctrol.Tag.StartsWith("#") Then
                                AddHandler ctrol.KeyPress, AddressOf EventKeyPress
                            End If
                        End If

                    Next

                Else
                    If TypeName(cntl) = "Label" Or TypeName(cntl) = "Button" Or TypeName(cntl) = "CheckBox" Then


                        Try
                            cntl.Text = Translated_Str(cntl.Text)

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                    ElseIf TypeName(cntl) = "TextBox" Then

                        If cntl.Tag IsNot Nothing AndAlso cntl.Tag.StartsWith("#") Then
                            AddHandler cntl.KeyPress, AddressOf EventKeyPress
                        End If

                    End If

                End If

            Next cntl
        Next

        ' Dirty tracking is attached only after all filling, and the flag is reset, so the values
        ' loaded above do not count as user edits.
        AddDirtyEvent(Me)
        Me.is_Dirty = False

        ' Runs last so that whichever title was set above gets translated.
        Me.Text = Translated_Str(Me.Text)

    End Sub

    Private Sub EventKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Blocks every key outside character codes 48 to 57 ('0' to '9'), then re-allows backspace
        ' (8) so digits can be deleted. For example, '-' (45) is swallowed.
        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
            e.Handled = True
        End If

        If Asc(e.KeyChar) = 8 Then e.Handled = False
    End Sub

    Private Sub Fill_Form()

        Dim obj As Object

        For i As Integer = 0 To Me.TabControl1.TabPages.Count - 1

            For Each obj In Me.TabControl1.TabPages(i).Controls
                If TypeName(obj) = "GroupBox" Then
                    For Each row In obj.Controls
                        getData(row)
                    Next
                Else
                    getData(obj)
                End If
            Next

        Next

        Me.Text = "STORE ATRIBUTES: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
    End Sub


    Public Sub getData(cntl As Control)
        Try
            ' The ComboDORVANEX test comes before the ComboBox test, so it takes precedence if
            ' that type is also a ComboBox.
            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                If combo.DataSource Is Nothing Then
                Else
                    ' Emptying the previous data first stops rows from stacking up if the form is
                    ' filled again.
                    combo.DataSource.Clear()
                End If

                Dim rowView = tabComboDORVANEX.DefaultView.Table.DefaultView

                ' A combo whose LookUp group has no rows is left unfilled and unselected.
                rowView.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"


                If rowView.Count > 0 Then
                    FillComboBox(combo, rowView.ToTable, False, "")
                    If combo.Tag <> "" Then

                        ' A null column selects value 0 instead of failing.
                        combo.SelectedValue = IIf(IsDBNull(dr.Item(combo.Tag)), 0, dr.Item(combo.Tag))
                    End If
                End If

            ElseIf TypeOf cntl Is ComboBox Then

                ' Offers the distinct non-null values already stored in that OUTL column, passing
                ' the column twice so each value is both the key and the display text. The
                ' record's own value is then placed as the text.
                FillComboBox(cntl, BD.QueryView("select distinct " & cntl.Tag & "," & cntl.Tag & " from OUTL where " & cntl.Tag & "  is not null order by " & cntl.Tag), True, "")

                cntl.Text = Nz(dr.Item(cntl.Tag), "")


            ElseIf TypeOf cntl Is TextBox Then

                ' A bare "#" tag only marks the box as numeric and binds nothing. With "#Size",
                ' the "#" is stripped to read column Size, and a null shows as 0 rather than
                ' empty.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        cntl.Text = Nz(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                    Else
                        cntl.Text = Nz(dr.Item(cntl.Tag), "")
                    End If
                End If

            ElseIf TypeOf cntl Is CheckBox Then
                Me.myCheckbox = cntl

                If myCheckbox.Tag <> "" Then
                    ' The box is checked only when the column equals 1. Null becomes 0 and so
                    ' leaves it unchecked.
                    If Nz(dr.Item(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = CheckState.Checked
                    Else
                        myCheckbox.CheckState = CheckState.Unchecked

                    End If
                End If

            ElseIf TypeOf cntl Is RadioButton Then
                Me.myRadioButton = cntl

                If myRadioButton.Tag <> "" Then
                    ' Follows the same 1-means-on rule as the checkboxes.
                    If Nz(dr.Item(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False

                    End If
                End If

            End If
        Catch ex As Exception  'error controlado por alguien que no sabia que estaba pasando en tiempo de diseño
            ' A failure, such as a Tag naming a column absent from dr, is shown for this control
            ' only. Fill_Form then moves on to the next one.
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
