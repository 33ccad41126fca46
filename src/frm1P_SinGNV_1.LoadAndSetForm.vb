' Loads a store-attributes form. It fills radio button and layout label captions from the LK
' lookup table in the current language, resolves the store id, downloads and crops the store
' photo, and sets print defaults. It then loads the store record, or a tactic record, into the
' shared dt/dr and dt2/dr2 fields and fills the form. Finally it translates plain captions.
' set_is_a_Tactic and iniID only take effect if called before Load runs, because Load reads
' IS_THIS_A_TACTIC, myTacticID and myOutlID.
Partial Public Class frm1P_SinGNV_1
    Inherits System.Windows.Forms.Form

    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents RectangleShape9 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape7 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape6 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape5 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape11 As Microsoft.VisualBasic.PowerPacks.RectangleShape

    ''' <summary>
    ''' Switches Load to the tactic branch, which reads OUTL_TAC by store id and this tactic id
    ''' instead of going through setForm.
    ''' </summary>
    Public Sub set_is_a_Tactic(tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub
    ''' <summary>
    ''' Sets the store id Load uses; a value of zero or below makes Load fall back to Estacion.
    ''' </summary>
    Public Sub iniID(ID As Integer)
        myOutlID = ID
    End Sub
    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If BD.QueryView("select MODELED from PRODS where Ref_Prod = 4 ").Rows(0)(0) = 0 Then

        End If


        Dim DTLookup As DataTable

        ' Version1 above 1 takes radio captions from the TYPE_OF_OPERATION group, otherwise from
        ' TYPE_OF_OPERATION2; the layout labels come from FORECOURT_LAYOUT in both branches.
        ' Language is spliced in as a column name, and CODE_NAME is used when that column holds an
        ' empty string.
        If Version1 > 1 Then
            DTLookup = BD.QueryView(
                "select BASE_CODE,LK_GRP_NAME, " &
                "if(" & Language & " = '',CODE_NAME," & Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION'" &
                " or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")


            ' One view is reused, and each RowFilter assignment replaces the previous filter
            ' rather than narrowing it.
            Dim DV As DataView = DTLookup.DefaultView.Table.DefaultView
            For Each bt In gbTipoOperacion.Controls
                If TypeOf bt Is RadioButtonDORVANEX Then
                    radioDORVANEX = bt
                    ' The radio button's Tag is matched against BASE_CODE; with no matching row
                    ' the button keeps its designer text.
                    DV.RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                    If DV.Count > 0 Then
                        radioDORVANEX.Text = DV.ToTable.Rows(0)("name")
                    End If
                End If
            Next
            ' Each of the layout codes 0 to 3 shows its label only when a lookup row exists, and
            ' hides it otherwise.
            DV.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '0'"
            If DV.Count > 0 Then
                lblLayout0.Text = DV.ToTable.Rows(0)("name")
                lblLayout0.Visible = True
            Else
                lblLayout0.Visible = False
            End If

            DV.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '1'"
            If DV.Count > 0 Then
                lblLayout1.Text = DV.ToTable.Rows(0)("name")
                lblLayout1.Visible = True
            Else
                lblLayout1.Visible = False
            End If

            DV.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '2'"
            If DV.Count > 0 Then
                lblLayout2.Text = DV.ToTable.Rows(0)("name")
                lblLayout2.Visible = True
            Else
                lblLayout2.Visible = False
            End If
            DV.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '3'"
            If DV.Count > 0 Then
                lblLayout3.Text = DV.ToTable.Rows(0)("name")
                lblLayout3.Visible = True
            Else
                lblLayout3.Visible = False
            End If
        Else
            Dim DTT As DataTable

            DTT = BD.QueryView(
                "select BASE_CODE,LK_GRP_NAME, " &
                "if(" & Language & " = '',CODE_NAME," & Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION2'" &
                " or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")


            Dim DV As DataView = DTT.DefaultView.Table.DefaultView
            For Each bt In gbTipoOperacion.Controls
                If TypeOf bt Is RadioButtonDORVANEX Then
                    radioDORVANEX = bt
                    ' Same matching as the other branch, but against the TYPE_OF_OPERATION2 group.
                    DV.RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION2' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                    If DV.Count > 0 Then
                        radioDORVANEX.Text = DV.ToTable.Rows(0)("name")
                    End If
                End If
            Next
            DV.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '0'"
            If DV.Count > 0 Then
                lblLayout0.Text = DV.ToTable.Rows(0)("name")
                lblLayout0.Visible = True
            Else
                lblLayout0.Visible = False
            End If

            DV.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '1'"
            If DV.Count > 0 Then
                lblLayout1.Text = DV.ToTable.Rows(0)("name")
                lblLayout1.Visible = True
            Else
                lblLayout1.Visible = False
            End If

            DV.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '2'"
            If DV.Count > 0 Then
                lblLayout2.Text = DV.ToTable.Rows(0)("name")
                lblLayout2.Visible = True
            Else
                lblLayout2.Visible = False
            End If
            DV.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '3'"
            If DV.Count > 0 Then
                lblLayout3.Text = DV.ToTable.Rows(0)("name")
                lblLayout3.Visible = True
            Else
                lblLayout3.Visible = False
            End If

        End If


        ' If neither iniID nor Estacion supplied a positive id, the message is shown but loading
        ' continues with that id in file names and queries.
        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If

        ' The photo is named <id>L.JPG under Photos_Dir; its bytes are downloaded and decoded into
        ' a bitmap. When it is absent the image is cleared, so the crop below draws nothing.
        If Web_Exist(Photos_Dir & myOutlID & "L.JPG") Then
            Dim binPhoto As Byte()
            Dim bmp3 As Bitmap
            Using wc As New System.Net.WebClient()
                binPhoto = wc.DownloadData(Photos_Dir & myOutlID & "L.JPG")
            End Using
            bmp3 = New Bitmap(New System.IO.MemoryStream(binPhoto))

            PictureBox3.Image = bmp3
        Else
            PictureBox3.Image = Nothing
        End If

        PictureBox3.SizeMode = PictureBoxSizeMode.Zoom

        Dim X = 0
        Dim Y As Integer

        Dim myImagepath = ""
        ' The machine name picks the local folder; that file is only measured for its size and is
        ' never drawn.
        If My.Computer.Name = "DEV-PC01" Then
            myImagepath = "C:\DORVANEX\2017"
        Else
            myImagepath = "X:\DORVANEX_AREA\Market 2017"
        End If

        Dim Height As Integer
        Dim Width As Integer
        Dim My_FileInfo As New System.IO.FileInfo(myImagepath & "\Guatemala\" & "L\" & myOutlID & "L.JPG")
        ' A missing local file counts as zero bytes and falls to the smallest crop.
        Dim My_FileLength As Long = If(My_FileInfo.Exists, My_FileInfo.Length, 0)

        ' Crop size comes from the local file's byte length, not from the downloaded image's pixel
        ' size. A 250,000-byte file passes 204800 (200 KiB) but not 307200 (300 KiB), so an
        ' 800x325 area starting 290 pixels down is kept. A file that does not exist counts as
        ' zero bytes.
        If My_FileLength > 307200 Then
            Y = 320
            Width = 900
            Height = 425
        ElseIf My_FileLength > 204800 Then
            Y = 290
            Width = 800
            Height = 325
        ElseIf My_FileLength > 153600 Then
            Y = 250
            Width = 800
            Height = 300
        ElseIf My_FileLength > 102400 Then
            Y = 210
            Width = 680
            Height = 260
        Else
            Y = 200
            Width = 490
            Height = 240
        End If


        ' The crop is drawn into a new bitmap of the chosen size, which replaces the displayed
        ' image. With no photo, this blank bitmap is shown.
        Dim bmp2 As New Bitmap(Width, Height)

        ' Create the destination rectangle for drawing the new image
        Dim Destination As New Rectangle(0, 0, Width, Height)

        Using g As Graphics = Graphics.FromImage(bmp2)

            ' This rectangle is used to specifiy the source part of the original image.
            Dim Source As New Rectangle(X, Y, Width, Height)
            ' Here the the source portion of the original image is drawn to the
            ' destination image.
            If PictureBox3.Image IsNot Nothing Then
                ' Copies the area starting at column 0, row Y of the downloaded photo into the new
                ' bitmap at the same pixel size, with no scaling.
                g.DrawImage(PictureBox3.Image, Destination, Source, GraphicsUnit.Pixel)
            End If
        End Using

        Me.PictureBox3.Image = bmp2

        ' Margins are in hundredths of an inch, so each side gets a tenth of an inch.
        Dim margins As New Printing.Margins(10, 10, 10, 10)

        With PrintDocument1.DefaultPageSettings
            .Margins = margins
            .Landscape = False
            .PrinterSettings.FromPage = 0
            .PrinterSettings.ToPage = 170
            .PrinterSettings.PrintRange = Printing.PrintRange.Selection
        End With
        Me.Text = "Atributos de la Estación - " & myOutlID
        If IS_THIS_A_TACTIC Then
            ' dt holds the tactic row. When its TAC_TYpe is 2, dt2 is that same table; otherwise
            ' dt2 is the store's base OUTL row. Both queries expect the tactic row to exist, since
            ' Rows(0) is read without a count check.
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")
            If BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0)(0) = 2 Then
                dt2 = dt
            Else
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            End If
            dr = dt.Rows(0)
            dr2 = dt2.Rows(0)
            ' formEmpty selects the filler; both fillers read dr and dr2, which must be set first.
            If formEmpty Then
                Call Fill_Form_Empty()
            Else
                Call Fill_Form()
            End If

        Else
            setForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        End If

        ' Caches the whole LK table ordered by BASE_CODE, with the language-specific name in the
        ' second column and the group name in the third.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        ' Existing tooltips are dropped and the tooltip component is re-enabled before any others
        ' are added.
        ToolTip1.RemoveAll()
        ToolTip1.Active = True
        ' TypeName matches exact type names, so subclasses such as RadioButtonDORVANEX are
        ' skipped. Only the panel's direct children are visited.
        For Each objControl In Panel1.Controls
            ' TypeName matches exact type names, so subclasses such as RadioButtonDORVANEX are
            ' left untranslated. Only the panel's direct children are visited.
            If TypeName(objControl) = "Label" Or TypeName(objControl) = "Button" Or TypeName(objControl) = "CheckBox" Then
                Try
                    ' A failed translation shows its message and the loop moves on to the next
                    ' control.
                    objControl.Text = Translated_Str(objControl.text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Next
        ' The caption is translated after the store id was appended, so the whole string, id
        ' included, goes to Translated_Str.
        Me.Text = Translated_Str(Me.Text)
    End Sub
    ''' <summary>
    ''' Loads the row that query returns and fills the form from it. dt2 and dr2 are the same table
    ''' and row as dt and dr, so the fillers see one record as both the edited row and the base row.
    ''' An empty result leaves dr and dr2 unchanged and fills nothing.
    ''' </summary>
    Public Sub setForm(ByVal query As String)
        dt = BD.queryDataTable(query)
        dt2 = dt
        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            dr2 = dt2.Rows(0)
            If formEmpty Then
                Call Fill_Form_Empty()
            Else
                Call Fill_Form()
            End If
        Else
        End If
    End Sub
End Class
