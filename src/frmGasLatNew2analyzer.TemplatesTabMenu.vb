' Lets the user apply a stored template to the current OUTL record, switch among three tabs from
' menu items, and load another record by typed ID. Applying a template builds one UPDATE statement
' from the TEMPLATE_ALTER rows of the template picked in a dialog, then re-reads the row and
' refreshes the form through Fill_Form and Set_Error_Mesages. Loading by ID follows the same
' re-read and refresh path, then centres the map on the row's coordinates and reopens any open
' photo or street-view window for the new record. myOutlID is shared state: the lookup sets it,
' and the template update and previous-year form read it.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Partial Public Class frmGasLatNew2analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm


    Public Sub applyTemplates(area As String)
        Dim frmTemplatesapply As New frmApplyTemplaresRO
        frmTemplatesapply.Area_RO = area
        If frmTemplatesapply.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Each returned row names one OUTL column to change for the template chosen in the
            ' dialog.
            Dim dtTqueary As DataTable = BD.QueryView("select * from TEMPLATE_ALTER where Template_Id= " & frmTemplatesapply.TemplateID)
            Dim sqlUpdateTemplate As String = "update OUTL set "

            For x As Integer = 0 To dtTqueary.Rows.Count - 1

                ' An empty SpecificValue puts the Rule text in unquoted as a SQL expression, so
                ' field A with Rule B+1 adds "A=B+1,". Any other value becomes a quoted literal
                ' with apostrophes doubled.
                If Class1.NZ(dtTqueary.Rows(x).Item("SpecificValue"), "") = "" Then
                    sqlUpdateTemplate = sqlUpdateTemplate & dtTqueary.Rows(x).Item("field") & "=" & dtTqueary.Rows(x).Item("Rule") & ","
                Else
                    sqlUpdateTemplate = sqlUpdateTemplate & dtTqueary.Rows(x).Item("field") & "='" & dtTqueary.Rows(x).Item("SpecificValue").ToString.Replace("'", "''") & "',"
                End If
            Next
            ' With no rows there is nothing to set, and leaving here stops the trim below from
            ' cutting into "update OUTL set ".
            If dtTqueary.Rows.Count = 0 Then Exit Sub
            ' Drops the trailing comma left after the last assignment.
            sqlUpdateTemplate = sqlUpdateTemplate.ToString.Substring(0, sqlUpdateTemplate.Length - 1)

            sqlUpdateTemplate = sqlUpdateTemplate & " where OUTL_ID= " & myOutlID.ToString

            BD.QueryUpdate(sqlUpdateTemplate)


            ' Re-reads the updated row so the form shows the values the database now holds.
            Dim dt2 As DataTable = BD.QueryView("SELECT * from OUTL Where OUTL_ID = " & myOutlID.ToString)
            If dt2.Rows.Count > 0 Then

                dt = dt2

                dr = dt.Rows(0)


                Fill_Form()
                Set_Error_Mesages()

            End If


        End If
    End Sub


    ''' <summary>
    ''' Each tab handler selects its page index and marks its own menu item blue and the other two
    ''' black.
    ''' </summary>
    Private Sub TS_mnu_Forecourt_Click(sender As Object, e As EventArgs) Handles TS_mnu_Forecourt.Click
        TabControl1.SelectedIndex = 0
        TS_mnu_Forecourt.ForeColor = Color.Blue
        TS_mnu_CSTORE.ForeColor = Color.Black
        TS_mnu_Ancillaries.ForeColor = Color.Black
    End Sub

    Private Sub TS_mnu_Ancillaries_Click(sender As Object, e As EventArgs) Handles TS_mnu_Ancillaries.Click

        TabControl1.SelectedIndex = 1
        TS_mnu_Ancillaries.ForeColor = Color.Blue
        TS_mnu_CSTORE.ForeColor = Color.Black
        TS_mnu_Forecourt.ForeColor = Color.Black
    End Sub

    Private Sub TS_mnu_CSTORE_Click(sender As Object, e As EventArgs) Handles TS_mnu_CSTORE.Click
        TabControl1.SelectedIndex = 2
        TS_mnu_CSTORE.ForeColor = Color.Blue
        TS_mnu_Forecourt.ForeColor = Color.Black
        TS_mnu_Ancillaries.ForeColor = Color.Black
    End Sub

    Private Sub TS_OUTL_ID_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' Non-numeric, zero or negative input leaves myOutlID unchanged and does nothing.
        If IsNumeric(TS_OUTL_ID.Text) AndAlso CInt(TS_OUTL_ID.Text) > 0 Then
            myOutlID = CInt(TS_OUTL_ID.Text)
        Else
            Exit Sub
        End If

        Dim dtOUTL As DataTable = BD.QueryView("SELECT * from OUTL Where OUTL_ID = " & myOutlID.ToString)
        If dtOUTL.Rows.Count > 0 Then

            dt = dtOUTL

            dr = dt.Rows(0)


            Fill_Form()
            Set_Error_Mesages()
            Try
                ' A coordinate that fails to parse shows its message, but the companion windows
                ' below are still handled.
                myDORVANEXMap.Position = New GMap.NET.PointLatLng(Double.Parse(dr("LATY_NUM")), Double.Parse(dr("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)

            End Try

        Else
            Exit Sub
        End If
        Dim formCollection As FormCollection = Application.OpenForms

        ' The loop runs downward because closing a form removes it from OpenForms. Newly shown
        ' forms are added at higher indexes, so they are not visited again.
        For x As Int16 = formCollection.Count - 1 To 0 Step -1
            If formCollection.Item(x).Name = "MyPhotos1" Then
                formCollection.Item(x).Close()

                Dim frmphotos As New MyPhotos1
                frmphotos.iniID(myOutlID, myDORVANEXMap)
                frmphotos.Show(Me)

                ' Docks the photo window 2 pixels to the right of this form.
                frmphotos.Location = New Drawing.Point(Me.Location.X + Me.Width + 2, Me.Location.Y)
                frmphotos.Height = 750
            ElseIf formCollection.Item(x).Name = "StreetViewDORVANEX" Then

                formCollection.Item(x).Close()

                Dim fSteertView As New frmStreetViewDORVANEX

                Try
                    fSteertView.ini_(Double.Parse(dr("LATY_NUM")), Double.Parse(dr("LONX_NUM")), myOutlID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' If the coordinates fail, the old street view is already closed and no new
                    ' one is opened.
                    Continue For
                End Try

                fSteertView.Width = Me.Width + 90
                fSteertView.Height = Me.Height + 90


                fSteertView.Show()
                fSteertView.Top = Me.Top
                fSteertView.Left = Me.Left + Me.Width + 5

            End If
        Next
    End Sub

    ''' <summary>
    ''' The template buttons differ only in the area name handed to the template dialog.
    ''' </summary>
    Private Sub butTemplateStore_Click(sender As Object, e As EventArgs) Handles butTemplateStore.Click
        applyTemplates("Store")
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        applyTemplates("Ancillaries")
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' Opens the previous-year view for the current myOutlID as a non-modal window.
        Dim frm_YR_PREV As New frm_OnePG_PREV_YR
        With frm_YR_PREV
            .iniID(myOutlID)
            .Show()
        End With
    End Sub

    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click
        applyTemplates("Forecourt")
    End Sub

End Class
