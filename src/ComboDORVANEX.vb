' Three combo box types. ComboDORVANEX adds a look-up name shown in the designer, converts values
' for text-bound lists, and makes Enter move focus like Tab. ComboIcon owner-draws each entry as
' an image from its ImageList followed by text. ComboBoxIconItem is the item type ComboIcon
' expects, holding the text and the image index.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class ComboDORVANEX
    Inherits System.Windows.Forms.ComboBox
    Dim Local_Look As String = ""
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Only stores the field name. It appears under the DORVANEX category in the property grid.
    ''' </summary>
    <Category("DORVANEX"), _
    Description("Indicate the name of the look up field")> _
    Public Property LookUp() As String
        Get
            Return Local_Look
        End Get

        Set(ByVal LUP As String)
            Local_Look = LUP

        End Set
    End Property


    ''' <summary>
    ''' Mono: ListControl matches a value with Equals, so a number read from a row never finds the text ids
    ''' FillComboBox binds (.NET's DataView lookup converts it); a value for a text column is matched as text.
    ''' </summary>
    Public Shadows Property SelectedValue As Object
        Get
            Return MyBase.SelectedValue
        End Get
        Set(value As Object)
            ' Conversion applies only when DataSource is a DataTable whose ValueMember column is
            ' String, so an Integer 5 becomes the text 5. A DataView source or a numeric column
            ' passes the value unchanged. Because the property is Shadows, this setter runs only
            ' through a ComboDORVANEX-typed reference.
            Dim t = TryCast(DataSource, DataTable)
            If t IsNot Nothing AndAlso value IsNot Nothing AndAlso t.Columns.Contains(ValueMember) AndAlso t.Columns(ValueMember).DataType Is GetType(String) Then
                value = Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
            End If
            MyBase.SelectedValue = value
        End Set
    End Property

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        Try
            ' Enter (character 13) is turned into Tab. The base method is then called, so KeyPress
            ' handlers on this control still run.
            If e.KeyChar = Chr(13) Then
                ' SendKeys posts the Tab to the active application, so focus moves to the next
                ' control in tab order.
                SendKeys.Send("{TAB}")


            End If
            MyBase.OnKeyPress(e)
        Catch ex As Exception
            ' Any failure shows a fixed message without the exception's details.
            MsgBox("Error OnKeyPress")
        End Try


    End Sub


End Class

Public Class ComboIcon
    Inherits ComboBox

    ' Constructor
    Public Sub New()
        ' Fixed owner draw makes the control call OnDrawItem for each item, which paints the
        ' images.
        DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed
    End Sub

    ''' <summary>
    ''' Starts as an empty ImageList so drawing can read ImageSize before one is assigned. The
    ''' ImageList property reads and replaces this same field.
    ''' </summary>
    Private ListaImg1 As New ImageList
    Public Property ImageList() As ImageList
        Get
            Return ListaImg1
        End Get
        Set(ByVal value As ImageList)
            ListaImg1 = value
        End Set
    End Property
    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        e.DrawBackground()

        e.DrawFocusRectangle()
        Dim item As New ComboBoxIconItem
        Dim imageSize As New Size
        imageSize = ListaImg1.ImageSize


        Dim bounds As New Rectangle
        bounds = e.Bounds

        Using textBrush As New SolidBrush(e.ForeColor)
        Try
            ' Items must be ComboBoxIconItem. Any other item, or index -1 for the edit area with
            ' nothing selected, makes this line throw, and the Catch then draws plain text.
            item = Me.Items(e.Index)
            ' An ImageIndex of -1 means no image, so the text is drawn at the left edge.
            If Not item.ImageIndex = -1 Then

                ImageList.Draw(e.Graphics, bounds.Left, bounds.Top, item.ImageIndex)

                ' The text starts one image width to the right of the image's left edge.
                e.Graphics.DrawString(item.Text, e.Font, textBrush, bounds.Left + imageSize.Width, bounds.Top)

            Else

                e.Graphics.DrawString(item.Text, e.Font, textBrush, bounds.Left, bounds.Top)

            End If
        Catch ex As Exception
            If Not e.Index = -1 Then
                e.Graphics.DrawString(Me.Items(e.Index).ToString, e.Font, textBrush, bounds.Left, bounds.Top)
            Else
                e.Graphics.DrawString(Me.Text, e.Font, textBrush, bounds.Left, bounds.Top)
            End If
        End Try
        End Using

        MyBase.OnDrawItem(e)
    End Sub

End Class

Class ComboBoxIconItem
    Private _text As String
    Private _imageIndex As Integer

    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal Value As String)
            _text = Value
        End Set
    End Property

    Public Property ImageIndex() As Integer
        Get
            Return _imageIndex
        End Get
        Set(ByVal Value As Integer)
            _imageIndex = Value
        End Set
    End Property

    Public Sub New()
        ' The constructors that take no index leave ImageIndex at 0, so those items show the first
        ' image rather than none.
        _text = ""
    End Sub

    Public Sub New(ByVal text As String)
        _text = text
    End Sub

    Public Sub New(ByVal text As String, ByVal imageIndex As Integer)
        _text = text
        _imageIndex = imageIndex
    End Sub

    ''' <summary>
    ''' Returning the text lets the base combo box and ComboIcon's fallback path display it.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _text
    End Function
End Class
