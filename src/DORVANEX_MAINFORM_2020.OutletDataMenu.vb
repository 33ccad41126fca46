' Handlers on the main map form that act on the outlet last clicked on the map, the active
' product, CSV files and segment polygons. The data menu handler picks one of many outlet forms
' from the model, the application role, Version1, version_RO_FORM, the market name and the
' outlet's store type. It stores most of them in frmOpenForm and shows them over the map. The
' product combo handler updates Active_Product and the case label, then redraws markers and
' recentres DORVANEXMap. The CSV merge and segment drawing handlers run on their own.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports System.IO
Imports System.Drawing.Drawing2D
Imports Syncfusion.Windows.Forms.Tools

Partial Public Class DORVANEX_MAINFORM_2020
    Inherits RibbonForm

    ''' <summary>
    ''' Example: with Model "LAGAS", the Analyzer role, Version1 11, Active_Product 3 and a true
    ''' CST_STORE_TYPE, the outlet opens in frm_OnePG_CST. Otherwise it opens in
    ''' frmGasLatNew2analyzer. Each form gets iniID before Show, so it loads the outlet before it
    ''' appears.
    ''' </summary>
    Private Sub DataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DataToolStripMenuItem.Click
        If Utilities.Model = "LAGAS" Then
            If Utilities._AppID = Utilities.AppID.Analyzer Then
                If Utilities.Version1 >= 11 Then

                    ' Rows(0) needs the outlet to have a row in OUTL. The Boolean conversion makes
                    ' any nonzero store type count, while the Planner branch below tests for
                    ' exactly 3.
                    Dim myCST As Boolean = CType(BD.QueryView("Select CST_STORE_TYPE From OUTL Where OUTL_ID=" & CLng(Outlet_Clicked) & ";").Rows(0)(0), Boolean)
                    Dim Open_PG_For_CST As Boolean = (Utilities.Active_Product = 3 And myCST = True)

                    If Open_PG_For_CST Then
                        frmOpenForm = New frm_OnePG_CST
                        Dim xfrm = frmOpenForm
                        xfrm.iniID(Outlet_Clicked, DORVANEXMap)
                        xfrm.Show(Me)
                        xfrm = Nothing


                    Else
                        frmOpenForm = New frmGasLatNew2analyzer
                        frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                        frmOpenForm.Show(Me)
                    End If

                Else
                    ' Value 1 opens a survey form chosen by market, and 0 opens the two-tab form.
                    ' Any other value checks the market again, falling back to the one-pager.
                    If version_RO_FORM = 1 Then


                        If Market_Name.ToUpper() = "DORTAVEX" Then

                            Me.frmOpenForm = New frmGASluanda_Survey
                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                            ' Show is called without an owner here, so this form is not minimized
                            ' or closed together with the main form.
                            frmOpenForm.Show()


                        Else
                            frmOpenForm = New frmLA_GAS_SURVEY
                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                            frmOpenForm.Show(Me)
                        End If

                    Else
                        If version_RO_FORM = 0 Then
                            frmOpenForm = New frmLAGAS_2Tabs
                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                            frmOpenForm.Show(Me)
                        Else
                            If Market_Name.ToUpper() = "DORTAVEX" Then
                                Me.frmOpenForm = New frmGASluanda_Survey
                                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                frmOpenForm.Show(Me)
                            Else
                                ' The one-pager is kept in a local variable rather than
                                ' frmOpenForm, and its iniID takes only the outlet id.
                                Dim myform = New frmOnePAGER()
                                myform.iniID(Outlet_Clicked)
                                myform.Show()

                            End If

                        End If

                    End If
                End If
            Else
                If _AppID = Utilities.AppID.Planner Then
                    If Version1 >= 11 Then
                        Dim myCST As Boolean = False


                        ' With an active tactic, the query combines OUTL rows that have no
                        ' OUTL_TAC entry with the OUTL_TAC rows. The tactic copy of an outlet's
                        ' store type therefore replaces the base value.
                        If Active_TACTIC_ID > 0 Then
                            If (BD.QueryView("Select tbl.CST_STORE_TYPE " &
                                    "From ( " &
                                    "Select CST_STORE_TYPE, OUTL_ID from OUTL  Where OUTL_ID Not In (Select OUTL_ID from OUTL_TAC)  " &
                                    "Union " &
                                   "Select CST_STORE_TYPE, OUTL_ID From OUTL_TAC) As tbl " &
                            "Where tbl.OUTL_ID=" & CLng(Outlet_Clicked) & ";").Rows(0)(0) = 3) Then
                                myCST = True
                            End If


                        Else
                            ' With no tactic, the store type is read from the base OUTL table
                            ' alone.
                            If (BD.QueryView("Select CST_STORE_TYPE From OUTL Where OUTL_ID=" & CLng(Outlet_Clicked) & ";").Rows(0)(0) = 3) Then
                                myCST = True
                            End If
                        End If


                        Dim Open_PG_For_CST As Boolean = (Utilities.Active_Product = 3 And myCST = True)

                        If Open_PG_For_CST Then
                            frmOpenForm = New frm_OnePG_CST
                            Dim xfrm = frmOpenForm
                            xfrm.iniID(Outlet_Clicked, DORVANEXMap)
                            xfrm.Show(Me)
                            xfrm = Nothing


                        Else


                            ' set_is_a_Tactic runs before iniID, so the form already knows the
                            ' tactic when it loads the outlet.
                            frmOpenForm = New frmGasLatNew2planner
                            If Active_TACTIC_ID > 0 Then
                                frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                            End If

                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                            frmOpenForm.Show(Me)

                        End If


                    Else

                        ' Planner builds below version 11 always use frmGasLat, whatever the store
                        ' type.
                        frmOpenForm = New frmGasLat

                        If Active_TACTIC_ID > 0 Then
                            frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                        End If

                        frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                        frmOpenForm.Show(Me)



                    End If
                End If
            End If


        ElseIf Model = "JPCST" Then
            If _AppID = Utilities.AppID.Planner Then

                ' The JP planner form receives the map and owner through INI first, then the
                ' outlet id alone, and is shown without an owner.
                frmOpenForm = New frmRO_JP_Planner

                If Active_TACTIC_ID > 0 Then
                    frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                End If

                frmOpenForm.INI(DORVANEXMap, Me)
                frmOpenForm.iniID(Outlet_Clicked)
                frmOpenForm.Show()
            Else
                ' Value 1 opens nothing for this model.
                If version_RO_FORM = 1 Then

                Else
                    If version_RO_FORM = 0 Then
                        frmOpenForm = New frmJP_Analyzer
                        frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                        frmOpenForm.Show(Me)
                    Else
                        Dim FormA As New frmJP_Survey
                        FormA.iniID(Outlet_Clicked, DORVANEXMap)
                        FormA.Show(Me)

                    End If

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the templates form modelessly; each click creates a new instance.
    ''' </summary>
    Private Sub TS_BTN_Templates_Click(sender As Object, e As EventArgs)

        Dim FRM = New FrmTemplates
        FRM.Show()

    End Sub


    Private Sub TS_LBL_ACTIVEPROD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_ACTIVEPROD.SelectedIndexChanged

        ' While the combo is being data bound, Text or SelectedValue can still be the row object's
        ' type name instead of a real value. Those events are ignored.
        If cbo_ACTIVEPROD.ComboBox.Text = "System.Data.DataRowView" Then Exit Sub
        If cbo_ACTIVEPROD.ComboBox.SelectedValue Is Nothing OrElse cbo_ACTIVEPROD.ComboBox.SelectedValue.ToString = "System.Data.DataRowView" Then Exit Sub

        ' Only positive product ids change the active product; zero or negative selections leave
        ' everything unchanged.
        If CType(cbo_ACTIVEPROD.ComboBox.SelectedValue, Integer) > 0 Then

            Active_Product_Name = cbo_ACTIVEPROD.ComboBox.Text
            Active_Product = CType(cbo_ACTIVEPROD.ComboBox.SelectedValue, Integer)


            ' The label shows the tactic's description, or "BASE CASE" if the tactic id has no
            ' TACTIC row, or "BASE Case" when no tactic is active.
            If Active_TACTIC_ID > 0 Then
                Dim rstact As DataTable = BD.QueryView("Select TACTIC_DESC from TACTIC Where Tactic_ID= " & Active_TACTIC_ID)
                If rstact.Rows.Count > 0 Then
                    TS_TXT_ACTIVE_CASE.Text = CStr(rstact.Rows(0)(0))
                Else
                    TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
                End If
            Else
                TS_TXT_ACTIVE_CASE.Text = "BASE Case"
            End If

            ' Markers are not redrawn during application startup, so product changes made while
            ' loading do not trigger extra redraws.
            If Not is_DORVANEXApp_Loading Then
                Visualize_Markers(Utilities.Active_Product, tbAutoComplete, cboOutlets, ImageList1, "", Utilities.Active_TACTIC_ID)
            End If
            TS_TXT_ACTIVE_CASE.AutoSize = True
            ' DoEvents lets the pending label resize and marker redraw be processed before the map
            ' is moved back to Prev_Center.
            Windows.Forms.Application.DoEvents()
            DORVANEXMap.Position = Prev_Center
            DORVANEXMap.Refresh()
        End If

    End Sub


    ''' <summary>
    ''' Builds Traffic_all.csv on the desktop as UTF-16 text. It holds the first file's header, then
    ''' the second line of every CSV in the chosen folder. Example: three files, each with a header
    ''' and two rows, give four output lines; each file's third line is dropped.
    ''' </summary>
    Public Sub Consolidate_CSV_Click(sender As Object, e As EventArgs)
        Dim outFile = Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, "Traffic_all.csv")
        Dim folderpath = ""


        Dim fbd As New FolderBrowserDialog
        With fbd
            .RootFolder = Environment.SpecialFolder.Desktop
            .SelectedPath = "c\"
            .Description = "Select the defalt public directory"

            If .ShowDialog = DialogResult.OK Then
                folderpath = .SelectedPath

                ' A trailing backslash is added when missing, e.g. "C:\Data" becomes "C:\Data\",
                ' while "C:\" is kept as is.
                If .SelectedPath.Substring(.SelectedPath.Length - 1, 1) <> "\" Then
                    folderpath = .SelectedPath & "\"
                Else
                    folderpath = .SelectedPath

                End If

            End If

        End With
        ' A cancelled dialog leaves folderpath empty, so the method returns before the output file
        ' is created.
        If folderpath = "" Then Exit Sub


        Dim listFiles As List(Of String)
        listFiles = Directory.GetFiles(folderpath, "*.csv").ToList
        Dim fs As New FileStream(outFile, FileMode.Create, FileAccess.Write)
        Dim newFile As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Unicode)

        Dim lines As String()
        Try
            ' An empty folder makes Item(0) throw, and a one-line file makes lines(1) throw. Both
            ' end in the catch below, which closes the writer and leaves a partly written file.
            lines = File.ReadAllLines(listFiles.Item(0))
            newFile.WriteLine(lines(0))

            For Each csvFile As String In listFiles
                lines = File.ReadAllLines(csvFile)
                newFile.WriteLine(lines(1))
            Next
            newFile.Close()

            MsgBox("Files were consolidated...verify them.")
        Catch ex As Exception
            MsgBox("Something did Not go right...")
            newFile.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Draws one polygon per Segmentos row on Demographics_Overlay_areas, using the COORDS text as
    ''' the outline.
    ''' </summary>
    Public Sub Display_Segments_Click(sender As Object, e As EventArgs)

        Dim myTable As DataTable = BD.queryDataTable($"Select * From Segmentos  Where 1=1;")

        ' Only a missing table triggers the message; a table with zero rows passes and draws
        ' nothing.
        If myTable Is Nothing Then
            MsgBox("uhm!, Segmentos file is empty..." & vbNewLine &
                    " Please check..")
            Exit Sub

        End If


        ' myColor is never assigned, so the fill is its default RGB (black) at alpha 35.
        Dim myTransparency As Integer = 35
        Dim myColor As Color

        With TS_ProgressBar1
            .Visible = True
            .Value = 1
            .Maximum = myTable.Rows.Count + 1
        End With

        For i = 0 To myTable.Rows.Count - 1
            Dim hatchBrush As HatchBrush
            hatchBrush = New HatchBrush(
                  System.Drawing.Drawing2D.HatchStyle.Percent10, Color.Black, Color.FromArgb(10, myColor))
            Dim points1 As New List(Of PointLatLng)
            ' COORDS holds comma-separated "lat lng" pairs. Example: "40.1 -3.7, 40.2 -3.6" yields
            ' two points. Parsing uses the invariant culture, so the decimal separator is always a
            ' period.
            Dim coords As Object() = myTable.Rows(i)("COORDS").Trim.split(", ")
            Try
                For j = 0 To coords.Length - 1
                    ' Blank pieces, such as one after a trailing comma, are skipped.
                    If coords(j).trim.ToString.Length > 0 Then
                        Dim temp As String() = coords(j).trim.split(" ")

                        points1.Add(New PointLatLng(Double.Parse(temp(0), System.Globalization.CultureInfo.InvariantCulture), Double.Parse(temp(1), System.Globalization.CultureInfo.InvariantCulture)))
                    End If
                Next
            Catch ex As Exception
                ' After a parse error, the message names the segment id. The polygon is still
                ' added with the points parsed before the error.
                MsgBox("DMD ID: " & NZ(myTable.Rows(i)("SEG_ID"), 0) & "/" & ex.Message)
            End Try


            Dim myPolygon1 As New GMapPolygon(points1, "polygon")
            With myPolygon1
                ' SEG_ID becomes the polygon name, so hit-tested polygons can be traced back to
                ' their row.
                .Name = NZ(myTable.Rows(i)("SEG_ID"), "")
                .Stroke = New Pen(Color.Black, 2.5)

                .Fill = New SolidBrush(Color.FromArgb(myTransparency, myColor))
                .IsHitTestVisible = True
            End With
            Utilities.Demographics_Overlay_areas.Polygons.Add(myPolygon1)

            ' The bar's maximum is the row count plus one, so the value i never exceeds it.
            TS_ProgressBar1.Value = i

        Next
        TS_ProgressBar1.Visible = False
        DORVANEXMap.Refresh()
    End Sub

End Class
