' Lists outlets for one tactic, sums each outlet's local and real volume for the chosen product,
' and places it in a potential/performance quadrant by comparing both sums with an average "goal"
' volume. ini must run before the form is shown, because Load and every query read the tactic id
' it stores, and the map actions use its map control. Load fills the filter combos and sets the
' caption. TS_RUN builds and binds the grid, then styles it. The context menu acts on the row the
' pointer last entered, and the copy button puts a bitmap of the form on the clipboard.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Public Class frm_Quad_Rank_List
    ''' <summary>
    ''' Kept as text and concatenated straight into every query; Load compares it with 0 as a
    ''' number, so it has to hold numeric text.
    ''' </summary>
    Private tacid As String
    Private title As String
    Private mymap As GMap.NET.WindowsForms.GMapControl
    ''' <summary>
    ''' Set by CellMouseEnter; the menu handlers read its RowIndex, and a negative index (header
    ''' row) or Nothing makes them do nothing.
    ''' </summary>
    Private mouseLocation As DataGridViewCellEventArgs
    Public Sub ini(ID As String, title1 As String, mapita As GMap.NET.WindowsForms.GMapControl)

        tacid = ID
        title = title1
        mymap = mapita
    End Sub

    Private Sub frm_Quad_Rank_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The base codes of the JEFE_ZONA lookup group become the zone filter; TS_RUN later reads
        ' its SelectedValue as JEFE_ZONA_ID.
        Utilities.FillComboBox(CBO_TM.ComboBox, BD.QueryView("Select base_code, CODE_NAME from LK where LK_GRP_NAME like 'JEFE_ZONA' order by BASE_CODE "), False, "")

        ' Outside the JPCST model, a row with value 5 is unioned in, which TS_RUN handles as
        ' products 1 and 2 combined.
        If Model = "JPCST" Then
            Utilities.FillComboBox(cboProducts.ComboBox, BD.QueryView("SELECT DISTINCT PRODS.Ref_PROD, PRODS.PROD_NAME FROM PRODS where Modeled=1 ;"), False, "")
        Else
            Utilities.FillComboBox(cboProducts.ComboBox, BD.QueryView("SELECT DISTINCT PRODS.Ref_PROD, PRODS.PROD_NAME FROM PRODS where Modeled=1 union select 5, 'GAS & DSL';"), False, "")
        End If
        If tacid > 0 Then
            ' With a tactic set, the caption shows its description; NZ is given 0 as the fallback
            ' when the lookup yields no value.
            Me.Text = "QUAD POSITION LIST - " & NZ(BD.QueryView("select max(TACTIC_DESC) from TACTIC where tactic_id=" & tacid).Rows(0)(0), 0)
        Else
            Me.Text = "QUAD POSITION LIST "
        End If
        DataGridView1.ContextMenuStrip = MiMenu
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles TS_RUN.Click
        Dim tm As String = ""
        ' "ALL" or an empty text leaves tm empty, so no zone filter applies; otherwise the same
        ' clause is appended to both halves of the outlet union and to the outer WHERE.
        If CBO_TM.ComboBox.Text = "ALL" Or CBO_TM.ComboBox.Text = "" Then
        Else
            tm = " And JEFE_ZONA_ID=" & CBO_TM.ComboBox.SelectedValue
        End If
        Dim prid As Integer = cboProducts.ComboBox.SelectedValue

        If prid = 5 Then
            ' The goal is the rounded average, over outlets with CALC_VOL>0 in this tactic, of
            ' each outlet's summed Loc_Vol for products 1 and 2; for per-outlet sums of 100 and
            ' 300 the goal is 200.
            Dim goal As Integer = NZ(BD.QueryView("select Round(avg(sum1)) from  (Select  outl_id,sum(Loc_Vol) as sum1  From VVSR_TAC Where CALC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & tacid & " group by outl_id) as tab1").Rows(0)(0), 0)
            ' Loc Vol against the goal gives potential and Real Vol against the goal gives
            ' performance; with goal 200, Loc 250 and Real 150 give "Hi Pot-Low Perf". A sum
            ' exactly equal to the goal fails every test and yields ''. The outlet set is outlets
            ' not tied to the tactic (tac_id 0) plus those in OUTL_TAC for it, limited to
            ' operation type below 5 and CLIENT_ANS=1. The TM column is only selected when the
            ' filter is "ALL".
            Dim strSQL As String = "SELECT  VVSR_TAC.OUTL_ID as `DORVANEX ID`, " & If(CBO_TM.ComboBox.Text = "ALL", " LK.English as TM, ", "") & " VVSR_TAC.Client_ID  as 'Client ID',   VVSR_TAC.OUTL_NAME AS Name,  " &
                          " Sum(VVSR_TAC.LOC_Vol) AS `Loc Vol`,    Sum(VVSR_TAC.CALC_AFT_CIERRE) as 'Real Vol'  , " &
                          " if(Sum(VVSR_TAC.LOC_Vol) <" & goal & " and Sum(VVSR_TAC.CALC_AFT_CIERRE)<" & goal & ",'Low Pot-Low Perf', " &
                           "   if(Sum(VVSR_TAC.LOC_Vol) <" & goal & " and Sum(VVSR_TAC.CALC_AFT_CIERRE)>" & goal & ",'Low Pot-Hi Perf', " &
                           "   if(Sum(VVSR_TAC.LOC_Vol) >" & goal & " and Sum(VVSR_TAC.CALC_AFT_CIERRE)<" & goal & ",'Hi Pot-Low Perf', " &
                           "   if(Sum(VVSR_TAC.LOC_Vol) >" & goal & " and Sum(VVSR_TAC.CALC_AFT_CIERRE)>" & goal & ",'Hi Pot-Hi Perf','')))) as `QUAD Position`  " &
                          " FROM VVSR_TAC inner join  " &
                          "  (Select outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, 0 as tac_id  from OUTL where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " & tacid & ")  " & tm &
                          " UNION  Select outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, TACTIC_ID  From OUTL_TAC Where TACTIC_ID= " & tacid & tm &
                          ") as o1 on o1.OUTL_ID= VVSR_TAC.OUTL_ID and VVSR_TAC.TYPE_OF_OPERATION<5 " &
                          "  left Join LK on LK.BASE_CODE=o1.JEFE_ZONA_ID and LK.LK_GRP_NAME='JEFE_ZONA' WHERE (VVSR_TAC.Ref_Prod=1 or Ref_Prod=2)  and (o1.TYPE_OF_OPERATION<5) " & tm &
                          " And (o1.CLIENT_ANS=1)  And (TACTIC_ID=" & tacid & ")  Group by VVSR_TAC.OUTL_ID  Order by `QUAD Position` desc; "


            ' Clearing columns before rebinding drops the Select checkbox column added by the
            ' previous run, so it is not duplicated.
            With DataGridView1
                .Columns.Clear()
                .DataSource = BD.QueryView(strSQL)
                .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            End With
        Else
            ' For a single product, the goal is averaged from VVSR over all outlets, with no
            ' tactic or CALC_VOL filter.
            Dim goal As Integer = BD.QueryView("select Round(avg(sum1),0) from (select sum(Loc_Vol) as sum1  from VVSR where (Ref_Prod=" & prid & " ) group by OUTL_ID) As Tab1").Rows(0)(0)
            Dim strSQL As String = "SELECT  VVSR_TAC.OUTL_ID as `DORVANEX ID`, " & If(CBO_TM.ComboBox.Text = "ALL", " LK.English As TM, ", "") & " VVSR_TAC.Client_ID  As 'Client ID',   VVSR_TAC.OUTL_NAME AS Name,  " &
                          " Sum(VVSR_TAC.LOC_Vol) AS `Loc Vol`,    Sum(VVSR_TAC.CALC_AFT_CIERRE) as 'Real Vol'  , " &
                          " if(Sum(VVSR_TAC.LOC_Vol) <" & goal & " and Sum(VVSR_TAC.CALC_AFT_CIERRE)<" & goal & ",'Low Pot-Low Perf', " &
                           "   if(Sum(VVSR_TAC.LOC_Vol) <" & goal & " and Sum(VVSR_TAC.CALC_AFT_CIERRE)>" & goal & ",'Low Pot-Hi Perf', " &
                           "   if(Sum(VVSR_TAC.LOC_Vol) >" & goal & " and Sum(VVSR_TAC.CALC_AFT_CIERRE)<" & goal & ",'Hi Pot-Low Perf', " &
                           "   if(Sum(VVSR_TAC.LOC_Vol) >" & goal & " and Sum(VVSR_TAC.CALC_AFT_CIERRE)>" & goal & ",'Hi Pot-Hi Perf','')))) as `QUAD Position`  " &
                          " FROM VVSR_TAC inner join  " &
                          "  (Select outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, 0 as tac_id  from OUTL where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " & tacid & ")  " & tm &
                          " UNION  Select outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, TACTIC_ID  From OUTL_TAC Where TACTIC_ID= " & tacid & tm &
                          ") as o1 on o1.OUTL_ID= VVSR_TAC.OUTL_ID and VVSR_TAC.TYPE_OF_OPERATION<5 " &
                          "  left Join LK on LK.BASE_CODE=o1.JEFE_ZONA_ID and LK.LK_GRP_NAME='JEFE_ZONA' WHERE (VVSR_TAC.Ref_Prod=" & prid & " )  and (o1.TYPE_OF_OPERATION<5) " & tm &
                          " And (o1.CLIENT_ANS=1)  And (TACTIC_ID=" & tacid & ")  Group by VVSR_TAC.OUTL_ID  Order by `QUAD Position` desc; "


            With DataGridView1
                .Columns.Clear()
                .DataSource = BD.QueryView(strSQL)
                .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            End With
        End If

        ' Added after binding so it can be moved to display index 0; ticks are stored as 1 and 0.
        Dim chkCellSel = New DataGridViewCheckBoxColumn()
        chkCellSel.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        chkCellSel.ThreeState = False
        chkCellSel.TrueValue = 1
        chkCellSel.FalseValue = 0
        chkCellSel.DataPropertyName = "Visible"
        chkCellSel.HeaderText = "     "
        chkCellSel.Name = "Select"
        chkCellSel.ReadOnly = False
        DataGridView1.Columns.Add(chkCellSel)
        DataGridView1.Columns("Select").DisplayIndex = 0
        DataGridView1.Columns("Select").Width = 20

        '' languages
        For fil = 0 To DataGridView1.ColumnCount - 1
            ' Only HeaderText changes; Name keeps the SQL alias, which the lookups below and the
            ' menu handlers rely on.
            DataGridView1.Columns(fil).HeaderText = Translated_Str(DataGridView1.Columns(fil).Name)
        Next fil

        For fil2 = 0 To DataGridView1.ColumnCount - 1
            If DataGridView1.Columns(fil2).ValueType IsNot Nothing Then
                ' Integer columns and the two volume sums get thousands grouping without decimals;
                ' Double columns keep up to two decimals.
                If DataGridView1.Columns(fil2).ValueType.Name.ToString.Contains("Int") Or DataGridView1.Columns(fil2).Name = "Loc Vol" Or DataGridView1.Columns(fil2).Name = "Real Vol" Then
                    DataGridView1.Columns(fil2).DefaultCellStyle.Format = "###,###,###"
                    DataGridView1.Columns(fil2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ElseIf DataGridView1.Columns(fil2).ValueType.Name = "Double" Then
                    DataGridView1.Columns(fil2).DefaultCellStyle.Format = "###,###,###.##"
                End If
            End If
        Next fil2

        Dim style1 = New DataGridViewCellStyle()
        style1.Alignment = DataGridViewContentAlignment.MiddleCenter

        For i = 0 To DataGridView1.RowCount - 1
            With DataGridView1

                ' Rows are numbered from 1 in the row header.
                .Rows(i).HeaderCell.Value = String.Format("{0}", i + 1)
                .Rows(i).HeaderCell.Style = style1

                ' Real volume below local volume is shown in red.
                If DataGridView1.Rows(i).Cells("Real VOL").Value < DataGridView1.Rows(i).Cells("Loc VOL").Value Then
                    DataGridView1.Rows(i).Cells("Real VOL").Style.ForeColor = Color.Red
                End If

                ' Each quadrant gets its own row color; a row with an empty quadrant keeps the
                ' default background.
                If DataGridView1.Rows(i).Cells("QUAD Position").Value = "Low Pot-Low Perf" Then
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.Gray
                ElseIf DataGridView1.Rows(i).Cells("QUAD Position").Value = "Hi Pot-Low Perf" Then
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.LightSalmon
                ElseIf DataGridView1.Rows(i).Cells("QUAD Position").Value = "Low Pot-Hi Perf" Then
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.SteelBlue
                ElseIf DataGridView1.Rows(i).Cells("QUAD Position").Value = "Hi Pot-Hi Perf" Then
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
                End If

                ' With no selection or current cell, the first row is not highlighted over its
                ' quadrant color.
                DataGridView1.ClearSelection()
                DataGridView1.CurrentCell = Nothing

                .DefaultCellStyle.Font = New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                ' RowTemplate affects rows created afterwards, not the rows already bound.
                .RowTemplate.Height = 30

            End With
        Next

    End Sub

    ''' <summary>
    ''' Commits a checkbox click at once so the cell value updates without leaving the cell; any
    ''' exception, such as when there is no current cell and the column index is -1, is swallowed.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Try
            If DataGridView1.Columns(DataGridView1.CurrentCellAddress.X).Name = "Select" Then
                Dim cell As DataGridViewCheckBoxCell = CType(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCellAddress.X), DataGridViewCheckBoxCell)
                If DataGridView1.IsCurrentCellDirty Then
                    DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)

                    If cell.Value Then

                    Else

                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FmrQuadList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Looks up the coordinates of the outlet under the pointer and centers the map on them;
    ''' PointLatLng takes latitude first, and parse failures are shown in a message box.
    ''' </summary>
    Private Sub MapaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaToolStripMenuItem.Click


        Dim dtz As New DataTable
        Dim drx As DataRow
        Dim stz As String
        If mouseLocation Is Nothing OrElse mouseLocation.RowIndex < 0 Then Exit Sub
        ' The outlet id comes from the "DORVANEX ID" alias in the bound query.
        stz = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & DataGridView1.Rows(mouseLocation.RowIndex).Cells("DORVANEX ID").Value.ToString & ";"
        dtz = BD.queryDataTable(stz)
        If dtz.Rows.Count > 0 Then
            drx = dtz.Rows(0)
            Try
                mymap.Position = New PointLatLng(Double.Parse(drx.Item("LATY_NUM")), Double.Parse(drx.Item("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub FotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotoToolStripMenuItem.Click
        If mouseLocation Is Nothing OrElse mouseLocation.RowIndex < 0 Then Exit Sub
        Dim id As Integer = DataGridView1.Rows(mouseLocation.RowIndex).Cells("DORVANEX ID").Value
        ' The same photo viewer opens whether the picture is found with an upper-case or a
        ' lower-case extension.
        If ExistWebPic(Photos_Dir & id.ToString & "A.JPG") Then
            Dim photos As New MyPhotos1
            photos.iniID(id, mymap)
            photos.Show()
        ElseIf ExistWebPic(Photos_Dir & id.ToString & "A.jpg") Then
            Dim photos As New MyPhotos1
            photos.iniID(id, mymap)
            photos.Show()
        Else
            MsgBox("No Picture available for outlet " & id)
        End If
    End Sub
    ''' <summary>
    ''' Holds the last captured form image until the next copy replaces and disposes it.
    ''' </summary>
    Private formImage As Bitmap

    Private Sub dataGridView_CellMouseEnter(sender As Object, location As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        mouseLocation = location
    End Sub

    Private Sub BenchmarkVolsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BenchmarkVolsToolStripMenuItem.Click
        If mouseLocation Is Nothing OrElse mouseLocation.RowIndex < 0 Then Exit Sub
        Dim frmGraph As New frmGraphTacticResults
        ' Opens the benchmark graph for the outlet under the pointer within the current tactic.
        frmGraph.ini_(DataGridView1.Rows(mouseLocation.RowIndex).Cells("DORVANEX ID").Value.ToString, tacid)
        frmGraph.Show()
    End Sub

    Private Sub btn_Copy_Click(sender As Object, e As EventArgs) Handles TS_btn_Copy.Click

        ' The previous bitmap is disposed only after the new one is on the clipboard.
        Dim oldImage As Bitmap = formImage
        GetFormImage()

        ' place image on Clipboard
        Clipboard.SetDataObject(formImage)
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Captures the form by blitting from the form's own device context into a form-sized bitmap.
    ''' </summary>
    Private Sub GetFormImage()
        Dim g1 As Graphics = Me.CreateGraphics
        Dim s As Size = Me.Size

        ' create new bitmap, 
        ' passing the width and height desired
        formImage = New Bitmap(s.Width, s.Height, g1)

        ' create a new graphics object from the Bitmap
        Dim g2 As Graphics = Graphics.FromImage(formImage)

        ' get device context handles for both graphics objects
        Dim dc1 As IntPtr = g1.GetHdc
        ' Each GetHdc is paired with ReleaseHdc before its Graphics is disposed; while a handle is
        ' held, that Graphics cannot be drawn with.
        Dim dc2 As IntPtr = g2.GetHdc

        ' find difference between client area 
        ' and entire form's height and width
        Dim chromeHeight As Integer = Me.Height - Me.ClientRectangle.Height
        Dim chromeWidth As Integer = Me.Width - Me.ClientRectangle.Width

        ' do not need to capture the form's chrome, so crop borders off
        Dim cropXOffset As Integer = (chromeWidth \ 2)
        ' Reading the source from negative offsets places the client content at the position it
        ' has inside the window; &HCC0020 is the SRCCOPY raster operation.
        Dim cropYOffset As Integer = chromeHeight - cropXOffset

        ' BitBlt puts an image from one device context onto another
        Dim intReturn As Long = BitBlt(dc2, 0, 0,
    Me.ClientRectangle.Width + chromeWidth,
    Me.ClientRectangle.Height + chromeHeight,
    dc1, -cropXOffset, -cropYOffset, &HCC0020)

        ' release device contexts
        g1.ReleaseHdc(dc1)
        g2.ReleaseHdc(dc2)
        g1.Dispose()
        g2.Dispose()
    End Sub

    ''' <summary>
    ''' Win32 BitBlt from gdi32; it returns nonzero on success, and GetFormImage does not check the
    ''' result.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (
ByVal hdcDest As IntPtr, ByVal nXDest As Integer,
ByVal nYDest As Integer, ByVal nWidth As Integer,
ByVal nHeight As Integer, ByVal hdcSrc As IntPtr,
ByVal nXSrc As Integer, ByVal nYSrc As Integer,
ByVal dwRop As Integer) As Long

End Class
