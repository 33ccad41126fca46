Partial Public Class frmNewLAGAS_deprecated

    Inherits Syncfusion.Windows.Forms.MetroForm

End Class
