' A WinForms TextBox subclass that adds a yellow focus highlight, Enter-to-Tab navigation,
' optional numeric-only input with en-US formatting, and validation rules for required text,
' minimum length and a numeric range. Keystrokes are filtered in OnKeyPress. Text is reformatted
' in OnTextChanged only when the box is not focused, and in OnLostFocus when focus leaves. The
' shared field textoFormateado remembers the last formatted text so that LeerNumero can tell which
' culture to parse it with. OnValidating reads the designer properties, each of which treats zero
' or False as "off".
Imports System.ComponentModel
Imports System.Globalization

Public Class CuadroDeTexto
    Inherits TextBox
    ''' <summary>
    ''' Sets the same flag as the Modificado property.
    ''' </summary>
    Public Sub EsModificado(valor As Boolean)
        Local_Modificado = valor
    End Sub
    ''' <summary>
    ''' Any key other than Enter marks the box as modified, whether or not the key is later
    ''' rejected.
    ''' </summary>
    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        If Local_Numerico Then
            If e.KeyChar = Char.Parse(vbCr) Then
                ' Enter is turned into a Tab keystroke, which moves focus to the next control.
                SendKeys.Send("{TAB}")
            Else
                Local_Modificado = True
            End If

            Dim keyAscii = Asc(e.KeyChar)
            ' A typed period is suppressed by the digit filter below, and a comma is sent in its
            ' place. So typing "1.5" produces "1,5".
            If keyAscii = 46 Then
                SendKeys.Send(",")
            End If

            ' A comma is rejected when the text already contains one, because InStr returns a
            ' nonzero position.
            If (keyAscii = 44) And (InStr(Text, ",", CompareMethod.Binary)) Then
                e.Handled = True
            ElseIf (keyAscii = 45) And (Len(Text) > 0) Then
                e.Handled = True
            Else
                ' Allows only digits, minus (45), comma (44) and backspace (8). Enter (13) is
                ' therefore also marked handled here after it has sent its Tab.
                If ((keyAscii < 48 Or keyAscii > 57) And (keyAscii <> 45 And keyAscii <> 44 And keyAscii <> 8)) Then
                    e.Handled = True
                Else

                End If
            End If

        Else
            If e.KeyChar = Char.Parse(vbCr) Then
                SendKeys.Send("{TAB}")
            Else
                Local_Modificado = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every rule starts switched off: zero limits, not required, not numeric, and left-aligned.
    ''' </summary>
    Sub New()
        MyBase.New
        Local_Modificado = False
        Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Local_Obligatorio = False
        Local_Minimo = 0
        Local_ValorMaximo = 0
        Local_ValorMinimo = 0
        Local_Numerico = False
        Local_cantDecimales = 0
        Local_Numerico_SeparadorMiles = False
    End Sub
    ''' <summary>
    ''' Guards OnTextChanged against re-entry, because assigning Text inside it raises TextChanged
    ''' again. It is also held False while the control has focus.
    ''' </summary>
    Dim band As Boolean = True
    Dim bandera As Boolean = False
    Dim bandera2 As Boolean = False
    ''' <summary>
    ''' The last text this control produced with the en-US "N" format, such as "1,234.50".
    ''' </summary>
    Dim textoFormateado As String = ""

    ' Text this control formatted is read as en-US; any other text is read in the current culture.
    Private Function LeerNumero(texto As String, ByRef valor As Double) As Boolean
        If texto = textoFormateado Then
            Return Double.TryParse(texto, NumberStyles.Number, New CultureInfo("en-Us", False).NumberFormat, valor)
        End If
        Return Double.TryParse(texto, valor)
    End Function
    ''' <summary>
    ''' Formatting here runs only while band is True, which means the box is not focused, for
    ''' example when code assigns Text directly.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(e As EventArgs)
        If band Then
            band = False

            If Local_Numerico Then
                Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-Us", False).NumberFormat
                Dim myNumber As Double
                If Me.Text <> "" Then
                    ' Periods are removed before parsing.
                    Text = Text.Replace(".", "")
                    myNumber = Double.Parse("" & Text)
                    Dim miFormato As String
                    ' With 2 decimals the format is "N2", so 1234.5 becomes "1,234.50" when the
                    ' thousands separator is enabled.
                    miFormato = "N" & Local_cantDecimales.ToString.Trim
                    If Local_Numerico_SeparadorMiles Then
                        Me.Text = myNumber.ToString(miFormato, nfi)
                        textoFormateado = Me.Text
                    Else
                    End If
                End If
            End If

            MyBase.OnTextChanged(e)
            band = True
        Else
            MyBase.OnTextChanged(e)
        End If

    End Sub

    Protected Overrides Sub OnGotFocus(e As EventArgs)
        ' Suspends reformatting while the user types, so the caret is not disturbed.
        band = False
        Dim color As String = "Yellow"
        Me.BackColor = Global.System.Drawing.Color.FromName(color)
        MyBase.OnGotFocus(e)

    End Sub

    Protected Overrides Sub OnLostFocus(e As EventArgs)
        If Local_Numerico Then
            Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-Us", False).NumberFormat
            Dim myNumber As Double
            If Me.Text <> "" Then
                ' Text that this control formatted keeps its periods so that LeerNumero can read
                ' it as en-US. Any other text has its periods removed first.
                If Text <> textoFormateado Then Text = Text.Replace(".", "")
                Dim valido As Boolean = LeerNumero(Text, myNumber)
                Dim miFormato As String
                miFormato = "N" & Local_cantDecimales.ToString.Trim
                ' Text that cannot be parsed is left as it stands.
                If valido AndAlso Local_Numerico_SeparadorMiles Then
                    Me.Text = myNumber.ToString(miFormato, nfi)
                    textoFormateado = Me.Text
                Else
                End If
            End If
        End If
        Dim color As String = "White"
        Me.BackColor = Global.System.Drawing.Color.FromName(color)
        MyBase.OnLostFocus(e)
        ' Re-enables OnTextChanged formatting only after the base focus handling has run.
        band = True
    End Sub

    Protected Overrides Sub OnValidating(e As CancelEventArgs)
        bandera = False
        ' Messages from every failed rule are appended into one string. Any failure also sets
        ' Cancel, which keeps focus in the box.
        Dim mensaje As String = ""
        Dim valorTexto As Double

        If Local_Obligatorio Then
            If Me.Text = "" Then
                mensaje = "Dont leave this field empty"
                e.Cancel = True
            End If
        End If

        If Local_Minimo <> 0 Then
            ' Minimum length is enforced only when Minimo is nonzero.
            If Me.TextLength < Minimo Then
                mensaje = mensaje & " The minimum is  " & Local_Minimo.ToString & " chars."
                e.Cancel = True
            End If
        End If

        If Local_ValorMinimo <> 0 Then

            If Me.Text = "" Then
                e.Cancel = True
                mensaje = mensaje & " This field only allows a minimum value of  " & Local_ValorMinimo & ", and can not be empty"

            ElseIf LeerNumero(Me.Text, valorTexto) AndAlso valorTexto < Local_ValorMinimo Then
                e.Cancel = True
                mensaje = mensaje & " This field only allows a minimum value of " & Local_ValorMinimo & "."


            End If

        End If

        If Local_ValorMaximo <> 0 Then
            If Me.Text = "" Then
                ' With a maximum set, empty text is replaced by "0" and validation is cancelled
                ' without adding a message.
                Me.Text = 0
                e.Cancel = True
            ElseIf LeerNumero(Me.Text, valorTexto) AndAlso valorTexto > Local_ValorMaximo Then
                e.Cancel = True
                mensaje = mensaje & " This field only allows a maximum value of " & Local_ValorMaximo & "."

            End If
        End If

        If mensaje <> "" Then
            MsgBox(mensaje)
        Else
            ' The TextBox Modified flag is copied from this control's own flag only when every
            ' check passes.
            Me.Modified = Local_Modificado
        End If
        MyBase.OnValidating(e)
    End Sub


