' Mono mend: Mono's Control.DrawToBitmap paints a control's own background but none of the controls on it (and a text
' box draws its text outside OnPaint), so a survey page printed through TabPage1.DrawToBitmap comes out blank. This tab
' page, when painted for DrawToBitmap under Mono, paints the controls on it onto the same bitmap.
Public Class PrintedTabPage
    Inherits TabPage

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso New StackTrace().GetFrames().Any(Function(f) f.GetMethod().Name = "DrawToBitmap") Then
            PaintChildren(e.Graphics, Me)
        End If
    End Sub

    ''' <summary>Paints each visible child of parent at its place, the bottom of the z-order first, then its own children.</summary>
    Private Sub PaintChildren(g As Graphics, parent As Control)
        For i = parent.Controls.Count - 1 To 0 Step -1
            Dim c = parent.Controls(i)
            If Not c.Visible Then Continue For
            Dim state = g.Save()
            g.TranslateTransform(c.Left, c.Top)
            g.IntersectClip(New Rectangle(0, 0, c.Width, c.Height))
            Dim pe As New PaintEventArgs(g, New Rectangle(0, 0, c.Width, c.Height))
            InvokePaintBackground(c, pe)
            InvokePaint(c, pe)
            If TypeOf c Is TextBoxBase OrElse TypeOf c Is ComboBox Then
                g.FillRectangle(New SolidBrush(c.BackColor), 1, 1, c.Width - 2, c.Height - 2)
                g.DrawRectangle(SystemPens.ControlDark, 0, 0, c.Width - 1, c.Height - 1)
                TextRenderer.DrawText(g, c.Text, c.Font, New Rectangle(2, 0, c.Width - 4, c.Height), c.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End If
            PaintChildren(g, c)
            g.Restore(state)
        Next
    End Sub
End Class
