' Prepares the station-attributes form when it loads. It adapts fields to the country, names the
' operation radio buttons and layout labels from the LK lookup rows in the current language, and
' loads the outlet photo, cropping it for one market. It then sets print margins, resolves the
' outlet ID, loads the outlet or tactic record and translates the captions. The Load handler reads
' myOutlID, IS_THIS_A_TACTIC and myTacticID, so set_is_a_Tactic and iniID only take effect here if
' they are called before the form is shown.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Imports GMap.NET
Partial Public Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

    Private Sub ROForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The two text boxes get a different Tag by country. For Mexico their labels are emptied
        ' rather than hidden, so the layout keeps its spacing.
        If Utilities.Country_name = "MEXICO" Then
            Label69.Text = ""
            Label76.Text = ""
            TextBox45.Tag = "FP_GAS"
            TextBox46.Tag = "FP_GAS"
        Else
            TextBox45.Tag = "LATY_NUM"
            TextBox46.Tag = "LONX_NUM"
            Label69.Text = "LAT"
            Label76.Text = "Lon"
        End If

        ' Hidden only for Puerto Rico; no other branch sets these controls back to visible, so
        ' other countries keep the designer's visibility.
        If Utilities.Country_name = "PUERTO RICO" Then

            Label29.Visible = False
            Label19.Visible = False
            Label108.Visible = False
            Label20.Visible = False
            TextBox50.Visible = False
            TextBox19.Visible = False
            TextBox20.Visible = False
            CheckBox12.Visible = False
            CheckBox15.Visible = False
            Label12.Visible = False
            Label112.Visible = False
            GroupBox2.Visible = False
            Label117.Visible = False

        End If

        If BD.QueryView("select MODELED from PRODS where Ref_Prod = 4 ").Rows(0).Item(0) = 0 Then
        End If

        ' A version above 1 takes operation names from group TYPE_OF_OPERATION, and any other
        ' value from TYPE_OF_OPERATION2. The name column falls back to CODE_NAME when the column
        ' named by Utilities.Language holds an empty string.
        If Utilities.Version1 > 1 Then
            Dim dtOpe As DataTable = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
            ' This is the table's own default view. Each RowFilter assignment below replaces the
            ' previous one, so one view serves every lookup.
            Dim dvLK As DataView = dtOpe.DefaultView.Table.DefaultView

            Dim objeto
            ' Each radio button's Tag is matched against BASE_CODE and takes the first matching
            ' name. A button with no matching row keeps its designer text.
            For Each objeto In gbTipoOperacion.Controls
                If TypeOf objeto Is RadioButtonDORVANEX Then
                    radioDORVANEX = CType(objeto, RadioButtonDORVANEX)
                    dvLK.RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                    If dvLK.Count > 0 Then radioDORVANEX.Text = dvLK.ToTable.Rows(0)("name")
                End If
            Next

            ' Layout codes 0 to 3 each feed one label. A code with no LK row hides its label, so
            ' only the layouts defined in the table are shown.
            dvLK.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '0'"
            If dvLK.Count > 0 Then
                lblLayout0.Text = dvLK.ToTable.Rows(0)("name")
                lblLayout0.Visible = True
            Else
                lblLayout0.Visible = False
            End If

            dvLK.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '1'"
            If dvLK.Count > 0 Then
                lblLayout1.Text = dvLK.ToTable.Rows(0)("name")
                lblLayout1.Visible = True
            Else
                lblLayout1.Visible = False
            End If

            dvLK.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '2'"
            If dvLK.Count > 0 Then
                lblLayout2.Text = dvLK.ToTable.Rows(0)("name")
                lblLayout2.Visible = True
            Else
                lblLayout2.Visible = False
            End If

            dvLK.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '3'"
            If dvLK.Count > 0 Then
                lblLayout3.Text = dvLK.ToTable.Rows(0)("name")
                lblLayout3.Visible = True
            Else
                lblLayout3.Visible = False
            End If
        Else
            ' Same lookups as the branch above, differing only in the operation group name.
            Dim dtOpe As DataTable = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION2' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
            Dim dvLK As DataView = dtOpe.DefaultView.Table.DefaultView

            Dim objeto
            For Each objeto In gbTipoOperacion.Controls
                If TypeOf objeto Is RadioButtonDORVANEX Then
                    radioDORVANEX = CType(objeto, RadioButtonDORVANEX)
                    dvLK.RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION2' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                    If dvLK.Count > 0 Then radioDORVANEX.Text = dvLK.ToTable.Rows(0)("name")
                End If
            Next

            dvLK.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '0'"
            If dvLK.Count > 0 Then
                lblLayout0.Text = dvLK.ToTable.Rows(0)("name")
                lblLayout0.Visible = True
            Else
                lblLayout0.Visible = False
            End If

            dvLK.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '1'"
            If dvLK.Count > 0 Then
                lblLayout1.Text = dvLK.ToTable.Rows(0)("name")
                lblLayout1.Visible = True
            Else
                lblLayout1.Visible = False
            End If

            dvLK.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '2'"
            If dvLK.Count > 0 Then
                lblLayout2.Text = dvLK.ToTable.Rows(0)("name")
                lblLayout2.Visible = True
            Else
                lblLayout2.Visible = False
            End If

            dvLK.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '3'"
            If dvLK.Count > 0 Then
                lblLayout3.Text = dvLK.ToTable.Rows(0)("name")
                lblLayout3.Visible = True
            Else
                lblLayout3.Visible = False
            End If
        End If

        ' The photo is the outlet ID plus "A.JPG" under Photos_Dir. It is checked first, then
        ' downloaded into memory and decoded. Without it the image is cleared, which also skips
        ' the crop below.
        If Utilities.Web_Exist(Utilities.Photos_Dir & myOutlID & "A.JPG") Then
            Using wc As New WebClient()
                Dim bmp As Bitmap = New Bitmap(New MemoryStream(wc.DownloadData(Utilities.Photos_Dir & myOutlID & "A.JPG")))
                PictureBox3.Image = bmp
            End Using
        Else
            PictureBox3.Image = Nothing
        End If

        ' Zoom keeps the aspect ratio, whether the full photo or the cropped band ends up shown.
        PictureBox3.SizeMode = PictureBoxSizeMode.Zoom

        ' The crop applies only when a photo is shown and the market name contains "guatemala1",
        ' in any letter case.
        If Utilities.Market_Name.ToLower.Contains("guatemala1") AndAlso PictureBox3.Image IsNot Nothing Then
            ' Every branch below overwrites y, width and height. x stays 0, so the band always
            ' starts at the photo's left edge.
            Dim x As Integer = 0
            Dim y As Integer = 320
            Dim width As Integer = 900
            Dim height As Integer = 425
            Dim url As String = ""

            ' The folder holding the L.JPG file used for the size check depends on the machine
            ' name: one named machine uses a local folder, and all others use drive Z:.
            If My.Computer.Name = "DEV-PC01" Then
                url = "C:\DORVANEX\2017"
            Else
                url = "Z:"
            End If

            ' The crop band is chosen from the byte length of the local L.JPG file, but it is cut
            ' from the photo shown above. A missing L.JPG file takes the smallest band.
            ' For example, a 250000-byte file is over 204800 but not over
            ' 307200, so an 800x325 region is taken starting at y=290.
            If Not File.Exists(url & "\Guatemala\L\" & myOutlID & "L.JPG") Then
                y = 200
                width = 490
                height = 240
            ElseIf New FileInfo(url & "\Guatemala\L\" & myOutlID & "L.JPG").Length > 307200 Then
                y = 320
                width = 900
                height = 425
            ElseIf New FileInfo(url & "\Guatemala\L\" & myOutlID & "L.JPG").Length > 204800 Then
                y = 290
                width = 800
                height = 325
            ElseIf New FileInfo(url & "\Guatemala\L\" & myOutlID & "L.JPG").Length > 153600 Then
                y = 250
                width = 800
                height = 300
            ElseIf New FileInfo(url & "\Guatemala\L\" & myOutlID & "L.JPG").Length > 102400 Then
                y = 210
                width = 680
                height = 260
            Else
                y = 200
                width = 490
                height = 240
            End If

            ' The new bitmap is exactly the band's size, and DrawImage copies the source rectangle
            ' pixel for pixel at 1:1. Any part of the band that lies beyond the photo stays
            ' transparent.
            Dim bmSecundario As New Bitmap(width, height)

            Using g As Graphics = Graphics.FromImage(bmSecundario)
                Dim sourceRectangle = New Rectangle(x, y, width, height)
                Dim destinationRectangle = New Rectangle(0, 0, width, height)
                g.DrawImage(PictureBox3.Image, destinationRectangle, sourceRectangle, GraphicsUnit.Pixel)
            End Using

            ' The original is held in a local so it can be disposed only after the PictureBox has
            ' switched to the cropped bitmap.
            Dim bmOriginal As Image = PictureBox3.Image
            PictureBox3.Image = bmSecundario
            bmOriginal.Dispose()
        End If

        ' Margins are in hundredths of an inch, so each side is 0.1 inch. These settings change
        ' PrintDocument1's defaults in portrait, with pages 0 to 170 and a Selection range.
        Dim marginSpace As New Margins(10, 10, 10, 10)
        Dim printSpace As System.Drawing.Printing.PageSettings = PrintDocument1.DefaultPageSettings
        With printSpace
            .Margins = marginSpace
            .Landscape = False
            .PrinterSettings.FromPage = 0
            .PrinterSettings.ToPage = 170
            .PrinterSettings.PrintRange = PrintRange.Selection
        End With

        ' Zero or a negative ID counts as unset and falls back to Estacion. If that is also unset,
        ' a message is shown but loading goes on with the unset ID.
        If Not myOutlID > 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If
        Me.Text = "Atributos de la Estación - " & myOutlID

        ' In tactic mode dt holds the OUTL_TAC row. When that row's TAC_TYpe is 2, dt2 points to
        ' the same table as dt; otherwise dt2 holds the OUTL row. Rows(0) needs a matching
        ' OUTL_TAC row to exist.
        If IS_THIS_A_TACTIC = True Then
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")
            If BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0).Item(0) = 2 Then
                dt2 = dt
            Else
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            End If
        Else
            Call setForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        End If

        ' Holds every LK row ordered by BASE_CODE, with the translated name in the second column
        ' under the same empty-string fallback.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        ' Clears any tooltips left on the controls and makes sure the tooltip component is active.
        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        'Traducir Texto
        For Each objeto In Me.Panel1.Controls
            ' Translation walks Panel1 to a fixed depth: direct captioned controls, GroupBoxes and
            ' their children, and Panels with their GroupBoxes' children. Deeper controls are left
            ' untranslated. Types are matched by TypeName string, so subclasses of Label, Button
            ' or CheckBox are skipped. Each failure shows a message and the walk continues.
            If TypeName(objeto) = "GroupBox" Then
                Try
                    objeto.Text = Utilities.Translated_Str(objeto.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                For Each sobj In objeto.Controls
                    If TypeName(sobj) = "Label" _
                    Or TypeName(sobj) = "Button" _
                    Or TypeName(sobj) = "CheckBox" _
                    Or TypeName(sobj) = "RadioButtonDORVANEX" Then
                        Try
                            sobj.Text = Utilities.Translated_Str(sobj.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            ElseIf TypeName(objeto) = "Panel" Then
                For Each sobj In objeto.Controls
                    If TypeName(sobj) = "GroupBox" Then
                        Try
                            sobj.Text = Utilities.Translated_Str(sobj.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                        For Each sobj2 In sobj.Controls
                            If TypeName(sobj2) = "Label" _
                            Or TypeName(sobj2) = "Button" _
                            Or TypeName(sobj2) = "CheckBox" _
                            Or TypeName(sobj2) = "RadioButtonDORVANEX" Then
                                Try
                                    sobj2.Text = Utilities.Translated_Str(sobj2.Text)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End If
                        Next

                    ElseIf TypeName(sobj) = "Label" _
                    Or TypeName(sobj) = "Button" _
                    Or TypeName(sobj) = "CheckBox" _
                    Or TypeName(sobj) = "RadioButtonDORVANEX" Then
                        Try
                            sobj.Text = Utilities.Translated_Str(sobj.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            ElseIf TypeName(objeto) = "Label" _
            Or TypeName(objeto) = "Button" _
            Or TypeName(objeto) = "CheckBox" _
            Or TypeName(objeto) = "RadioButtonDORVANEX" Then
                Try
                    objeto.Text = Utilities.Translated_Str(objeto.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Next
        ' The title passed here already has the outlet ID appended.
        Me.Text = Utilities.Translated_Str(Me.Text)
    End Sub

    ''' <summary>
    ''' Sets the flag and tactic ID that the Load handler reads. Nothing in this class resets the
    ''' flag to False.
    ''' </summary>
    Public Sub set_is_a_Tactic(tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub


    ''' <summary>
    ''' Stores the outlet ID that the Load handler uses. Zero or a negative value makes it fall back
    ''' to Estacion.
    ''' </summary>
    Public Sub iniID(ID As Integer)
        myOutlID = ID
    End Sub

End Class