#Region "Propiedades Publicas"
    ''' <summary>
    ''' Set by the constructor, by keystrokes, and through both EsModificado and Modificado.
    ''' </summary>
    Private Local_Modificado As Boolean

    Public Property Modificado As Boolean
        Set
            Local_Modificado = Value
        End Set
        Get
            Return Local_Modificado
        End Get
    End Property


    Private Local_Obligatorio As Boolean
    <Description("Indica si es obligatorio o no"), Category("Personalizado")>
    Public Property Obligatorio As Boolean
        Set
            Local_Obligatorio = Value
        End Set
        Get
            Return Local_Obligatorio
        End Get
    End Property
    Private Local_Minimo As Integer

    <Description("Indica si tiene minimo o no"), Category("Personalizado")>
    Public Property Minimo As Integer
        Set
            Local_Minimo = Value
        End Set
        Get
            Return Local_Minimo
        End Get
    End Property

    Private Local_ValorMaximo As Double
    <Description("Indica si tendra un posible valor Maximo"), Category("Personalizado")>
    Public Property ValorMaximo As Double
        Set
            Local_ValorMaximo = Value
        End Set
        Get
            Return Local_ValorMaximo
        End Get
    End Property

    Private Local_ValorMinimo As Double
    <Description("Indica si tendra un posible valor Minimo"), Category("Personalizado")>
    Public Property ValorMinimo As Double
        Set
            Local_ValorMinimo = Value
        End Set
        Get
            Return Local_ValorMinimo
        End Get
    End Property

    Private Local_cantDecimales As Integer
    <Description("Selecciona numero de decimales a mostrar en los campos numericos"), Category("Personalizado")>
    Public Property Numerico_NumeroDecimales As Integer
        Set
            Local_cantDecimales = Value
        End Set
        Get
            Return Local_cantDecimales
        End Get
    End Property


    Private Local_Numerico_SeparadorMiles As Boolean
    <Description("Indica si se pondra separador de miles o no"), Category("Personalizado")>
    Public Property Numerico_SeparadorMiles As Boolean
        Set
            Local_Numerico_SeparadorMiles = Value
        End Set
        Get
            Return Local_Numerico_SeparadorMiles
        End Get
    End Property


    Private Local_Numerico As Boolean
    <Description("Indica si el campo es numerico o no"), Category("Personalizado")>
    Public Property Numerico_EsNumerico As Boolean
        Set
            ' Turning numeric mode on or off also switches the alignment, right for numbers and
            ' left for text.
            Local_Numerico = Value
            If Local_Numerico Then
                Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Else
                Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
            End If
        End Set
        Get
            Return Local_Numerico
        End Get
    End Property
#End Region

End Class
