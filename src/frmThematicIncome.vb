' Used by the demographic-areas buttons: the legend of the household-income
' classes (MED_HH_INC_AMT) that Display_DEMOG_AREAS colours the areas by.
Public Class frmThematicIncome

    Private Sub frmThematicIncome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim bands() As String = {"Income class <= 2", "Income class 3 - 4", "Income class 5 - 6", "Income class 7 - 8", "Income class 9 - 10", "Income class 11 - 12", "Income class > 12"}
        Dim colors() As Color = {Color.Gray, Color.Blue, Color.Green, Color.Yellow, Color.DarkOrange, Color.Red, Color.DarkRed}
        For i As Integer = 0 To bands.Length - 1
            Controls.Add(New Label With {.BackColor = colors(i), .Location = New Point(10, 10 + i * 26), .Size = New Size(22, 18)})
            Controls.Add(New Label With {.Text = bands(i), .Location = New Point(40, 12 + i * 26), .Size = New Size(170, 18)})
        Next
        ClientSize = New Size(220, 16 + bands.Length * 26)
    End Sub
End Class
