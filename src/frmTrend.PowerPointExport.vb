' Builds PowerPoint decks through late-bound COM automation. The first block opens a visible
' presentation and tries to apply a template from the working directory. It then makes one
' title-only slide for each of the first 13 entries of TS_CBO_VARIABLE: it redraws zg1, copies the
' graph image to the clipboard and pastes it centred below the title. The second block repeats the
' setup and makes one slide per row of Dt, titled from outlet fields, pasting whatever the
' clipboard holds. An error inside the first loop exits the handler before the second block runs.
Imports ZALLALIA.Class1
Imports ZedGraph
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Office.Core

Partial Public Class frmTrend
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try


            Dim X As Integer = 0
            Dim PPT As Object, _
                Presentation As Object, _
                ppSlide As Object, _
                shape1 As Object, _
                shape2 As Object, _
                shape1Text As Object, _
                shape1Font As Object
            ' Every PowerPoint object is typed Object, so member names resolve only at run time
            ' and a wrong one fails only when reached.
            PPT = CreateObject("PowerPoint.Application")
            Dim Dt As DataTable
            Dim ppSlideLayoutStaffSum = New Object(50) {}
            'slide master
            Presentation = PPT.Presentations.Add(1)
            PPT.Visible = True

            Try
                ' A failed template is only reported, and the deck continues with its default
                ' design.
                Presentation.ApplyTemplate(System.IO.Directory.GetCurrentDirectory() & "\DORVANEX_Template.potx")
            Catch ex As Exception
                MsgBox("Cant apply template")
            End Try

            PPT.WindowState = 0

            'text slides ... headers
            Try
                For i = 0 To 12
                    ' Changing the selection also changes TS_CBO_VARIABLE.Text, used as the title.
                    ' Fewer than 13 items makes this throw, which ends the handler.
                    TS_CBO_VARIABLE.SelectedIndex = i
                    Bar_Graphs(zg1)
                    SetSize()
                    ' Slide indexes start at 1, so i + 1 appends each slide after the previous
                    ' one.
                    ppSlide = Presentation.Slides.Add(Index:=i + 1, Layout:=11) 'layout 11 = title only
                    Dim s As String = TS_CBO_VARIABLE.Text
                    ppSlide.Shapes.Title.TextFrame.TextRange.Text = s.ToUpper
                    ' This relies on shape 1 of the title-only layout being the title placeholder.
                    shape1Font = ppSlide.Shapes(1).TextFrame.TextRange.Font
                    shape1Font.Name = "ARIAL"
                    shape1Font.Size = 24
                    shape1Font.Color.RGB = RGB(0, 0, 0)
                    shape1Font.Bold = True
                    shape1Font.Shadow = False

                    shape1Font = Nothing
                    Delay(3)
                    Try
                        ' Clearing first means a failed capture leaves the clipboard empty rather
                        ' than holding the previous graph. The paste below then throws and ends
                        ' the handler.
                        System.Windows.Forms.Clipboard.Clear()
                        Dim ims = zg1.GetImage
                        System.Windows.Forms.Clipboard.SetImage(ims)
                    Catch ex As Exception
                        MessageBox.Show("Image failed: " + ex.Message, "-DORVANEX-", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    Dim dataType As Integer = 1
                    ' Link:=msoFalse embeds a static copy that does not update with the graph.
                    Dim pastedShape As Object = ppSlide.Shapes.PasteSpecial(DataType:=dataType, Link:=MsoTriState.msoFalse)

                    ' This assumes the pasted picture is shape 2, the one after the title.
                    With ppSlide.Shapes(2)
                        .LockAspectRatio = MsoTriState.msoCTrue
                        .Height = 300
                        ' Centring uses integer division. A 960-wide slide with a 400-wide picture
                        ' gives Left = 480 - 200 = 280. A 540-high slide with height 300 gives Top
                        ' = 270 - 150 + 17 = 137, so the picture sits slightly below centre.
                        .Left = Presentation.PageSetup.SlideWidth \ 2 - .Width \ 2
                        .Top = (Presentation.PageSetup.SlideHeight \ 2) - (.Height \ 2) + 17
                    End With

                    ' Removes the overlay polygons so the next variable's graph is drawn without
                    ' them.
                    Circle_Overlay.Polygons.Clear()

                Next
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            ' Only the reference is dropped, and PowerPoint stays open for the user.
            PPT = Nothing
            MsgBox("Finished ok...")

        Catch ex As Exception
            MsgBox("Uhmm, something went wrong..." & ex.Message)
        End Try


        Try

            Dim X As Integer = 0
            Dim PPT As Object, _
                Presentation As Object, _
                ppSlide As Object, _
                shape1 As Object, _
                shape2 As Object, _
                shape1Text As Object, _
                shape1Font As Object
            PPT = CreateObject("PowerPoint.Application")
            Dim Dt As DataTable
            Dim ppSlideLayoutStaffSum = New Object(50) {}
            'slide master
            Presentation = PPT.Presentations.Add(1)
            PPT.Visible = True
            Try
                Presentation.ApplyTemplate(System.IO.Directory.GetCurrentDirectory() & "\DORVANEX_Template.potx")
            Catch ex As Exception
                MsgBox("Cant apply template")
            End Try

            PPT.WindowState = 0

            'text slides ... headers
            Try

                For i = 0 To Dt.Rows.Count - 1
                    ppSlide = Presentation.Slides.Add(Index:=i + 1, Layout:=11) 'layout 11 = title only
                    Dim s As String
                    ' With an ID of 7, no outlet name and suburb X, this gives "7 / X - X",
                    ' because an empty outl_name falls back to SUBURB.
                    If Dt.Rows(i).Item("ADDRESS_PRIMARY").ToString.Length = 0 Then
                        s = Dt.Rows(i).Item("OUTL_ID") & " / " & IIf(NZ(Dt.Rows(i).Item("outl_name"), "") = "", Dt.Rows(i).Item("SUBURB"), Dt.Rows(i).Item("outl_name")) & " - " & Dt.Rows(i).Item("SUBURB")
                    Else
                        s = Dt.Rows(i).Item("OUTL_ID") & " / " & IIf(NZ(Dt.Rows(i).Item("outl_name"), "") = "", Dt.Rows(i).Item("SUBURB"), Dt.Rows(i).Item("outl_name")) & " - " & Dt.Rows(i).Item("ADDRESS_PRIMARY") & " - " & Dt.Rows(i).Item("SUBURB")
                    End If
                    ppSlide.Shapes.Title.TextFrame.TextRange.Text = s.ToUpper
                    shape1Font = ppSlide.Shapes(1).TextFrame.TextRange.Font
                    shape1Font.Name = "ARIAL"
                    shape1Font.Size = 24
                    shape1Font.Color.RGB = RGB(0, 0, 0)
                    shape1Font.Bold = True
                    shape1Font.Shadow = False

                    shape1Font = Nothing
                    Dim dataType As Integer = 1
                    ' Nothing in this block copies to the clipboard, so each slide gets whatever
                    ' was copied last.
                    Dim pastedShape As Object = ppSlide.Shapes.PasteSpecial(DataType:=dataType, Link:=MsoTriState.msoFalse)

                    With ppSlide.Shapes(2)
                        .LockAspectRatio = MsoTriState.msoCTrue
                        ' These slides use a taller picture, 412 instead of 300, and are centred
                        ' with the same formula.
                        .Height = 412
                        .Left = Presentation.PageSetup.SlideWidth \ 2 - .Width \ 2
                        .Top = (Presentation.PageSetup.SlideHeight \ 2) - (.Height \ 2) + 17
                    End With


                Next
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            PPT = Nothing
            MsgBox("Finished ok...")

        Catch ex As Exception
            MsgBox("something went wrong..." & ex.Message)
        End Try
    End Sub

End Class
