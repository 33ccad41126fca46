' Stand-in for Syncfusion.WinForms.ListView (not served here): SfListView as a CheckedListBox showing its
' DataSource through DisplayMember, with check boxes bound to CheckedMember. Header and footer are not drawn.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Syncfusion.WinForms.ListView.Enums
    Public Enum CheckBoxSelectionMode
        [Default]
        SelectOnCheck
        CheckOnSelect
    End Enum
    Public Enum ItemType
        Record = 0
        GroupHeader = 1
        GroupFooter = 2
        Header = 3
        Footer = 4
    End Enum
End Namespace

Namespace Syncfusion.WinForms.ListView.Events
    Public Class ItemStyleInfo
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
    End Class
    Public Class DrawItemEventArgs
        Inherits EventArgs
        Public Property ItemType As Enums.ItemType
        Public Property ItemData As Object
        Public Property Text As String
        Public ReadOnly Property Style As New ItemStyleInfo
    End Class
    Public Class ItemCheckedEventArgs
        Inherits EventArgs
        Public Property ItemData As Object
        Public Property NewState As CheckState
    End Class
End Namespace

Namespace Syncfusion.WinForms.ListView

    ''' The items of the list view: all of them, and those shown.
    Public Class ListViewView
        Private ReadOnly _owner As SfListView
        Friend Sub New(owner As SfListView)
            _owner = owner
        End Sub
        Public ReadOnly Property Items As List(Of Object)
            Get
                Return _owner.Items.Cast(Of Object)().ToList()
            End Get
        End Property
        ''' <summary>
        ''' DisplayItems returns every item here, while in Syncfusion it holds only the items left
        ''' after the view's filtering and grouping.
        ''' </summary>
        Public ReadOnly Property DisplayItems As List(Of Object)
            Get
                Return Items
            End Get
        End Property
    End Class

    Public Class SfListView
        Inherits CheckedListBox

        Private _checkedMember As String = ""
        Private _loading As Boolean
        ''' <summary>
        ''' ShowHeader, ShowFooter, AllowSelectAll and AllowTriStateMode are only stored in this
        ''' stub and change nothing that is shown.
        ''' </summary>
        Public Property ShowHeader As Boolean
        Public Property ShowFooter As Boolean
        Public Property AllowSelectAll As Boolean
        Public Property AllowTriStateMode As Boolean
        Public Property CheckBoxSelectionMode As Enums.CheckBoxSelectionMode
        Public ReadOnly Property View As ListViewView
        ''' <summary>
        ''' DrawItem is declared but never raised in this stub, so handlers that restyle items have
        ''' no effect, unlike Syncfusion's SfListView, which raises it as each item is drawn.
        ''' </summary>
        Public Shadows Event DrawItem As EventHandler(Of Events.DrawItemEventArgs)
        Public Event ItemChecked As EventHandler(Of Events.ItemCheckedEventArgs)

        Public Sub New()
            View = New ListViewView(Me)
            CheckOnClick = True
        End Sub

        Public Property ShowCheckBoxes As Boolean
            Get
                Return CheckOnClick
            End Get
            Set(value As Boolean)
                CheckOnClick = value
            End Set
        End Property

        ''' The items whose box is checked (a copy).
        Public Shadows ReadOnly Property CheckedItems As List(Of Object)
            Get
                Return MyBase.CheckedItems.Cast(Of Object)().ToList()
            End Get
        End Property

        ''' The item property that holds each check box's state (Boolean or CheckState).
        Public Property CheckedMember As String
            Get
                Return _checkedMember
            End Get
            Set(value As String)
                _checkedMember = value
                LoadChecks()
            End Set
        End Property

        Public Shadows Property DataSource As Object
            Get
                Return MyBase.DataSource
            End Get
            Set(value As Object)
                MyBase.DataSource = value
                LoadChecks()
            End Set
        End Property

        Private Function MemberOf(item As Object) As PropertyDescriptor
            If String.IsNullOrEmpty(_checkedMember) OrElse item Is Nothing Then Return Nothing
            Return TypeDescriptor.GetProperties(item)(_checkedMember)
        End Function

        Private Sub LoadChecks()
            _loading = True
            Try
                For i = 0 To Items.Count - 1
                    Dim pd = MemberOf(Items(i))
                    If pd Is Nothing Then Continue For
                    Dim v = pd.GetValue(Items(i))
                    Dim st = If(TypeOf v Is Boolean, If(CBool(v), CheckState.Checked, CheckState.Unchecked), CType(CInt(If(v, 0)), CheckState))
                    SetItemCheckState(i, st)
                Next
            Finally
                _loading = False
            End Try
        End Sub

        Protected Overrides Sub OnItemCheck(ice As ItemCheckEventArgs)
            MyBase.OnItemCheck(ice)
            If _loading Then Exit Sub
            Dim item = Items(ice.Index)
            Dim pd = MemberOf(item)
            If pd IsNot Nothing Then
                If pd.PropertyType Is GetType(Boolean) Then pd.SetValue(item, ice.NewValue = CheckState.Checked) Else pd.SetValue(item, ice.NewValue)
            End If
            RaiseEvent ItemChecked(Me, New Events.ItemCheckedEventArgs With {.ItemData = item, .NewState = ice.NewValue})
        End Sub
    End Class

End Namespace
