' Stand-in for the host SDK's typed DataSet DataPLAN_SDK.Data.Common: the tables the host
' shares with its plug-ins, with the columns (name = caption) and row members the plug-in uses.
Namespace DataPLAN_SDK.Data
    ''' <summary>
    ''' Declares the shared typed DataSet as nested table and row classes. Each table passes name
    ''' and type pairs to the TypedTable base, so a column's name is also its caption; column
    ''' properties look the column up by that name, and row properties read and write the row
    ''' through the indexer by the same name. Only the ContabilityDocument and
    ''' ContabilityFirstNoteDocument tables are created with the DataSet and added to its Tables.
    ''' The other nested tables must be created by the caller and belong to no DataSet until added.
    ''' Row constructors are Friend, so rows come from a table's NewRow, which builds them through
    ''' TypedTable.NewRowFromBuilder. Row getters cast the stored value straight to the property
    ''' type, so reading a column that holds DBNull throws a cast error. Only the four
    ''' ContabilityDocument totals have IsNull checks to call first. ContabilityFirstNoteDocumentRow
    ''' and RelationShipRow declare no properties, so their values are reached only through the
    ''' DataRow indexer.
    ''' </summary>
    Public Class Common
        Inherits DataSet

        Public ReadOnly Property ContabilityDocument As New ContabilityDocumentDataTable
        Public ReadOnly Property ContabilityFirstNoteDocument As New ContabilityFirstNoteDocumentDataTable

        Public Sub New()
            DataSetName = "Common"
            Tables.Add(ContabilityDocument)
            Tables.Add(ContabilityFirstNoteDocument)
        End Sub

        Public Class ContabilityDocumentDataTable
            Inherits TypedTable(Of ContabilityDocumentRow)
            Public Sub New()
                MyBase.New("ContabilityDocument", "Id", GetType(Integer), "DocumentDate", GetType(Date), "IdFlow", GetType(Integer), "EntityInfo", GetType(String), "EntityName", GetType(String), "EntityDescription", GetType(String), "SubEntityType", GetType(Integer), "SubEntityDescription", GetType(String), "InTotalIva", GetType(Double), "OutTotalIva", GetType(Double), "PaymentTotalIva", GetType(Double), "BalanceTotalIva", GetType(Double), "Image", GetType(Byte()))
            End Sub
            Public ReadOnly Property IdFlowColumn As DataColumn
                Get
                    Return Columns("IdFlow")
                End Get
            End Property
            Public ReadOnly Property EntityInfoColumn As DataColumn
                Get
                    Return Columns("EntityInfo")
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
            Public ReadOnly Property InTotalIvaColumn As DataColumn
                Get
                    Return Columns("InTotalIva")
                End Get
            End Property
            Public ReadOnly Property OutTotalIvaColumn As DataColumn
                Get
                    Return Columns("OutTotalIva")
                End Get
            End Property
            Public ReadOnly Property BalanceTotalIvaColumn As DataColumn
                Get
                    Return Columns("BalanceTotalIva")
                End Get
            End Property
            Public ReadOnly Property ImageColumn As DataColumn
                Get
                    Return Columns("Image")
                End Get
            End Property
        End Class

        Public Class ContabilityDocumentRow
            Inherits TypedRow
            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub
            Public Property Id As Integer
                Get
                    Return Me("Id")
                End Get
                Set(ByVal value As Integer)
                    Me("Id") = value
                End Set
            End Property
            Public Property DocumentDate As Date
                Get
                    Return Me("DocumentDate")
                End Get
                Set(ByVal value As Date)
                    Me("DocumentDate") = value
                End Set
            End Property
            Public Property IdFlow As Integer
                Get
                    Return Me("IdFlow")
                End Get
                Set(ByVal value As Integer)
                    Me("IdFlow") = value
                End Set
            End Property
            Public Property EntityInfo As String
                Get
                    Return Me("EntityInfo")
                End Get
                Set(ByVal value As String)
                    Me("EntityInfo") = value
                End Set
            End Property
            Public Property EntityName As String
                Get
                    Return Me("EntityName")
                End Get
                Set(ByVal value As String)
                    Me("EntityName") = value
                End Set
            End Property
            Public Property EntityDescription As String
                Get
                    Return Me("EntityDescription")
                End Get
                Set(ByVal value As String)
                    Me("EntityDescription") = value
                End Set
            End Property
            Public Property SubEntityType As Integer
                Get
                    Return Me("SubEntityType")
                End Get
                Set(ByVal value As Integer)
                    Me("SubEntityType") = value
                End Set
            End Property
            Public Property SubEntityDescription As String
                Get
                    Return Me("SubEntityDescription")
                End Get
                Set(ByVal value As String)
                    Me("SubEntityDescription") = value
                End Set
            End Property
            Public Property InTotalIva As Double
                Get
                    Return Me("InTotalIva")
                End Get
                Set(ByVal value As Double)
                    Me("InTotalIva") = value
                End Set
            End Property
            Public Property OutTotalIva As Double
                Get
                    Return Me("OutTotalIva")
                End Get
                Set(ByVal value As Double)
                    Me("OutTotalIva") = value
                End Set
            End Property
            Public Property PaymentTotalIva As Double
                Get
                    Return Me("PaymentTotalIva")
                End Get
                Set(ByVal value As Double)
                    Me("PaymentTotalIva") = value
                End Set
            End Property
            Public Property BalanceTotalIva As Double
                Get
                    Return Me("BalanceTotalIva")
                End Get
                Set(ByVal value As Double)
                    Me("BalanceTotalIva") = value
                End Set
            End Property
            Public Function IsInTotalIvaNull() As Boolean
                Return IsNull("InTotalIva")
            End Function
            Public Function IsOutTotalIvaNull() As Boolean
                Return IsNull("OutTotalIva")
            End Function
            Public Function IsPaymentTotalIvaNull() As Boolean
                Return IsNull("PaymentTotalIva")
            End Function
            Public Function IsBalanceTotalIvaNull() As Boolean
                Return IsNull("BalanceTotalIva")
            End Function
        End Class

        Public Class ContabilityDocumentEntityNameDataTable
            Inherits TypedTable(Of ContabilityDocumentEntityNameRow)
            Public Sub New()
                MyBase.New("ContabilityDocumentEntityName", "EntityName", GetType(String), "EntityDescription", GetType(String), "SubEntityType", GetType(Integer), "SubEntityDescription", GetType(String))
            End Sub
        End Class

        Public Class ContabilityDocumentEntityNameRow
            Inherits TypedRow
            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub
            Public Property EntityName As String
                Get
                    Return Me("EntityName")
                End Get
                Set(ByVal value As String)
                    Me("EntityName") = value
                End Set
            End Property
            Public Property EntityDescription As String
                Get
                    Return Me("EntityDescription")
                End Get
                Set(ByVal value As String)
                    Me("EntityDescription") = value
                End Set
            End Property
            Public Property SubEntityType As Integer
                Get
                    Return Me("SubEntityType")
                End Get
                Set(ByVal value As Integer)
                    Me("SubEntityType") = value
                End Set
            End Property
            Public Property SubEntityDescription As String
                Get
                    Return Me("SubEntityDescription")
                End Get
                Set(ByVal value As String)
                    Me("SubEntityDescription") = value
                End Set
            End Property
        End Class

        Public Class ContabilityFirstNoteDocumentDataTable
            Inherits TypedTable(Of ContabilityFirstNoteDocumentRow)
            Public Sub New()
                MyBase.New("ContabilityFirstNoteDocument", "Id", GetType(Integer), "DocumentDate", GetType(Date), "IdFlow", GetType(Integer), "EntityInfo", GetType(String), "EntityName", GetType(String), "EntityDescription", GetType(String), "SubEntityType", GetType(Integer), "SubEntityDescription", GetType(String), "InTaxable", GetType(Double), "InTax", GetType(Double), "OutTaxable", GetType(Double), "OutTax", GetType(Double), "OutImportExemptTax", GetType(Double), "OutRA", GetType(Double), "InCash", GetType(Double), "InCashOut", GetType(Double), "OutCash", GetType(Double), "OutCashOut", GetType(Double), "OutCard", GetType(Double), "Image", GetType(Byte()))
            End Sub
            Public ReadOnly Property DocumentDateColumn As DataColumn
                Get
                    Return Columns("DocumentDate")
                End Get
            End Property
            Public ReadOnly Property EntityDescriptionColumn As DataColumn
                Get
                    Return Columns("EntityDescription")
                End Get
            End Property
            Public ReadOnly Property EntityInfoColumn As DataColumn
                Get
                    Return Columns("EntityInfo")
                End Get
            End Property
            Public ReadOnly Property EntityNameColumn As DataColumn
                Get
                    Return Columns("EntityName")
                End Get
            End Property
            Public ReadOnly Property IdFlowColumn As DataColumn
                Get
                    Return Columns("IdFlow")
                End Get
            End Property
            Public ReadOnly Property ImageColumn As DataColumn
                Get
                    Return Columns("Image")
                End Get
            End Property
            Public ReadOnly Property InCashColumn As DataColumn
                Get
                    Return Columns("InCash")
                End Get
            End Property
            Public ReadOnly Property InCashOutColumn As DataColumn
                Get
                    Return Columns("InCashOut")
                End Get
            End Property
            Public ReadOnly Property InTaxableColumn As DataColumn
                Get
                    Return Columns("InTaxable")
                End Get
            End Property
            Public ReadOnly Property InTaxColumn As DataColumn
                Get
                    Return Columns("InTax")
                End Get
            End Property
            Public ReadOnly Property OutCardColumn As DataColumn
                Get
                    Return Columns("OutCard")
                End Get
            End Property
            Public ReadOnly Property OutCashColumn As DataColumn
                Get
                    Return Columns("OutCash")
                End Get
            End Property
            Public ReadOnly Property OutCashOutColumn As DataColumn
                Get
                    Return Columns("OutCashOut")
                End Get
            End Property
            Public ReadOnly Property OutTaxableColumn As DataColumn
                Get
                    Return Columns("OutTaxable")
                End Get
            End Property
            Public ReadOnly Property OutTaxColumn As DataColumn
                Get
                    Return Columns("OutTax")
                End Get
            End Property
            Public ReadOnly Property SubEntityDescriptionColumn As DataColumn
                Get
                    Return Columns("SubEntityDescription")
                End Get
            End Property
            Public ReadOnly Property SubEntityTypeColumn As DataColumn
                Get
                    Return Columns("SubEntityType")
                End Get
            End Property
        End Class

        Public Class ContabilityFirstNoteDocumentRow
            Inherits TypedRow
            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub
        End Class

        Public Class ContabilityPeopleEntityNameDataTable
            Inherits TypedTable(Of ContabilityPeopleEntityNameRow)
            Public Sub New()
                MyBase.New("ContabilityPeopleEntityName", "EntityName", GetType(String), "EntityDescription", GetType(String), "Image", GetType(Byte()))
            End Sub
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
        End Class

        Public Class ContabilityPeopleEntityNameRow
            Inherits TypedRow
            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub
            Public Property EntityName As String
                Get
                    Return Me("EntityName")
                End Get
                Set(ByVal value As String)
                    Me("EntityName") = value
                End Set
            End Property
            Public Property EntityDescription As String
                Get
                    Return Me("EntityDescription")
                End Get
                Set(ByVal value As String)
                    Me("EntityDescription") = value
                End Set
            End Property
            Public Property Image As Byte()
                Get
                    Return Me("Image")
                End Get
                Set(ByVal value As Byte())
                    Me("Image") = value
                End Set
            End Property
        End Class

        Public Class DeadlineDataTable
            Inherits TypedTable(Of DeadlineRow)
            Public Sub New()
                MyBase.New("Deadline", "Id", GetType(Integer), "DeadlineDate", GetType(Date), "EntityDescription", GetType(String), "EntityInfo", GetType(String), "EntityName", GetType(String), "Image", GetType(Byte()), "Reason", GetType(String), "SubEntityDescription", GetType(String), "SubEntityType", GetType(Integer))
            End Sub
        End Class

        Public Class DeadlineRow
            Inherits TypedRow
            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub
            Public Property Id As Integer
                Get
                    Return Me("Id")
                End Get
                Set(ByVal value As Integer)
                    Me("Id") = value
                End Set
            End Property
            Public Property DeadlineDate As Date
                Get
                    Return Me("DeadlineDate")
                End Get
                Set(ByVal value As Date)
                    Me("DeadlineDate") = value
                End Set
            End Property
            Public Property EntityDescription As String
                Get
                    Return Me("EntityDescription")
                End Get
                Set(ByVal value As String)
                    Me("EntityDescription") = value
                End Set
            End Property
            Public Property EntityInfo As String
                Get
                    Return Me("EntityInfo")
                End Get
                Set(ByVal value As String)
                    Me("EntityInfo") = value
                End Set
            End Property
            Public Property EntityName As String
                Get
                    Return Me("EntityName")
                End Get
                Set(ByVal value As String)
                    Me("EntityName") = value
                End Set
            End Property
            Public Property Image As Byte()
                Get
                    Return Me("Image")
                End Get
                Set(ByVal value As Byte())
                    Me("Image") = value
                End Set
            End Property
            Public Property Reason As String
                Get
                    Return Me("Reason")
                End Get
                Set(ByVal value As String)
                    Me("Reason") = value
                End Set
            End Property
            Public Property SubEntityDescription As String
                Get
                    Return Me("SubEntityDescription")
                End Get
                Set(ByVal value As String)
                    Me("SubEntityDescription") = value
                End Set
            End Property
            Public Property SubEntityType As Integer
                Get
                    Return Me("SubEntityType")
                End Get
                Set(ByVal value As Integer)
                    Me("SubEntityType") = value
                End Set
            End Property
        End Class

        Public Class EntityDataTable
            Inherits TypedTable(Of EntityRow)
            Public Sub New()
                MyBase.New("Entity", "Id", GetType(Integer), "NameComplete", GetType(String))
            End Sub
            Public ReadOnly Property IdColumn As DataColumn
                Get
                    Return Columns("Id")
                End Get
            End Property
            Public ReadOnly Property NameCompleteColumn As DataColumn
                Get
                    Return Columns("NameComplete")
                End Get
            End Property
        End Class

        Public Class EntityRow
            Inherits TypedRow
            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub
            Public Property Id As Integer
                Get
                    Return Me("Id")
                End Get
                Set(ByVal value As Integer)
                    Me("Id") = value
                End Set
            End Property
            Public Property NameComplete As String
                Get
                    Return Me("NameComplete")
                End Get
                Set(ByVal value As String)
                    Me("NameComplete") = value
                End Set
            End Property
        End Class

        Public Class Feature_Entity_DefaultDataTable
            Inherits TypedTable(Of Feature_Entity_DefaultRow)
            Public Sub New()
                MyBase.New("Feature_Entity_Default", "IdFeature", GetType(Integer), "EntityName", GetType(String), "Name", GetType(String), "IdType", GetType(Integer), "FeatureValue", GetType(String))
            End Sub
            Public ReadOnly Property IdFeatureColumn As DataColumn
                Get
                    Return Columns("IdFeature")
                End Get
            End Property
            Public ReadOnly Property FeatureValueColumn As DataColumn
                Get
                    Return Columns("FeatureValue")
                End Get
            End Property
        End Class

        Public Class Feature_Entity_DefaultRow
            Inherits TypedRow
            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub
            Public Property IdFeature As Integer
                Get
                    Return Me("IdFeature")
                End Get
                Set(ByVal value As Integer)
                    Me("IdFeature") = value
                End Set
            End Property
            Public Property Name As String
                Get
                    Return Me("Name")
                End Get
                Set(ByVal value As String)
                    Me("Name") = value
                End Set
            End Property
            Public Property IdType As Integer
                Get
                    Return Me("IdType")
                End Get
                Set(ByVal value As Integer)
                    Me("IdType") = value
                End Set
            End Property
            Public Property FeatureValue As String
                Get
                    Return Me("FeatureValue")
                End Get
                Set(ByVal value As String)
                    Me("FeatureValue") = value
                End Set
            End Property
        End Class

        Public Class RelationShipDataTable
            Inherits TypedTable(Of RelationShipRow)
            Public Sub New()
                MyBase.New("RelationShip", "Id", GetType(Integer), "EntityInfo", GetType(String), "EntityName", GetType(String), "EntityDescription", GetType(String), "SubEntityType", GetType(Integer), "SubEntityDescription", GetType(String), "IsTrashed", GetType(Boolean), "Image", GetType(Byte()))
            End Sub
            Public ReadOnly Property EntityInfoColumn As DataColumn
                Get
                    Return Columns("EntityInfo")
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
            Public ReadOnly Property IsTrashedColumn As DataColumn
                Get
                    Return Columns("IsTrashed")
                End Get
            End Property
            Public ReadOnly Property ImageColumn As DataColumn
                Get
                    Return Columns("Image")
                End Get
            End Property
        End Class

        Public Class RelationShipRow
            Inherits TypedRow
            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub
        End Class
    End Class
End Namespace
