' Used by FrmTemplates and FrmEntTemplates: a typed DataSet with one table,
' Templates (Template_ID, Template_Name, New_tactica, For_Tactics, Area_RO), filled from TEMPLATES.
<System.ComponentModel.DesignerCategory("code")>
Public Class dtsTemplates
    Inherits DataSet

    ''' <summary>
    ''' The only table in the set. The constructor adds this instance to Tables, so the Templates
    ''' property and Tables("Templates") return the same object.
    ''' </summary>
    Private ReadOnly _templates As New TemplatesDataTable()

    Public Sub New()
        DataSetName = "dtsTemplates"
        Tables.Add(_templates)
    End Sub

    Public ReadOnly Property Templates As TemplatesDataTable
        Get
            Return _templates
        End Get
    End Property

    ''' <summary>
    ''' Defines the five columns in its constructor. The three overrides below let the DataTable
    ''' machinery build TemplatesRow objects, so rows made by NewRow, and tables made by Clone or
    ''' Copy, keep the typed accessors.
    ''' </summary>
    Public Class TemplatesDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Templates")
            Columns.Add("Template_ID", GetType(Integer))
            Columns.Add("Template_Name", GetType(String))
            Columns.Add("New_tactica", GetType(Boolean))
            Columns.Add("For_Tactics", GetType(Boolean))
            Columns.Add("Area_RO", GetType(String))
        End Sub

        ''' <summary>
        ''' The cast succeeds because NewRowFromBuilder returns a TemplatesRow. The row stays
        ''' detached until AddTemplatesRow puts it in Rows.
        ''' </summary>
        Public Function NewTemplatesRow() As TemplatesRow
            Return CType(NewRow(), TemplatesRow)
        End Function

        Public Sub AddTemplatesRow(ByVal row As TemplatesRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Clone and Copy call this, so the copy is a TemplatesDataTable with the same five
        ''' columns.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New TemplatesDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New TemplatesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(TemplatesRow)
        End Function
    End Class

    ''' <summary>
    ''' Getters convert the stored value with CInt, CStr or CBool and do no null check, so reading a
    ''' column that holds DBNull throws InvalidCastException. Setters store the value as given.
    ''' </summary>
    Public Class TemplatesRow
        Inherits DataRow

        ''' <summary>
        ''' Friend, so rows are created only through the table's own NewRow path.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Template_ID As Integer
            Get
                Return CInt(Me("Template_ID"))
            End Get
            Set(ByVal value As Integer)
                Me("Template_ID") = value
            End Set
        End Property

        Public Property Template_Name As String
            Get
                Return CStr(Me("Template_Name"))
            End Get
            Set(ByVal value As String)
                Me("Template_Name") = value
            End Set
        End Property

        Public Property New_tactica As Boolean
            Get
                Return CBool(Me("New_tactica"))
            End Get
            Set(ByVal value As Boolean)
                Me("New_tactica") = value
            End Set
        End Property

        Public Property For_Tactics As Boolean
            Get
                Return CBool(Me("For_Tactics"))
            End Get
            Set(ByVal value As Boolean)
                Me("For_Tactics") = value
            End Set
        End Property

        Public Property Area_RO As String
            Get
                Return CStr(Me("Area_RO"))
            End Get
            Set(ByVal value As String)
                Me("Area_RO") = value
            End Set
        End Property
    End Class

End Class
