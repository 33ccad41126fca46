Partial Class frm1P_Paraguay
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
End Class
