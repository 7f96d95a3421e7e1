' Stand-in for the host SDK's typed tables: a compact base that gives each table its columns
' (name = caption) and its row class.
Namespace DataPLAN_SDK.Data
    Public MustInherit Class TypedTable(Of TRow As DataRow)
        Inherits TypedTableBase(Of TRow)

        ' columns: name and type pairs
        Protected Sub New(ByVal name As String, ByVal ParamArray columns() As Object)
            TableName = name
            For i As Integer = 0 To columns.Length - 1 Step 2
                Me.Columns.Add(CStr(columns(i)), CType(columns(i + 1), Type))
            Next
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return Activator.CreateInstance(GetType(TRow), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic, Nothing, New Object() {builder}, Nothing)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(TRow)
        End Function
    End Class

    Public Class TypedRow
        Inherits DataRow

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub
    End Class
End Namespace
