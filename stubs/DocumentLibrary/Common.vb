' Stand-in for the sibling plug-in's data types (DocumentLibrary): only the typed table
' DocumentTypeDetails that this plug-in fills with its sub-entity types.
Namespace DocumentLibrary.Data
    ''' <summary>
    ''' A typed DataSet with one typed table, DocumentTypeDetails, whose three columns are read and
    ''' written through same-named properties of its row class.
    ''' </summary>
    Public Class Common
        Inherits DataSet

        Public Class DocumentTypeDetailsDataTable
            Inherits TypedTableBase(Of DocumentTypeDetailsRow)

            Public Sub New()
                TableName = "DocumentTypeDetails"
                Columns.Add("EntityName", GetType(String))
                Columns.Add("SubEntityType", GetType(Integer))
                Columns.Add("SubEntityDescription", GetType(String))
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                Return New DocumentTypeDetailsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(DocumentTypeDetailsRow)
            End Function
        End Class

        Public Class DocumentTypeDetailsRow
            Inherits DataRow

            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property EntityName() As String
                Get
                    Return Me("EntityName")
                End Get
                Set(ByVal value As String)
                    Me("EntityName") = value
                End Set
            End Property

            Public Property SubEntityType() As Integer
                Get
                    Return Me("SubEntityType")
                End Get
                Set(ByVal value As Integer)
                    Me("SubEntityType") = value
                End Set
            End Property

            Public Property SubEntityDescription() As String
                Get
                    Return Me("SubEntityDescription")
                End Get
                Set(ByVal value As String)
                    Me("SubEntityDescription") = value
                End Set
            End Property
        End Class
    End Class
End Namespace
