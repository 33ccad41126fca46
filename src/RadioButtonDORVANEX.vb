Imports System.ComponentModel
Imports System.Windows.Forms

''' <summary>
''' A RadioButton that names the OUTL field it answers (BCGfield); its Tag holds the value it stands for.
''' The survey and one-page forms read dr(BCGfield) and check the button whose Tag matches.
''' </summary>
Public Class RadioButtonDORVANEX
    Inherits System.Windows.Forms.RadioButton

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The designers create it with their components container, which then disposes it with the form.
    ''' </summary>
    Public Sub New(container As IContainer)
        MyClass.New()
        container.Add(Me)
    End Sub

    <Category("DORVANEX"), Description("Indicate the name of the field")>
    Public Property BCGfield As String = ""

End Class
