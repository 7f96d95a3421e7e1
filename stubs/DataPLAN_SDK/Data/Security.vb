' Stand-in for the host SDK's typed DataSet DataPLAN_SDK.Data.Security: the user actions table
' that plug-ins fill from their own history.
Namespace DataPLAN_SDK.Data
    ''' <summary>
    ''' Declares the user action table as a nested type of a DataSet that adds no tables, so a
    ''' Security_UserActionDataTable is created and used on its own. Its column properties look
    ''' columns up by name. The row type exposes only HistoryIdAction and HistoryAction; the other
    ''' columns are reached through the indexer.
    ''' </summary>
    Public Class Security
        Inherits DataSet

        Public Class Security_UserActionDataTable
            Inherits TypedTable(Of Security_UserActionRow)
            Public Sub New()
                MyBase.New("Security_UserAction", "Id", GetType(Integer), "Name", GetType(String), "EntityName", GetType(String), "EntityDescription", GetType(String), "SubEntityType", GetType(Integer), "SubEntityDescription", GetType(String), "HistoryUser", GetType(String), "HistoryDate", GetType(Date), "HistoryIdAction", GetType(Integer), "HistoryAction", GetType(String), "IsTrashed", GetType(Boolean), "Image", GetType(Byte()))
            End Sub
            Public ReadOnly Property IdColumn As DataColumn
                Get
                    Return Columns("Id")
                End Get
            End Property
            Public ReadOnly Property NameColumn As DataColumn
                Get
                    Return Columns("Name")
                End Get
            End Property
            Public ReadOnly Property EntityNameColumn As DataColumn
                Get
                    Return Columns("EntityName")
                End Get
            End Property
            Public ReadOnly Property EntityDescriptionColumn As DataColumn
                Get
                    Return Columns("EntityDescription")
                End Get
            End Property
            Public ReadOnly Property SubEntityTypeColumn As DataColumn
                Get
                    Return Columns("SubEntityType")
                End Get
            End Property
            Public ReadOnly Property SubEntityDescriptionColumn As DataColumn
                Get
                    Return Columns("SubEntityDescription")
                End Get
            End Property
            Public ReadOnly Property HistoryUserColumn As DataColumn
                Get
                    Return Columns("HistoryUser")
                End Get
            End Property
            Public ReadOnly Property HistoryDateColumn As DataColumn
                Get
                    Return Columns("HistoryDate")
                End Get
            End Property
            Public ReadOnly Property ImageColumn As DataColumn
                Get
                    Return Columns("Image")
                End Get
            End Property
        End Class

        Public Class Security_UserActionRow
            Inherits TypedRow
            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub
            Public Property HistoryIdAction As Integer
                Get
                    Return Me("HistoryIdAction")
                End Get
                Set(ByVal value As Integer)
                    Me("HistoryIdAction") = value
                End Set
            End Property
            Public Property HistoryAction As String
                Get
                    Return Me("HistoryAction")
                End Get
                Set(ByVal value As String)
                    Me("HistoryAction") = value
                End Set
            End Property
        End Class
    End Class
End Namespace
