<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_OUTL_THEME
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CaptionImage7 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.SuspendLayout()
        '
        'frm_OUTL_THEME
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BorderColor = System.Drawing.Color.Olive
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionForeColor = System.Drawing.Color.Olive
        CaptionImage7.Image = My.Resources.Resources.Planner
        CaptionImage7.Location = New System.Drawing.Point(0, 0)
        CaptionImage7.Name = "CaptionImage1"
        CaptionImage7.Size = New System.Drawing.Size(38, 30)
        Me.CaptionImages.Add(CaptionImage7)
        Me.ClientSize = New System.Drawing.Size(520, 381)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DropShadow = True
        Me.ForeColor = System.Drawing.Color.Olive
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frm_OUTL_THEME"
        ' The controls the code reads are declared below but created nowhere in the designer as it came: made here, a row a range.
        Me.lbldesc0 = New System.Windows.Forms.Label() With {.Text = " Nothing", .Location = New System.Drawing.Point(10, 190)}
        Me.lblRange0 = New System.Windows.Forms.Label() With {.Location = New System.Drawing.Point(240, 190)}
        Me.txtMinRango1 = New System.Windows.Forms.TextBox() With {.Location = New System.Drawing.Point(10, 40)}
        Me.txtMaxRango1 = New System.Windows.Forms.TextBox() With {.Location = New System.Drawing.Point(120, 40)}
        Me.lblRange1 = New System.Windows.Forms.Label() With {.Location = New System.Drawing.Point(240, 40)}
        Me.txtMinRango2 = New System.Windows.Forms.TextBox() With {.Location = New System.Drawing.Point(10, 70)}
        Me.txtMaxRango2 = New System.Windows.Forms.TextBox() With {.Location = New System.Drawing.Point(120, 70)}
        Me.lblRange2 = New System.Windows.Forms.Label() With {.Location = New System.Drawing.Point(240, 70)}
        Me.txtMinRango3 = New System.Windows.Forms.TextBox() With {.Location = New System.Drawing.Point(10, 100)}
        Me.txtMaxRango3 = New System.Windows.Forms.TextBox() With {.Location = New System.Drawing.Point(120, 100)}
        Me.lblRange3 = New System.Windows.Forms.Label() With {.Location = New System.Drawing.Point(240, 100)}
        Me.txtMinRango4 = New System.Windows.Forms.TextBox() With {.Location = New System.Drawing.Point(10, 130)}
        Me.txtMaxRango4 = New System.Windows.Forms.TextBox() With {.Location = New System.Drawing.Point(120, 130)}
        Me.lblRange4 = New System.Windows.Forms.Label() With {.Location = New System.Drawing.Point(240, 130)}
        Me.txtMinRango5 = New System.Windows.Forms.TextBox() With {.Location = New System.Drawing.Point(10, 160)}
        Me.txtMaxRango5 = New System.Windows.Forms.TextBox() With {.Location = New System.Drawing.Point(120, 160)}
        Me.lblRange5 = New System.Windows.Forms.Label() With {.Location = New System.Drawing.Point(240, 160)}
        Me.Button1 = New System.Windows.Forms.Button() With {.Text = "Apply", .Location = New System.Drawing.Point(400, 330)}
        Me.Controls.AddRange({Me.lbldesc0, Me.lblRange0, Me.txtMinRango1, Me.txtMaxRango1, Me.lblRange1, Me.txtMinRango2, Me.txtMaxRango2, Me.lblRange2, Me.txtMinRango3, Me.txtMaxRango3, Me.lblRange3, Me.txtMinRango4, Me.txtMaxRango4, Me.lblRange4, Me.txtMinRango5, Me.txtMaxRango5, Me.lblRange5, Me.Button1})
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRange1 As System.Windows.Forms.Label
    Friend WithEvents lblRange2 As System.Windows.Forms.Label
    Friend WithEvents lblRange3 As System.Windows.Forms.Label
    Friend WithEvents lblRange4 As System.Windows.Forms.Label
    Friend WithEvents lblRange5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtMinRango1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxRango1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMaxRango2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMinRango2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMaxRango3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMinRango3 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtMaxRango4 As System.Windows.Forms.TextBox
    Friend WithEvents txtMinRango4 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtMaxRango5 As System.Windows.Forms.TextBox
    Friend WithEvents txtMinRango5 As System.Windows.Forms.TextBox
    Friend WithEvents lblRange0 As System.Windows.Forms.Label
    Friend WithEvents lbldesc0 As System.Windows.Forms.Label
End Class
