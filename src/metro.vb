Friend Class metro

    ''' <summary>
    ''' InitializeComponent applies the caption colours, border and icon.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

End Class
