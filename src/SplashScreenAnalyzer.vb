' Used by the main form's start-up: a borderless splash shown while the
' Analyzer loads and closed by the main form when loading ends.
Public Class SplashScreenAnalyzer
    Inherits Form

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        TopMost = True
        Size = New Size(420, 160)
        BackColor = Color.FromArgb(0, 70, 127)
        Controls.Add(New Label With {.Dock = DockStyle.Fill, .ForeColor = Color.White, .Font = New Font("Arial", 16, FontStyle.Bold), .TextAlign = ContentAlignment.MiddleCenter,
                                     .Text = "DORVANEX Analyzer" & vbCrLf & "Version " & My.Application.Info.Version.ToString & vbCrLf & "Loading..."})
    End Sub
End Class
