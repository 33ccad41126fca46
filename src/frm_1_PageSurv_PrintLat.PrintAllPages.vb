Imports System.Drawing.Printing
Partial Public Class frm_1_PageSurv_PrintLat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Busy-waits while pumping window messages with DoEvents, so the form keeps repainting and
    ''' responding; Delay(5) returns once Now passes a point about five seconds after the call.
    ''' </summary>
    Public Sub Delay(dblSecs As Double)
        Dim todayX As Date
        Dim startX As System.DateTime = Now
        startX.AddSeconds(1.1574074074074073E-05)
        startX = Now
        startX = startX.AddSeconds(1.1574074074074073E-05)
        todayX = startX.AddSeconds(dblSecs)
        Do Until Now > todayX
            Application.DoEvents()
        Loop
    End Sub
    ''' <summary>
    ''' Builds the list of every outl_id in ascending order; PrintDocument1 then prints one page per
    ''' id, and each PrintPage call loads the next record.
    ''' </summary>
    Private Sub PrintAllASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAllASToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0
        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL  order by outl_id ")
        If PrintDialog1.ShowDialog() = DialogResult.OK Then PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' The query ends with limit 0, so dtPrintAll has its columns but no rows; PrintPage then loads
    ''' no record and prints the current panel once.
    ''' </summary>
    Private Sub PrintAllEmptyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click
        formEmpty = True
        IprintAll = 0
        dtPrintAll = BD.QueryView("SELECT 0 as aa from OUTL order by outl_id desc limit 0")
        RadioButtonDORVANEX10.Checked = False
        If PrintDialog1.ShowDialog() = DialogResult.OK Then PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' Each call loads record IprintAll into the panel, captures the panel and asks for another
    ''' page while rows remain; with three rows, pages load rows 0, 1 and 2, and the third sets
    ''' HasMorePages to False.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' A white background during the capture gives the printed image a white backdrop;
        ' WhiteSmoke is put back after drawing.
        Me.BackColor = Color.White
        Dim numRows As Integer = 0
        If dtPrintAll Is Nothing Then
            numRows = 0
        Else
            numRows = dtPrintAll.Rows.Count
        End If
        If IprintAll < numRows Then
            If formEmpty = True Then
                ' Only outl_id is selected here, so the row given to the empty fill holds just
                ' that column.
                Call setForm("SELECT outl_id from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll).Item(0))

            Else
                Call setForm("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll).Item("outl_id"))

            End If
            IprintAll += 1
        End If
        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
        ' Only the client area is copied, drawn at 20,20 in page units, which are hundredths of an
        ' inch.
        Using bm As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)
            Panel1.DrawToBitmap(bm, Panel1.ClientRectangle)
            e.Graphics.DrawImage(bm, 20, 20)
        End Using
        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintAllByAreasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAllByAreasToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0
        dtPrintAll = BD.QueryView("Select * From OUTL")
        Dim seleccion As String = "Select OUTL_ID  From (AREAS_OUTL) Where AREAS_OUTL.Area_ID=376"
        ' Whatever SQL is typed in the box is run as given; the default text selects the outlets
        ' of one area.
        Dim sSQL As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Query to select range to be printed:", seleccion)
        dtPrintAll = BD.QueryView(sSQL)
        If PrintDialog1.ShowDialog() = DialogResult.OK Then PrintDocument1.Print()
        MsgBox("Printed...")
    End Sub

    Private Sub PrintBlankFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintBlankFormToolStripMenuItem.Click
        Fill_Form_Empty()

        formEmpty = True
        IprintAll = 0
        dtPrintAll = BD.QueryView("SELECT 0 as aa from OUTL order by outl_id desc limit 0")
        RadioButtonDORVANEX10.Checked = False
        If PrintDialog1.ShowDialog() = DialogResult.OK Then PrintDocument1.Print()
    End Sub
End Class
