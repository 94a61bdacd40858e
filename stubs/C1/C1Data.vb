' Stand-in for the third-party data-object components (namespace C1.Data: C1DataSet, C1DataView,
' FilterCondition) that no registry serves. Only the members the program calls.
' The schema class (SchemaClassName in the assembly DataLibrary) gives, by late binding:
'   ConnectionString As String, GetTableViews(dataSetDef) As Dictionary(Of String, String)
'   (table view name -> SQL source of its rows).

Namespace C1.Data

    Public Class FilterCondition
        Public ReadOnly DataSet As C1DataSet, TableViewName As String, Condition As String
        Public Sub New(ByVal dataSet As C1DataSet, ByVal tableViewName As String, ByVal condition As String)
            Me.DataSet = dataSet : Me.TableViewName = tableViewName : Me.Condition = condition
        End Sub
    End Class

    Public Class FillEventArgs
        Inherits EventArgs
        Public ReadOnly Property Filter As New List(Of FilterCondition)
    End Class

    Public Class C1DataSet
        Inherits ComponentModel.Component
        Implements ComponentModel.ISupportInitialize

        Public Property DataLibrary As String
        Public Property DataLibraryUrl As String
        Public Property DataSetDef As String
        Public Property FillOnRequest As Boolean
        Public Property Locale As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture
        Public Property Name As String
        Public Property SchemaClassName As String
        Public Property SchemaDef As Object
        Public Event BeforeFill(ByVal sender As Object, ByVal e As FillEventArgs)
        Friend ReadOnly Tables As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)

        Public Sub Clear()
            Tables.Clear()
        End Sub

        ''' <summary>Reads every table view of DataSetDef, with the BeforeFill filters applied (AND).</summary>
        Public Sub Fill()
            Dim e As New FillEventArgs
            RaiseEvent BeforeFill(Me, e)
            Dim asm As Reflection.Assembly = Reflection.Assembly.Load(DataLibrary)
            Dim schema As Object = Activator.CreateInstance(asm.GetType(SchemaClassName, True))
            Dim views As Dictionary(Of String, String) = schema.GetTableViews(DataSetDef)
            Using cn As New SqlClient.SqlConnection(CStr(schema.ConnectionString))
                For Each v In views
                    Dim conds = e.Filter.Where(Function(f) String.Equals(f.TableViewName, v.Key, StringComparison.OrdinalIgnoreCase)).Select(Function(f) "(" & f.Condition & ")").ToArray()
                    Dim sql As String = "SELECT * FROM (" & v.Value & ") AS tv" & If(conds.Length > 0, " WHERE " & String.Join(" AND ", conds), "")
                    Dim t As New DataTable(v.Key) With {.Locale = Locale}
                    Using da As New SqlClient.SqlDataAdapter(sql, cn)
                        da.Fill(t)
                    End Using
                    Tables(v.Key) = t
                Next
            End Using
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1DataRow
        Private ReadOnly r As DataRow
        Friend Sub New(ByVal r As DataRow)
            Me.r = r
        End Sub
        Default Public ReadOnly Property Item(ByVal columnName As String) As Object
            Get
                Return r(columnName)
            End Get
        End Property
    End Class

    Public Class C1DataView
        Inherits ComponentModel.Component
        Implements ComponentModel.ISupportInitialize

        Public Property DataSet As C1DataSet
        Public Property TableName As String
        Public Property TableViewName As String

        Private ReadOnly Property Table As DataTable
            Get
                Dim t As DataTable = Nothing
                If DataSet IsNot Nothing Then DataSet.Tables.TryGetValue(TableViewName, t)
                Return t
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return If(Table Is Nothing, 0, Table.Rows.Count)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As C1DataRow
            Get
                Return New C1DataRow(Table.Rows(index))
            End Get
        End Property

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
