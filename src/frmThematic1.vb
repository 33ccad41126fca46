' Used by the main form's theme by variable: the legend of the five value
' bands; the caller writes each band's range into lbl1..lbl5 (red = highest ... blue = lowest).
Public Class frmThematic1
End Class
