' Stand-in for the rest of Syncfusion.Shared.Base (not served here): colour tables, brush colour lists,
' the tool tip component, the licence provider (always refuses), and AppStateSerializer, which really
' writes and reads its values as an XML file.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Xml.Linq

Namespace Syncfusion.Windows.Forms

    Public Enum ColorStyles
        None
        Blue
        Black
        Silver
    End Enum

    Public Class Office2007ColorTable
        Public Property FormBackground As Color = SystemColors.Control
        Public Property CaptionBackground As Color = SystemColors.ActiveCaption
    End Class

    Public Class Office2007BlueColors
        Inherits Office2007ColorTable
        Public Sub New()
            FormBackground = Color.FromArgb(191, 219, 255)
        End Sub
    End Class

    Public Class Office2007Colors
        Public Shared Function GetColorTable(theme As Office2007Theme) As Office2007ColorTable
            Select Case theme
                Case Office2007Theme.Blue : Return New Office2007BlueColors
                Case Office2007Theme.Black : Return New Office2007ColorTable With {.FormBackground = Color.FromArgb(83, 83, 83)}
                Case Office2007Theme.Silver : Return New Office2007ColorTable With {.FormBackground = Color.FromArgb(208, 212, 221)}
                Case Else : Return New Office2007ColorTable
            End Select
        End Function
    End Class

    ''' Tool tip component (a Windows Forms ToolTip).
    Public Class SfToolTip
        Inherits ToolTip
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

End Namespace

Namespace Syncfusion.Drawing

    Public Class BrushInfoColorArrayList
        Inherits List(Of Color)
        Public Sub New()
        End Sub
        Public Sub New(ParamArray colors As Color())
            AddRange(colors)
        End Sub
    End Class

End Namespace

Namespace Syncfusion.Licensing

    ''' Licence registration: accepted and ignored (there is no licence to check).
    Public Class SyncfusionLicenseProvider
        Public Shared Sub RegisterLicense(key As String)
        End Sub
    End Class

End Namespace

Namespace Syncfusion.Runtime.Serialization

    Public Enum SerializeMode
        IsolatedStorage
        XMLFile
        XMLFmtStream
        BinaryFile
        BinaryFmtStream
        WindowsRegistry
    End Enum

    ''' Stores named values and writes them to an XML file on PersistNow (read back on creation).
    Public Class AppStateSerializer
        Private ReadOnly values As New Dictionary(Of String, String)
        Public ReadOnly Property Mode As SerializeMode
        Public ReadOnly Property Path As String

        Public Sub New(mode As SerializeMode, path As Object)
            Me.Mode = mode
            Me.Path = If(path, "").ToString().Replace("\"c, IO.Path.DirectorySeparatorChar)
            Try
                If IO.File.Exists(Me.Path) Then
                    For Each e In XDocument.Load(Me.Path).Root.Elements("value")
                        values(e.Attribute("key").Value) = e.Value
                    Next
                End If
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Values are kept as their ToString text, so DeserializeObject returns a string rather
        ''' than an object of the type that was stored, unlike Syncfusion's serializer.
        ''' </summary>
        Public Sub SerializeObject(key As String, value As Object)
            values(key) = If(value, "").ToString()
        End Sub

        Public Function DeserializeObject(key As String) As Object
            Dim v As String = Nothing
            Return If(values.TryGetValue(key, v), v, Nothing)
        End Function

        Public Sub PersistNow()
            ' Only XMLFile mode writes anything in this stub; under the other modes values live in
            ' memory only, whereas Syncfusion persists them to the storage the mode names.
            If Mode <> SerializeMode.XMLFile OrElse Path = "" Then Return
            Dim root As New XElement("AppState", values.Select(Function(kv) New XElement("value", New XAttribute("key", kv.Key), kv.Value)))
            root.Save(Path)
        End Sub
    End Class

End Namespace
