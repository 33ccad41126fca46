' The form's Load handler sets the captions of the operation-type radio buttons and four
' forecourt-layout labels from the LK lookup table, choosing the operation lookup group by
' Utilities.VERSION1. It then shows the station photo, which for the Guatemala market is cropped
' to a band sized by a local file's length, sets print margins, resolves the station ID and loads
' the station's rows. Finally it translates the control captions. The handler, setForm and
' setForm_With_Overrides all fill the shared fields dt, dt2, dr and dr2 before calling Fill_Form
' or Fill_Form_Empty, with formEmpty deciding which one runs.
Imports System.IO
Imports System.Net
Imports System.Drawing.Imaging
Imports System.Reflection

Partial Public Class frm1P_Paraguay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in this order: lookup captions, photo, print settings, data rows, then
    ''' translation. Me.Text is translated last, after the station ID has been appended to it.
    ''' </summary>
    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If BD.QueryView("select MODELED from PRODS where Ref_Prod = 4 ").Rows(0)(0) = 0 Then
        End If

        Dim bitmap1 As Bitmap
        ' The two branches differ only in the lookup group used for the radio buttons:
        ' TYPE_OF_OPERATION when VERSION1 is above 1, otherwise TYPE_OF_OPERATION2. The layout
        ' labels are handled the same way in both.
        If Utilities.VERSION1 > 1 Then

            ' The SQL IF returns the column named by Utilities.Language, or CODE_NAME when that
            ' column holds an empty string. Language is concatenated in as a column name, so it
            ' must name an existing LK column.
            Dim Query = "select BASE_CODE,LK_GRP_NAME, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'"
            Dim tab As DataTable = BD.QueryView(Query)
            ' DataView.Table returns tab, so this is simply tab's default view. That one view is
            ' reused below by changing its RowFilter.
            Dim dv As DataView = tab.DefaultView.Table.DefaultView

            ' Each radio button's Tag holds its BASE_CODE. A button with no matching row keeps its
            ' designer text, and the radioDORVANEX field ends up holding the last radio button
            ' found.
            For Each ctrl In gbTipoOperacion.Controls
                If TypeOf ctrl Is RadioButtonDORVANEX Then
                    radioDORVANEX = ctrl
                    dv.RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                    If dv.Count > 0 Then
                        ' If several rows match, the first row in view order supplies the caption.
                        CType(radioDORVANEX, ButtonBase).Text = dv.ToTable.Rows(0)("name")
                    End If
                End If
            Next

            ' Layout codes 0 to 3 each drive one label, which is shown only when its row exists.
            ' For example, if LK holds only codes 0 and 1, lblLayout2 and lblLayout3 are hidden.
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '0'"
            If dv.Count > 0 Then
                lblLayout0.Text = dv.ToTable.Rows(0)("name")
                lblLayout0.Visible = True
            Else
                lblLayout0.Visible = False
            End If
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '1'"
            If dv.Count > 0 Then
                lblLayout1.Text = dv.ToTable.Rows(0)("name")
                lblLayout1.Visible = True
            Else
                lblLayout1.Visible = False
            End If
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '2'"
            If dv.Count > 0 Then
                lblLayout2.Text = dv.ToTable.Rows(0)("name")
                lblLayout2.Visible = True
            Else
                lblLayout2.Visible = False
            End If
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '3'"
            If dv.Count > 0 Then
                lblLayout3.Text = dv.ToTable.Rows(0)("name")
                lblLayout3.Visible = True
            Else
                lblLayout3.Visible = False
            End If
        Else

            Dim Query = "select BASE_CODE,LK_GRP_NAME, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION2' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'"
            Dim tab As DataTable = BD.QueryView(Query)
            Dim dv As DataView = tab.DefaultView.Table.DefaultView

            For Each ctrl In gbTipoOperacion.Controls
                If TypeOf ctrl Is RadioButtonDORVANEX Then
                    radioDORVANEX = ctrl
                    dv.RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION2' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                    If dv.Count > 0 Then
                        CType(radioDORVANEX, ButtonBase).Text = dv.ToTable.Rows(0)("name")
                    End If
                End If
            Next

            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '0'"
            If dv.Count > 0 Then
                lblLayout0.Text = dv.ToTable.Rows(0)("name")
                lblLayout0.Visible = True
            Else
                lblLayout0.Visible = False
            End If
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '1'"
            If dv.Count > 0 Then
                lblLayout1.Text = dv.ToTable.Rows(0)("name")
                lblLayout1.Visible = True
            Else
                lblLayout1.Visible = False
            End If
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '2'"
            If dv.Count > 0 Then
                lblLayout2.Text = dv.ToTable.Rows(0)("name")
                lblLayout2.Visible = True
            Else
                lblLayout2.Visible = False
            End If
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '3'"
            If dv.Count > 0 Then
                lblLayout3.Text = dv.ToTable.Rows(0)("name")
                lblLayout3.Visible = True
            Else
                lblLayout3.Visible = False
            End If

        End If


        'PHOTO==============================================================================================================================

        If Not myOutlID > 0 AndAlso Estacion > 0 Then myOutlID = Estacion
        ' The photo URL is PHOTOS_DIR followed by the ID and "A.JPG", so ID 57 gives PHOTOS_DIR &
        ' "57A.JPG". A Bitmap built from a stream needs that stream for its whole lifetime, so the
        ' MemoryStream stays open.
        If Utilities.Web_Exist(Utilities.PHOTOS_DIR & myOutlID & "A.JPG") Then
            Dim wc As New WebClient()
            Dim bytes As Byte() = wc.DownloadData(Utilities.PHOTOS_DIR & myOutlID & "A.JPG")
            wc.Dispose()
            Dim ms As New MemoryStream(bytes)
            bitmap1 = New Bitmap(ms)
            PictureBox3.Image = bitmap1
        Else
            ' With no photo the image is cleared, and the Guatemala crop below is skipped.
            PictureBox3.Image = Nothing
        End If

        PictureBox3.SizeMode = PictureBoxSizeMode.Zoom
        Dim x As Integer
        Dim y As Integer
        Dim w As Integer
        Dim h As Integer
        x = 0
        ' Like with no wildcards is an exact match on the uppercased name. The crop band's size
        ' grows with the file's length. For example, a 250 KB file is 256000 bytes, which is above
        ' 204800, so y=290, w=800 and h=325. A missing file gives length 0 and the smallest band:
        ' y=200, w=490, h=240.
        If Utilities.Market_Name.ToUpper Like "GUATEMALA" Then
            Dim fiL As New FileInfo("X:\DORVANEX_AREA\Market 2017\Guatemala\L\" & myOutlID & "L.JPG")
            Dim lenL As Long = 0
            If fiL.Exists Then lenL = fiL.Length
            If lenL > 300 * 1024 Then
                y = 320
                w = 900
                h = 425
            ElseIf lenL > 200 * 1024 Then
                y = 290
                w = 800
                h = 325
            ElseIf lenL > 150 * 1024 Then
                y = 250
                w = 800
                h = 300
            ElseIf lenL > 100 * 1024 Then
                y = 210
                w = 680
                h = 260
            Else
                y = 200
                w = 490
                h = 240
            End If

            If PictureBox3.Image IsNot Nothing Then
            ' The source and target rectangles have the same size, so the band at (0, y) is copied
            ' without scaling. Any part that falls outside the source photo stays blank.
            bitmap1 = New Bitmap(w, h)

            Using g As Graphics = Graphics.FromImage(bitmap1)
                Dim from As New Rectangle(x, y, w, h)
                Dim [to] As New Rectangle(0, 0, w, h)
                g.DrawImage(PictureBox3.Image, [to], from, GraphicsUnit.Pixel)

            End Using
            ' The old image is kept in a variable and disposed only after the PictureBox holds the
            ' new one, so the control never points at a disposed image.
            Dim bmOriginal As Image = PictureBox3.Image
            PictureBox3.Image = bitmap1
            bmOriginal.Dispose()
            End If

        End If
        'End Upload Photo ===================================================================================================================================


        'Forçar margens - para não dar problema na impressão----------------------------------------------------------------------------
        Dim margins As New Printing.Margins(10, 10, 10, 10)
        ' Margins are in hundredths of an inch, so 10 means 0.1 inch on each side.
        PrintDocument1.DefaultPageSettings.Margins = margins
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' The photo section above applies the same Estacion fallback first, so it uses the
        ' station's ID. When neither ID is positive, a message is shown and loading continues with 0.
        If Not myOutlID > 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If
        ' For example, ID 57 gives the title "Atributos de la Estación - 57" before translation.
        Me.Text = "Atributos de la Estación - " & myOutlID


        '***************************************
        ' Setting OUTL and/or OUTL_TAC dataTables
        If IS_THIS_A_TACTIC Then
            ' In the tactic path the rows come from OUTL_TAC, keyed by both outlet ID and tactic
            ' ID.
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")
            ' With TAC_TYPE 2, dt2 shares the tactic table; otherwise dt2 is read from OUTL.
            ' Rows(0) requires the tactic row to exist.
            If BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0)(0) = 2 Then
                dt2 = dt
            Else
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            End If
            ' Unlike setForm, this path does not check the row count before taking Rows(0).
            dr = dt.Rows(0)
            dr2 = dt2.Rows(0)
            If formEmpty Then
                Fill_Form_Empty()
            Else
                Fill_Form()
            End If
        Else
            ' Outside the tactic path, setForm loads the OUTL row and makes dt2 the same table.
            setForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        End If

        'SET COMBO BOX DORVANEX
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        '------------------------------------------------------------------------------------------------------------------------------------------
        '******************************************************************************************************************************************
        'TRANSLATE=========================================================================
        ToolTip1.RemoveAll()
        ' RemoveAll clears all tooltips and Active re-enables them.
        ToolTip1.Active = True

        Dim c As Object


        ' Only direct children of Panel1 are covered, and only those whose TypeName is exactly
        ' Label, Button or CheckBox, so derived types such as RadioButtonDORVANEX are skipped. A
        ' failed translation shows its message and the loop goes on to the next control.
        For Each c In Panel1.Controls
            If TypeName(c) = "Label" Or TypeName(c) = "Button" Or TypeName(c) = "CheckBox" Then
                Try
                    c.Text = Utilities.Translated_Str(c.Text)
                Catch exp As Exception
                    MsgBox(exp.Message)

                End Try
            End If
        Next
        Me.Text = Utilities.Translated_Str(Me.Text)

    End Sub


    ''' <summary>
    ''' dt2 is the same table as dt, so dr and dr2 are the same row. When the query returns no rows,
    ''' nothing is filled and dr and dr2 keep any earlier values.
    ''' </summary>
    Public Sub setForm(ByVal query As String)
        dt = BD.queryDataTable(query) ' CONFIG
        dt2 = dt
        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            dr2 = dt2.Rows(0)
            If formEmpty Then
                Fill_Form_Empty()

            Else
                Fill_Form()

            End If
        End If
    End Sub
    ''' <summary>
    ''' This requires the query to return at least one row, because Rows(0) is read without a check.
    ''' dt2 is the same table as dt, so the nulls written below are also seen through dr2. Unlike
    ''' the Load handler, tabComboDORVANEX is reloaded here before filling.
    ''' </summary>
    Public Sub setForm_With_Overrides(ByVal query As String)
        dt = BD.queryDataTable(query) ' CONFIG
        dt2 = dt
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)

        ''''''PARAGUAY, THE GAS & DIESEL VOLUMES WONT BE INCLUDED, BECAUSE THESE FIELDS WILL BE SLASHED OUT. PARAGUAY CONFIDENTIALITY.
        dr = dt.Rows(0)
        ' VB names are case-insensitive, so Dr is the same field as dr. Only the in-memory row is
        ' changed.
        Dr("P1_Vol") = DBNull.Value
        Dr("P2_Vol") = DBNull.Value
        Dr("P3_Vol") = DBNull.Value
        Dr("P4_Vol") = DBNull.Value
        Dr("GAS_ATTD_GRD1_PRICE") = DBNull.Value
        Dr("GAS_ATTD_GRD2_PRICE") = DBNull.Value
        Dr("GAS_ATTD_GRD3_PRICE") = DBNull.Value
        Dr("GAS_SELF_GRD1_PRICE") = DBNull.Value
        Dr("GAS_SELF_GRD2_PRICE") = DBNull.Value
        Dr("GAS_SELF_GRD3_PRICE") = DBNull.Value
        Dr("CST_PRICE_1") = DBNull.Value
        Dr("CST_PRICE_2") = DBNull.Value
        Dr("CST_PRICE_3") = DBNull.Value
        Dr("DSL_ATTD_GRD1_PRICE") = DBNull.Value
        Dr("DSL_SELF_GRD1_PRICE") = DBNull.Value
        Dr("CNG_PRICE") = DBNull.Value
        '***************************************************************************************
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        '------------------------------------------------------------------------------------------------------------------------------------------

        If formEmpty Then
            Fill_Form_Empty()

        Else
            Fill_Form()

        End If
    End Sub

End Class
