' Prepares a station attribute form when it loads and fills it from one database row. On load it
' tags two text boxes by country and resolves the outlet id. It then fetches the facade photo and
' may crop it, sets print defaults, loads the row, and translates control captions. Rows are
' placed in the shared fields dt, dt2, dr and dr2 before Fill_Form or Fill_Form_Empty is called,
' and formEmpty picks which one runs. setForm and setForm_With_Overrides load a row from a
' caller-supplied query; the override variant blanks price and volume columns first.
Imports System.IO
Imports System.Net

Partial Public Class frm1P_PRReduced
    Inherits System.Windows.Forms.Form

    Private Sub ROForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The country match is exact and case-sensitive. MEXICO gives both boxes the same FP_GAS
        ' tag, and every other country gives each box its own tag.
        If Country_name = "MEXICO" Then
            TextBox45.Tag = "FP_GAS"
            TextBox46.Tag = "FP_GAS"
        Else
            TextBox45.Tag = "LATY_NUM"
            TextBox46.Tag = "LONX_NUM"
        End If


        If Country_name = "PUERTO RICO" Then
        End If

        ' Reads Rows(0) directly, so it needs at least one PRODS row with Ref_Prod 4.
        If BD.QueryView("select MODELED from PRODS where Ref_Prod = 4 ").Rows(0).Item(0) = 0 Then
        End If


        Dim Bmtemp As System.Drawing.Bitmap


        ' A Version1 above 1 queries the TYPE_OF_OPERATION group, and otherwise
        ' TYPE_OF_OPERATION2. The name column falls back to CODE_NAME when the current language
        ' column is empty.
        If Version1 > 1 Then
            Dim dtx1 As DataTable, dv1 As DataView
            dtx1 = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Language & " = '',CODE_NAME," & Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
            dv1 = dtx1.DefaultView.Table.DefaultView
            dv1.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '0'"
        Else
            Dim dtx1 As DataTable, dv1 As DataView
            dtx1 = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Language & " = '',CODE_NAME," & Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION2' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
            dv1 = dtx1.DefaultView.Table.DefaultView
        End If

        ' A non-positive myOutlID is replaced by Estacion when that is positive. If neither is
        ' positive, only a message is shown and loading carries on with the old id.
        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If

        'LOADING OUTLET SIGNBOARD: FACADE
        If Web_Exist(Photos_Dir & myOutlID & "A.JPG") Then
            ' The whole photo is downloaded into memory and the bitmap is built from that stream.
            ' Bmtemp is assigned only on this branch.
            Using wc As New WebClient()
                Bmtemp = New Bitmap(New MemoryStream(wc.DownloadData(Photos_Dir & myOutlID & "A.JPG")))
            End Using
            PictureBox3.Image = Bmtemp
        Else
            PictureBox3.Image = Nothing
        End If
        PictureBox3.SizeMode = PictureBoxSizeMode.Zoom

        ' The match is case-insensitive because the market name is lowered first. The crop box is
        ' picked from the byte length of the local L photo for the outlet, and x1 stays 0.
        If Market_Name.ToLower.Contains("guatemala1") Then
            Dim x1 As Integer = 0
            Dim y1 As Integer = 320
            Dim w1 As Integer = 900
            Dim h1 As Integer = 425


            Dim filepath As String = ""
            If My.Computer.Name = "DEVPC-01" Then filepath = "C:\DORVANEX\2017" Else filepath = "Z:"

            ' The length checks run from the largest threshold down, and the first one exceeded
            ' wins. For example, 250000 bytes fails the 307200 check and passes 204800, giving y1
            ' 290 with an 800 by 325 box. A missing file or one of 102400 bytes or less gets 200,
            ' 490 by 240.
            If Not File.Exists(filepath & "\Guatemala\L\" & myOutlID & "L.JPG") Then
                y1 = 200 : w1 = 490 : h1 = 240
            ElseIf New FileInfo(filepath & "\Guatemala\L\" & myOutlID & "L.JPG").Length > 307200 Then
                y1 = 320
                w1 = 900
                h1 = 425
            ElseIf New FileInfo(filepath & "\Guatemala\L\" & myOutlID & "L.JPG").Length > 204800 Then
                y1 = 290
                w1 = 800
                h1 = 325
            ElseIf New FileInfo(filepath & "\Guatemala\L\" & myOutlID & "L.JPG").Length > 153600 Then
                y1 = 250
                w1 = 800
                h1 = 300
            ElseIf New FileInfo(filepath & "\Guatemala\L\" & myOutlID & "L.JPG").Length > 102400 Then
                y1 = 210
                w1 = 680
                h1 = 260
            Else
                y1 = 200 : w1 = 490 : h1 = 240
            End If

            ' Crops only when a facade image was loaded. The source rectangle at (x1, y1) is drawn
            ' into a new w1 by h1 bitmap at the origin.
            If PictureBox3.Image IsNot Nothing Then
            Dim cropBmp As New Bitmap(w1, h1)
            Using g As Graphics = Graphics.FromImage(cropBmp)
                Dim cropArea As New Rectangle(x1, y1, w1, h1)
                Dim cropped As New Rectangle(0, 0, w1, h1)
                g.DrawImage(PictureBox3.Image, cropped, cropArea, GraphicsUnit.Pixel)
            End Using

            ' The original image is disposed only after the PictureBox holds the crop, so the box
            ' never points at a disposed image.
            Dim bmOriginal As Image = PictureBox3.Image
            PictureBox3.Image = cropBmp
            bmOriginal.Dispose()
            End If

        End If


        'BEGIN PRINTER_SETTINGS
        Dim pagemargins As New Drawing.Printing.Margins(10, 10, 10, 10)
        ' Margins use hundredths of an inch. The range is Selection with pages 0 to 170, in
        ' portrait.
        With PrintDocument1.DefaultPageSettings
            .Margins = pagemargins
            .Landscape = False
            .PrinterSettings.FromPage = 0
            .PrinterSettings.ToPage = 170
            .PrinterSettings.PrintRange = Drawing.Printing.PrintRange.Selection
        End With
        'END PRINTER_SETTINGS 


        Me.Text = "Atributos de la Estación - " & myOutlID
        'GET_DATA_&_SET_FORM
        If IS_THIS_A_TACTIC Then
            ' For a tactic, dt holds the OUTL_TAC row for this outlet and tactic.
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")
            ' A TAC_TYpe of 2 makes dt2 the same table as dt, and any other type reads dt2 from
            ' OUTL. Both queries read Rows(0), so each must return a row.
            If BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0).Item(0) = 2 Then
                dt2 = dt
            Else
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            End If
            dr = dt.Rows(0) : dr2 = dt2.Rows(0)
            If formEmpty Then Fill_Form_Empty() Else Fill_Form()

        Else
            ' Outlets that are not tactics go through setForm, which skips filling when no row
            ' comes back.
            setForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        End If

        ' The lookup table holds every LK code with its language name.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        ToolTip1.RemoveAll()
        ToolTip1.Active = True


        'TRANSLATIONS
        For Each mycontrol In Panel1.Controls
            ' TypeName gives the runtime class name, so only these exact classes are translated,
            ' at most three levels below Panel1. A failed translation shows its message and the
            ' loop continues with the next control.
            If TypeName(mycontrol) = "GroupBox" Then
                Try
                    mycontrol.Text = Translated_Str(mycontrol.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                For Each innerC In mycontrol.Controls
                    If TypeName(innerC) = "Label" Or TypeName(innerC) = "Button" Or TypeName(innerC) = "CheckBox" Or TypeName(innerC) = "RadioButtonDORVANEX" Then
                        Try
                            innerC.Text = Translated_Str(innerC.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            ElseIf TypeName(mycontrol) = "Panel" Then
                For Each innerC In mycontrol.Controls
                    If TypeName(innerC) = "GroupBox" Then
                        Try
                            innerC.Text = Translated_Str(innerC.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                        For Each labelx In innerC.Controls
                            If TypeName(labelx) = "Label" Or TypeName(labelx) = "Button" Or TypeName(labelx) = "CheckBox" Or TypeName(labelx) = "RadioButtonDORVANEX" Then
                                Try
                                    labelx.Text = Translated_Str(labelx.Text)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End If
                        Next
                    ElseIf TypeName(innerC) = "Label" Or TypeName(innerC) = "Button" Or TypeName(innerC) = "CheckBox" Or TypeName(innerC) = "RadioButtonDORVANEX" Then
                        Try
                            innerC.Text = Translated_Str(innerC.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            ElseIf TypeName(mycontrol) = "Label" Or TypeName(mycontrol) = "Button" Or TypeName(mycontrol) = "CheckBox" Or TypeName(mycontrol) = "RadioButtonDORVANEX" Then
                Try
                    mycontrol.Text = Translated_Str(mycontrol.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

        Next
        ' The title is translated after the outlet id has been appended, so the whole string, id
        ' included, is passed.
        Me.Text = Translated_Str(Me.Text)
    End Sub

    ''' <summary>
    ''' An empty result leaves dt as an empty table, keeps the previous dr and dr2, and fills
    ''' nothing.
    ''' </summary>
    Sub setForm(ByVal query As String)
        dt = BD.queryDataTable(query) : dt2 = dt
        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0) : dr2 = dt2.Rows(0)
            If formEmpty Then Fill_Form_Empty() Else Fill_Form()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Unlike setForm, this reads Rows(0) with no count check, so the query must return a row.
    ''' </summary>
    Sub setForm_With_Overrides(ByVal query As String)
        dt = BD.queryDataTable(query) : dt2 = dt
        dr = dt.Rows(0) : dr2 = dt2.Rows(0)


        dr = dt.Rows(0)
        ' The clearing happens in the in-memory DataRow, so the fill shows these fields blank.
        ' Because dt2 is the same table as dt, dr2 is the same row and sees the nulls too.
        dr("P1_Vol") = DBNull.Value
        dr("P2_Vol") = DBNull.Value
        dr("P3_Vol") = DBNull.Value
        dr("P4_Vol") = DBNull.Value

        dr("GAS_ATTD_GRD1_PRICE") = DBNull.Value
        dr("GAS_ATTD_GRD2_PRICE") = DBNull.Value
        dr("GAS_ATTD_GRD3_PRICE") = DBNull.Value

        dr("GAS_SELF_GRD1_PRICE") = DBNull.Value
        dr("GAS_SELF_GRD2_PRICE") = DBNull.Value
        dr("GAS_SELF_GRD3_PRICE") = DBNull.Value

        dr("CST_PRICE_1") = DBNull.Value
        dr("CST_PRICE_2") = DBNull.Value
        dr("CST_PRICE_3") = DBNull.Value

        dr("DSL_ATTD_GRD1_PRICE") = DBNull.Value
        dr("DSL_SELF_GRD1_PRICE") = DBNull.Value
        dr("CNG_PRICE") = DBNull.Value

        ' Reloads the same lookup table as the form load, so the fill below has the codes even
        ' when the load has not run.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        If formEmpty Then Fill_Form_Empty() Else Fill_Form()


    End Sub

End Class
