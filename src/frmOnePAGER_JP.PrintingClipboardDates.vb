' Renders Panel1 as an image for printing, print preview and the clipboard, and reloads the form
' when a historic date is picked. For a print-all run, PrintAllToolStripMenuItem_Click resets
' IprintAll and loads every outlet id into dtPrintAll. Each PrintPage call then loads the next
' outlet through setForm before drawing the panel, so the page shows that outlet. setForm and
' cboDates share dt, dr, dt2 and dr2 with Fill_Form, which reads the form's data from them.
Imports System.Drawing.Printing
Imports GMap.NET.MapProviders
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Partial Public Class frmOnePAGER_JP
    Inherits Syncfusion.Windows.Forms.MetroForm


    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        'This code can be used to print all OUTLETS

        If dtPrintAll IsNot Nothing Then

            ' Guard so that a PrintPage call after the last id loads nothing new and only redraws
            ' the panel.
            If IprintAll < dtPrintAll.Rows.Count Then 'This code ensures that there is a next page

                ' When formEmpty is set, the query returns only an ID column and setForm skips
                ' Fill_Form, so the page prints the form without outlet data.
                If formEmpty Then

                    setForm("SELECT 0 as ID from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
                Else

                    setForm("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
                End If

                ' Advanced before the HasMorePages test. With 3 ids, page 1 loads row 0 and
                ' IprintAll becomes 1, so there are more pages; page 3 loads row 2, IprintAll
                ' becomes 3, and printing stops.
                IprintAll += 1
            End If

            If IprintAll < dtPrintAll.Rows.Count Then 'This code ensures that there is a next page
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If
        End If

        ' The Using block disposes the temporary bitmap once it has been drawn at offset 20,20 on
        ' the page.
        Using bmp As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
            Panel1.DrawToBitmap(bmp, Panel1.ClientRectangle)

            e.Graphics.DrawImage(bmp, 20, 20)
        End Using

        Me.BackColor = Color.WhiteSmoke


    End Sub

    ''' <summary>
    ''' Precondition: the query must return at least one row, because Rows(0) throws on an empty
    ''' table. dt2 is the same table as dt, so dr and dr2 end up as the same row.
    ''' </summary>
    Sub setForm(ByVal query As String)


        dt = BD.queryDataTable(query)

        dt2 = dt
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)


        If formEmpty = True Then
        Else
            Fill_Form()
        End If

    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem1.Click
        Try
            PrintPreviewDialog1.ShowDialog()
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileToolStripMenuItem1.Click
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem1.Click
        With PageSetupDialog1
            ' Seeds the dialog with the current settings so that OK writes the edited settings
            ' back.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With
        Try
            If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        IS_THIS_A_TACTIC = False
    End Sub

    Private Sub CopyClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Dim MyImageSize As Size
        MyImageSize = Panel1.Size
        Dim width As Integer = MyImageSize.Width
        Dim height As Integer = MyImageSize.Height

        Dim MyImage As New Bitmap(width, height)
        Dim FaceLeft As Integer = 0
        Dim FaceTop As Integer = 100
        With Panel1
            .DrawToBitmap(MyImage, .ClientRectangle)
        End With
        ' Passing True keeps the image on the clipboard after the application exits, so the local
        ' bitmap can be disposed right away.
        Clipboard.SetDataObject(MyImage, True)
        MyImage.Dispose()
    End Sub

    Private Sub PrintAllToolStripMenuItem_Click(sender As Object, e As EventArgs)

        ' Every page is filled with data, starting from the lowest outlet id.
        formEmpty = False
        IprintAll = 0
        'This code can be used to print all OUTLETS

        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL order by outl_id")

        'This code can be used to print all OUTLETS
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub
    Private Sub cboDates_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDates.SelectedValueChanged
        ' Happens while the combo is still being bound.
        If TypeOf cboDates.SelectedValue Is DataRowView Then
            ' Handle the case when SelectedValue is a DataRowView object
            Return
        End If
        ' The list's first, empty entry (value 0) names no date: nothing to load.
        If Not IsDate(cboDates.SelectedValue) Then Return
        ' Historic mode: dt2 gets the current outlet row and dt gets the snapshot for the chosen
        ' date. In any other mode, dt and dt2 keep their earlier contents.
        If IS_THIS_A_HISTORIC Then
            dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            dt = BD.queryDataTable("SELECT * from OUTL_HISTORIC Where OUTL_ID= " & myOutlID & " and fecha = '" & Utilities.AssembleDateTime(CDate(cboDates.SelectedValue)) & "'")
        End If
        ' If there is no snapshot for that date, the form stays as it was.
        If dt.Rows.Count = 0 Then Exit Sub
        dr2 = dt2.Rows(0)
        dr = dt.Rows(0)
        ' Tooltips are reset before Fill_Form runs, and AutoPopDelay is in milliseconds.
        ToolTip1.RemoveAll() 'clear all tooltips   
        ToolTip1.Active = True
        ToolTip1.ShowAlways = True
        ToolTip1.AutoPopDelay = 5000
        Fill_Form()
    End Sub
End Class
