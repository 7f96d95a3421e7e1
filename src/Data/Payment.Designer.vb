Option Strict Off
Option Explicit On

Namespace Data
	
	<Serializable(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.ComponentModel.ToolboxItem(true),  _
	 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
	 System.Xml.Serialization.XmlRootAttribute("Payment"),  _
	 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
	Public Class Payment
		Inherits Global.System.Data.DataSet
		
		Private tablePayment As PaymentDataTable
		
		Private tablePaymentType As PaymentTypeDataTable
		
		Private tablePaymentCard As PaymentCardDataTable
		
		Private tableCard As CardDataTable
		
		Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub New()
			MyBase.New
			Me.BeginInit
			Me.InitClass
			Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
			AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
			AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
			Me.EndInit
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context, false)
			If (Me.IsBinarySerialized(info, context) = true) Then
				Me.InitVars(false)
				Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
				AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
				AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
				Return
			End If
			Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
			If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
				Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
				ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
				If (Not (ds.Tables("Payment")) Is Nothing) Then
					MyBase.Tables.Add(New PaymentDataTable(ds.Tables("Payment")))
				End If
				If (Not (ds.Tables("PaymentType")) Is Nothing) Then
					MyBase.Tables.Add(New PaymentTypeDataTable(ds.Tables("PaymentType")))
				End If
				If (Not (ds.Tables("PaymentCard")) Is Nothing) Then
					MyBase.Tables.Add(New PaymentCardDataTable(ds.Tables("PaymentCard")))
				End If
				If (Not (ds.Tables("Card")) Is Nothing) Then
					MyBase.Tables.Add(New CardDataTable(ds.Tables("Card")))
				End If
				Me.DataSetName = ds.DataSetName
				Me.Prefix = ds.Prefix
				Me.Namespace = ds.Namespace
				Me.Locale = ds.Locale
				Me.CaseSensitive = ds.CaseSensitive
				Me.EnforceConstraints = ds.EnforceConstraints
				Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
				Me.InitVars
			Else
				Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
			End If
			Me.GetSerializationData(info, context)
			Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
			AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
			AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.ComponentModel.Browsable(false),  _
		 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
		Public ReadOnly Property _Payment() As PaymentDataTable
			Get
				Return Me.tablePayment
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.ComponentModel.Browsable(false),  _
		 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
		Public ReadOnly Property PaymentType() As PaymentTypeDataTable
			Get
				Return Me.tablePaymentType
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.ComponentModel.Browsable(false),  _
		 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
		Public ReadOnly Property PaymentCard() As PaymentCardDataTable
			Get
				Return Me.tablePaymentCard
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.ComponentModel.Browsable(false),  _
		 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
		Public ReadOnly Property Card() As CardDataTable
			Get
				Return Me.tableCard
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.ComponentModel.BrowsableAttribute(true),  _
		 Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
		Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
			Get
				Return Me._schemaSerializationMode
			End Get
			Set
				Me._schemaSerializationMode = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
		Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
			Get
				Return MyBase.Tables
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
		Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
			Get
				Return MyBase.Relations
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub InitializeDerivedDataSet()
			Me.BeginInit
			Me.InitClass
			Me.EndInit
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overrides Function Clone() As Global.System.Data.DataSet
			Dim cln As Payment = CType(MyBase.Clone,Payment)
			cln.InitVars
			cln.SchemaSerializationMode = Me.SchemaSerializationMode
			Return cln
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function ShouldSerializeTables() As Boolean
			Return false
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function ShouldSerializeRelations() As Boolean
			Return false
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
			If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
				Me.Reset
				Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
				ds.ReadXml(reader)
				If (Not (ds.Tables("Payment")) Is Nothing) Then
					MyBase.Tables.Add(New PaymentDataTable(ds.Tables("Payment")))
				End If
				If (Not (ds.Tables("PaymentType")) Is Nothing) Then
					MyBase.Tables.Add(New PaymentTypeDataTable(ds.Tables("PaymentType")))
				End If
				If (Not (ds.Tables("PaymentCard")) Is Nothing) Then
					MyBase.Tables.Add(New PaymentCardDataTable(ds.Tables("PaymentCard")))
				End If
				If (Not (ds.Tables("Card")) Is Nothing) Then
					MyBase.Tables.Add(New CardDataTable(ds.Tables("Card")))
				End If
				Me.DataSetName = ds.DataSetName
				Me.Prefix = ds.Prefix
				Me.Namespace = ds.Namespace
				Me.Locale = ds.Locale
				Me.CaseSensitive = ds.CaseSensitive
				Me.EnforceConstraints = ds.EnforceConstraints
				Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
				Me.InitVars
			Else
				Me.ReadXml(reader)
				Me.InitVars
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
			Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
			Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
			stream.Position = 0
			Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Friend Overloads Sub InitVars()
			Me.InitVars(true)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Friend Overloads Sub InitVars(ByVal initTable As Boolean)
			Me.tablePayment = CType(MyBase.Tables("Payment"),PaymentDataTable)
			If (initTable = true) Then
				If (Not (Me.tablePayment) Is Nothing) Then
					Me.tablePayment.InitVars
				End If
			End If
			Me.tablePaymentType = CType(MyBase.Tables("PaymentType"),PaymentTypeDataTable)
			If (initTable = true) Then
				If (Not (Me.tablePaymentType) Is Nothing) Then
					Me.tablePaymentType.InitVars
				End If
			End If
			Me.tablePaymentCard = CType(MyBase.Tables("PaymentCard"),PaymentCardDataTable)
			If (initTable = true) Then
				If (Not (Me.tablePaymentCard) Is Nothing) Then
					Me.tablePaymentCard.InitVars
				End If
			End If
			Me.tableCard = CType(MyBase.Tables("Card"),CardDataTable)
			If (initTable = true) Then
				If (Not (Me.tableCard) Is Nothing) Then
					Me.tableCard.InitVars
				End If
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Private Sub InitClass()
			Me.DataSetName = "Payment"
			Me.Prefix = ""
			Me.Namespace = "http://tempuri.org/Payment.xsd"
			Me.EnforceConstraints = true
			Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
			Me.tablePayment = New PaymentDataTable()
			MyBase.Tables.Add(Me.tablePayment)
			Me.tablePaymentType = New PaymentTypeDataTable()
			MyBase.Tables.Add(Me.tablePaymentType)
			Me.tablePaymentCard = New PaymentCardDataTable()
			MyBase.Tables.Add(Me.tablePaymentCard)
			Me.tableCard = New CardDataTable()
			MyBase.Tables.Add(Me.tableCard)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Private Function ShouldSerialize_Payment() As Boolean
			Return false
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Private Function ShouldSerializePaymentType() As Boolean
			Return false
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Private Function ShouldSerializePaymentCard() As Boolean
			Return false
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Private Function ShouldSerializeCard() As Boolean
			Return false
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
			If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
				Me.InitVars
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
			Dim ds As Payment = New Payment()
			Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
			Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
			Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
			any.Namespace = ds.Namespace
			sequence.Items.Add(any)
			type.Particle = sequence
			Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
			If xs.Contains(dsSchema.TargetNamespace) Then
				Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
				Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
				Try 
					Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
					dsSchema.Write(s1)
					Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
					Do While schemas.MoveNext
						schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
						s2.SetLength(0)
						schema.Write(s2)
						If (s1.Length = s2.Length) Then
							s1.Position = 0
							s2.Position = 0
							
							Do While ((s1.Position <> s1.Length)  _
										AndAlso (s1.ReadByte = s2.ReadByte))
								
								
							Loop
							If (s1.Position = s1.Length) Then
								Return type
							End If
						End If
						
					Loop
				Finally
					If (Not (s1) Is Nothing) Then
						s1.Close
					End If
					If (Not (s2) Is Nothing) Then
						s2.Close
					End If
				End Try
			End If
			xs.Add(dsSchema)
			Return type
		End Function
		
		Public Delegate Sub PaymentRowChangeEventHandler(ByVal sender As Object, ByVal e As PaymentRowChangeEvent)
		
		Public Delegate Sub PaymentTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As PaymentTypeRowChangeEvent)
		
		Public Delegate Sub PaymentCardRowChangeEventHandler(ByVal sender As Object, ByVal e As PaymentCardRowChangeEvent)
		
		Public Delegate Sub CardRowChangeEventHandler(ByVal sender As Object, ByVal e As CardRowChangeEvent)
		
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
		 Global.System.Serializable(),  _
		 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
		Public Class PaymentDataTable
			Inherits Global.System.Data.DataTable
			Implements Global.System.Collections.IEnumerable
			
			Private columnId As Global.System.Data.DataColumn
			
			Private columnIdFlow As Global.System.Data.DataColumn
			
			Private columnDateInsert As Global.System.Data.DataColumn
			
			Private columnDatePayment As Global.System.Data.DataColumn
			
			Private columnIdPaymentType As Global.System.Data.DataColumn
			
			Private columnDescription As Global.System.Data.DataColumn
			
			Private columnIdDocument As Global.System.Data.DataColumn
			
			Private columnIdBank As Global.System.Data.DataColumn
			
			Private columnIdCard As Global.System.Data.DataColumn
			
			Private columnImport As Global.System.Data.DataColumn
			
			Private columnSubEntityDescription As Global.System.Data.DataColumn
			
			Private columnSubEntityType As Global.System.Data.DataColumn
			
			Private columnEntityDescription As Global.System.Data.DataColumn
			
			Private columnEntityName As Global.System.Data.DataColumn
			
			Private columnEntityInfo As Global.System.Data.DataColumn
			
			Private columnPaymentNote As Global.System.Data.DataColumn
			
			Private columnIdPayment As Global.System.Data.DataColumn
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub New()
				MyBase.New
				Me.TableName = "Payment"
				Me.BeginInit
				Me.InitClass
				Me.EndInit
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Friend Sub New(ByVal table As Global.System.Data.DataTable)
				MyBase.New
				Me.TableName = table.TableName
				If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
					Me.CaseSensitive = table.CaseSensitive
				End If
				If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
					Me.Locale = table.Locale
				End If
				If (table.Namespace <> table.DataSet.Namespace) Then
					Me.Namespace = table.Namespace
				End If
				Me.Prefix = table.Prefix
				Me.MinimumCapacity = table.MinimumCapacity
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
				MyBase.New(info, context)
				Me.InitVars
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnId
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property IdFlowColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnIdFlow
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property DateInsertColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnDateInsert
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property DatePaymentColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnDatePayment
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property IdPaymentTypeColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnIdPaymentType
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnDescription
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property IdDocumentColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnIdDocument
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property IdBankColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnIdBank
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property IdCardColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnIdCard
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property ImportColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnImport
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property SubEntityDescriptionColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnSubEntityDescription
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property SubEntityTypeColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnSubEntityType
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property EntityDescriptionColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnEntityDescription
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property EntityNameColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnEntityName
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property EntityInfoColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnEntityInfo
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property PaymentNoteColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnPaymentNote
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property IdPaymentColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnIdPayment
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
			 Global.System.ComponentModel.Browsable(false)>  _
			Public ReadOnly Property Count() As Integer
				Get
					Return Me.Rows.Count
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Default ReadOnly Property Item(ByVal index As Integer) As PaymentRow
				Get
					Return CType(Me.Rows(index),PaymentRow)
				End Get
			End Property
			
			Public Event PaymentRowChanging As PaymentRowChangeEventHandler
			
			Public Event PaymentRowChanged As PaymentRowChangeEventHandler
			
			Public Event PaymentRowDeleting As PaymentRowChangeEventHandler
			
			Public Event PaymentRowDeleted As PaymentRowChangeEventHandler
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overloads Sub AddPaymentRow(ByVal row As PaymentRow)
				Me.Rows.Add(row)
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overloads Function AddPaymentRow(ByVal IdFlow As Short, ByVal DateInsert As Date, ByVal DatePayment As Date, ByVal IdPaymentType As Short, ByVal Description As String, ByVal IdDocument As Short, ByVal IdBank As Integer, ByVal IdCard As Integer, ByVal Import As Double, ByVal SubEntityDescription As String, ByVal SubEntityType As Short, ByVal EntityDescription As String, ByVal EntityName As String, ByVal EntityInfo As String, ByVal PaymentNote As String, ByVal IdPayment As Integer) As PaymentRow
				Dim rowPaymentRow As PaymentRow = CType(Me.NewRow,PaymentRow)
				Dim columnValuesArray() As Object = New Object() {Nothing, IdFlow, DateInsert, DatePayment, IdPaymentType, Description, IdDocument, IdBank, IdCard, Import, SubEntityDescription, SubEntityType, EntityDescription, EntityName, EntityInfo, PaymentNote, IdPayment}
				rowPaymentRow.ItemArray = columnValuesArray
				Me.Rows.Add(rowPaymentRow)
				Return rowPaymentRow
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function FindById(ByVal Id As Integer) As PaymentRow
				Return CType(Me.Rows.Find(New Object() {Id}),PaymentRow)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
				Return Me.Rows.GetEnumerator
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overrides Function Clone() As Global.System.Data.DataTable
				Dim cln As PaymentDataTable = CType(MyBase.Clone,PaymentDataTable)
				cln.InitVars
				Return cln
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
				Return New PaymentDataTable()
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Friend Sub InitVars()
				Me.columnId = MyBase.Columns("Id")
				Me.columnIdFlow = MyBase.Columns("IdFlow")
				Me.columnDateInsert = MyBase.Columns("DateInsert")
				Me.columnDatePayment = MyBase.Columns("DatePayment")
				Me.columnIdPaymentType = MyBase.Columns("IdPaymentType")
				Me.columnDescription = MyBase.Columns("Description")
				Me.columnIdDocument = MyBase.Columns("IdDocument")
				Me.columnIdBank = MyBase.Columns("IdBank")
				Me.columnIdCard = MyBase.Columns("IdCard")
				Me.columnImport = MyBase.Columns("Import")
				Me.columnSubEntityDescription = MyBase.Columns("SubEntityDescription")
				Me.columnSubEntityType = MyBase.Columns("SubEntityType")
				Me.columnEntityDescription = MyBase.Columns("EntityDescription")
				Me.columnEntityName = MyBase.Columns("EntityName")
				Me.columnEntityInfo = MyBase.Columns("EntityInfo")
				Me.columnPaymentNote = MyBase.Columns("PaymentNote")
				Me.columnIdPayment = MyBase.Columns("IdPayment")
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Private Sub InitClass()
				Me.columnId = New Global.System.Data.DataColumn("Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnId)
				Me.columnIdFlow = New Global.System.Data.DataColumn("IdFlow", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnIdFlow)
				Me.columnDateInsert = New Global.System.Data.DataColumn("DateInsert", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnDateInsert)
				Me.columnDatePayment = New Global.System.Data.DataColumn("DatePayment", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnDatePayment)
				Me.columnIdPaymentType = New Global.System.Data.DataColumn("IdPaymentType", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnIdPaymentType)
				Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnDescription)
				Me.columnIdDocument = New Global.System.Data.DataColumn("IdDocument", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnIdDocument)
				Me.columnIdBank = New Global.System.Data.DataColumn("IdBank", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnIdBank)
				Me.columnIdCard = New Global.System.Data.DataColumn("IdCard", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnIdCard)
				Me.columnImport = New Global.System.Data.DataColumn("Import", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnImport)
				Me.columnSubEntityDescription = New Global.System.Data.DataColumn("SubEntityDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnSubEntityDescription)
				Me.columnSubEntityType = New Global.System.Data.DataColumn("SubEntityType", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnSubEntityType)
				Me.columnEntityDescription = New Global.System.Data.DataColumn("EntityDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnEntityDescription)
				Me.columnEntityName = New Global.System.Data.DataColumn("EntityName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnEntityName)
				Me.columnEntityInfo = New Global.System.Data.DataColumn("EntityInfo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnEntityInfo)
				Me.columnPaymentNote = New Global.System.Data.DataColumn("PaymentNote", GetType(String), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnPaymentNote)
				Me.columnIdPayment = New Global.System.Data.DataColumn("IdPayment", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnIdPayment)
				Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnId}, true))
				Me.columnId.AutoIncrement = true
				Me.columnId.AllowDBNull = false
				Me.columnId.Unique = true
				Me.columnIdBank.DefaultValue = CType(0,Integer)
				Me.ExtendedProperties.Add("Generator_TablePropName", "_Payment")
				Me.ExtendedProperties.Add("Generator_UserTableName", "Payment")
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function NewPaymentRow() As PaymentRow
				Return CType(Me.NewRow,PaymentRow)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
				Return New PaymentRow(builder)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Function GetRowType() As Global.System.Type
				Return GetType(PaymentRow)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowChanged(e)
				If (Not (Me.PaymentRowChangedEvent) Is Nothing) Then
					RaiseEvent PaymentRowChanged(Me, New PaymentRowChangeEvent(CType(e.Row,PaymentRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowChanging(e)
				If (Not (Me.PaymentRowChangingEvent) Is Nothing) Then
					RaiseEvent PaymentRowChanging(Me, New PaymentRowChangeEvent(CType(e.Row,PaymentRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowDeleted(e)
				If (Not (Me.PaymentRowDeletedEvent) Is Nothing) Then
					RaiseEvent PaymentRowDeleted(Me, New PaymentRowChangeEvent(CType(e.Row,PaymentRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowDeleting(e)
				If (Not (Me.PaymentRowDeletingEvent) Is Nothing) Then
					RaiseEvent PaymentRowDeleting(Me, New PaymentRowChangeEvent(CType(e.Row,PaymentRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub RemovePaymentRow(ByVal row As PaymentRow)
				Me.Rows.Remove(row)
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
				Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
				Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
				Dim ds As Payment = New Payment()
				Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
				any1.Namespace = "http://www.w3.org/2001/XMLSchema"
				any1.MinOccurs = New Decimal(0)
				any1.MaxOccurs = Decimal.MaxValue
				any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
				sequence.Items.Add(any1)
				Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
				any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
				any2.MinOccurs = New Decimal(1)
				any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
				sequence.Items.Add(any2)
				Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
				attribute1.Name = "namespace"
				attribute1.FixedValue = ds.Namespace
				type.Attributes.Add(attribute1)
				Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
				attribute2.Name = "tableTypeName"
				attribute2.FixedValue = "PaymentDataTable"
				type.Attributes.Add(attribute2)
				type.Particle = sequence
				Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
				If xs.Contains(dsSchema.TargetNamespace) Then
					Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
					Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
					Try 
						Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
						dsSchema.Write(s1)
						Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
						Do While schemas.MoveNext
							schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
							s2.SetLength(0)
							schema.Write(s2)
							If (s1.Length = s2.Length) Then
								s1.Position = 0
								s2.Position = 0
								
								Do While ((s1.Position <> s1.Length)  _
											AndAlso (s1.ReadByte = s2.ReadByte))
									
									
								Loop
								If (s1.Position = s1.Length) Then
									Return type
								End If
							End If
							
						Loop
					Finally
						If (Not (s1) Is Nothing) Then
							s1.Close
						End If
						If (Not (s2) Is Nothing) Then
							s2.Close
						End If
					End Try
				End If
				xs.Add(dsSchema)
				Return type
			End Function
		End Class
		
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
		 Global.System.Serializable(),  _
		 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
		Public Class PaymentTypeDataTable
			Inherits Global.System.Data.DataTable
			Implements Global.System.Collections.IEnumerable
			
			Private columnId As Global.System.Data.DataColumn
			
			Private columnName As Global.System.Data.DataColumn
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub New()
				MyBase.New
				Me.TableName = "PaymentType"
				Me.BeginInit
				Me.InitClass
				Me.EndInit
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Friend Sub New(ByVal table As Global.System.Data.DataTable)
				MyBase.New
				Me.TableName = table.TableName
				If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
					Me.CaseSensitive = table.CaseSensitive
				End If
				If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
					Me.Locale = table.Locale
				End If
				If (table.Namespace <> table.DataSet.Namespace) Then
					Me.Namespace = table.Namespace
				End If
				Me.Prefix = table.Prefix
				Me.MinimumCapacity = table.MinimumCapacity
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
				MyBase.New(info, context)
				Me.InitVars
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnId
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnName
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
			 Global.System.ComponentModel.Browsable(false)>  _
			Public ReadOnly Property Count() As Integer
				Get
					Return Me.Rows.Count
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Default ReadOnly Property Item(ByVal index As Integer) As PaymentTypeRow
				Get
					Return CType(Me.Rows(index),PaymentTypeRow)
				End Get
			End Property
			
			Public Event PaymentTypeRowChanging As PaymentTypeRowChangeEventHandler
			
			Public Event PaymentTypeRowChanged As PaymentTypeRowChangeEventHandler
			
			Public Event PaymentTypeRowDeleting As PaymentTypeRowChangeEventHandler
			
			Public Event PaymentTypeRowDeleted As PaymentTypeRowChangeEventHandler
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overloads Sub AddPaymentTypeRow(ByVal row As PaymentTypeRow)
				Me.Rows.Add(row)
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overloads Function AddPaymentTypeRow(ByVal Name As String) As PaymentTypeRow
				Dim rowPaymentTypeRow As PaymentTypeRow = CType(Me.NewRow,PaymentTypeRow)
				Dim columnValuesArray() As Object = New Object() {Nothing, Name}
				rowPaymentTypeRow.ItemArray = columnValuesArray
				Me.Rows.Add(rowPaymentTypeRow)
				Return rowPaymentTypeRow
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function FindById(ByVal Id As Short) As PaymentTypeRow
				Return CType(Me.Rows.Find(New Object() {Id}),PaymentTypeRow)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
				Return Me.Rows.GetEnumerator
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overrides Function Clone() As Global.System.Data.DataTable
				Dim cln As PaymentTypeDataTable = CType(MyBase.Clone,PaymentTypeDataTable)
				cln.InitVars
				Return cln
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
				Return New PaymentTypeDataTable()
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Friend Sub InitVars()
				Me.columnId = MyBase.Columns("Id")
				Me.columnName = MyBase.Columns("Name")
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Private Sub InitClass()
				Me.columnId = New Global.System.Data.DataColumn("Id", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnId)
				Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnName)
				Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnId}, true))
				Me.columnId.AutoIncrement = true
				Me.columnId.AllowDBNull = false
				Me.columnId.Unique = true
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function NewPaymentTypeRow() As PaymentTypeRow
				Return CType(Me.NewRow,PaymentTypeRow)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
				Return New PaymentTypeRow(builder)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Function GetRowType() As Global.System.Type
				Return GetType(PaymentTypeRow)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowChanged(e)
				If (Not (Me.PaymentTypeRowChangedEvent) Is Nothing) Then
					RaiseEvent PaymentTypeRowChanged(Me, New PaymentTypeRowChangeEvent(CType(e.Row,PaymentTypeRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowChanging(e)
				If (Not (Me.PaymentTypeRowChangingEvent) Is Nothing) Then
					RaiseEvent PaymentTypeRowChanging(Me, New PaymentTypeRowChangeEvent(CType(e.Row,PaymentTypeRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowDeleted(e)
				If (Not (Me.PaymentTypeRowDeletedEvent) Is Nothing) Then
					RaiseEvent PaymentTypeRowDeleted(Me, New PaymentTypeRowChangeEvent(CType(e.Row,PaymentTypeRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowDeleting(e)
				If (Not (Me.PaymentTypeRowDeletingEvent) Is Nothing) Then
					RaiseEvent PaymentTypeRowDeleting(Me, New PaymentTypeRowChangeEvent(CType(e.Row,PaymentTypeRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub RemovePaymentTypeRow(ByVal row As PaymentTypeRow)
				Me.Rows.Remove(row)
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
				Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
				Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
				Dim ds As Payment = New Payment()
				Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
				any1.Namespace = "http://www.w3.org/2001/XMLSchema"
				any1.MinOccurs = New Decimal(0)
				any1.MaxOccurs = Decimal.MaxValue
				any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
				sequence.Items.Add(any1)
				Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
				any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
				any2.MinOccurs = New Decimal(1)
				any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
				sequence.Items.Add(any2)
				Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
				attribute1.Name = "namespace"
				attribute1.FixedValue = ds.Namespace
				type.Attributes.Add(attribute1)
				Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
				attribute2.Name = "tableTypeName"
				attribute2.FixedValue = "PaymentTypeDataTable"
				type.Attributes.Add(attribute2)
				type.Particle = sequence
				Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
				If xs.Contains(dsSchema.TargetNamespace) Then
					Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
					Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
					Try 
						Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
						dsSchema.Write(s1)
						Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
						Do While schemas.MoveNext
							schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
							s2.SetLength(0)
							schema.Write(s2)
							If (s1.Length = s2.Length) Then
								s1.Position = 0
								s2.Position = 0
								
								Do While ((s1.Position <> s1.Length)  _
											AndAlso (s1.ReadByte = s2.ReadByte))
									
									
								Loop
								If (s1.Position = s1.Length) Then
									Return type
								End If
							End If
							
						Loop
					Finally
						If (Not (s1) Is Nothing) Then
							s1.Close
						End If
						If (Not (s2) Is Nothing) Then
							s2.Close
						End If
					End Try
				End If
				xs.Add(dsSchema)
				Return type
			End Function
		End Class
		
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
		 Global.System.Serializable(),  _
		 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
		Public Class PaymentCardDataTable
			Inherits Global.System.Data.DataTable
			Implements Global.System.Collections.IEnumerable
			
			Private columnIdCard As Global.System.Data.DataColumn
			
			Private columnDateClosed As Global.System.Data.DataColumn
			
			Private columnIdPayment As Global.System.Data.DataColumn
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub New()
				MyBase.New
				Me.TableName = "PaymentCard"
				Me.BeginInit
				Me.InitClass
				Me.EndInit
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Friend Sub New(ByVal table As Global.System.Data.DataTable)
				MyBase.New
				Me.TableName = table.TableName
				If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
					Me.CaseSensitive = table.CaseSensitive
				End If
				If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
					Me.Locale = table.Locale
				End If
				If (table.Namespace <> table.DataSet.Namespace) Then
					Me.Namespace = table.Namespace
				End If
				Me.Prefix = table.Prefix
				Me.MinimumCapacity = table.MinimumCapacity
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
				MyBase.New(info, context)
				Me.InitVars
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property IdCardColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnIdCard
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property DateClosedColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnDateClosed
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property IdPaymentColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnIdPayment
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
			 Global.System.ComponentModel.Browsable(false)>  _
			Public ReadOnly Property Count() As Integer
				Get
					Return Me.Rows.Count
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Default ReadOnly Property Item(ByVal index As Integer) As PaymentCardRow
				Get
					Return CType(Me.Rows(index),PaymentCardRow)
				End Get
			End Property
			
			Public Event PaymentCardRowChanging As PaymentCardRowChangeEventHandler
			
			Public Event PaymentCardRowChanged As PaymentCardRowChangeEventHandler
			
			Public Event PaymentCardRowDeleting As PaymentCardRowChangeEventHandler
			
			Public Event PaymentCardRowDeleted As PaymentCardRowChangeEventHandler
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overloads Sub AddPaymentCardRow(ByVal row As PaymentCardRow)
				Me.Rows.Add(row)
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overloads Function AddPaymentCardRow(ByVal DateClosed As Date, ByVal IdPayment As Integer) As PaymentCardRow
				Dim rowPaymentCardRow As PaymentCardRow = CType(Me.NewRow,PaymentCardRow)
				Dim columnValuesArray() As Object = New Object() {Nothing, DateClosed, IdPayment}
				rowPaymentCardRow.ItemArray = columnValuesArray
				Me.Rows.Add(rowPaymentCardRow)
				Return rowPaymentCardRow
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function FindByIdCardDateClosed(ByVal IdCard As Integer, ByVal DateClosed As Date) As PaymentCardRow
				Return CType(Me.Rows.Find(New Object() {IdCard, DateClosed}),PaymentCardRow)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
				Return Me.Rows.GetEnumerator
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overrides Function Clone() As Global.System.Data.DataTable
				Dim cln As PaymentCardDataTable = CType(MyBase.Clone,PaymentCardDataTable)
				cln.InitVars
				Return cln
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
				Return New PaymentCardDataTable()
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Friend Sub InitVars()
				Me.columnIdCard = MyBase.Columns("IdCard")
				Me.columnDateClosed = MyBase.Columns("DateClosed")
				Me.columnIdPayment = MyBase.Columns("IdPayment")
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Private Sub InitClass()
				Me.columnIdCard = New Global.System.Data.DataColumn("IdCard", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnIdCard)
				Me.columnDateClosed = New Global.System.Data.DataColumn("DateClosed", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnDateClosed)
				Me.columnIdPayment = New Global.System.Data.DataColumn("IdPayment", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnIdPayment)
				Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIdCard, Me.columnDateClosed}, true))
				Me.columnIdCard.AutoIncrement = true
				Me.columnIdCard.AllowDBNull = false
				Me.columnDateClosed.AllowDBNull = false
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function NewPaymentCardRow() As PaymentCardRow
				Return CType(Me.NewRow,PaymentCardRow)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
				Return New PaymentCardRow(builder)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Function GetRowType() As Global.System.Type
				Return GetType(PaymentCardRow)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowChanged(e)
				If (Not (Me.PaymentCardRowChangedEvent) Is Nothing) Then
					RaiseEvent PaymentCardRowChanged(Me, New PaymentCardRowChangeEvent(CType(e.Row,PaymentCardRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowChanging(e)
				If (Not (Me.PaymentCardRowChangingEvent) Is Nothing) Then
					RaiseEvent PaymentCardRowChanging(Me, New PaymentCardRowChangeEvent(CType(e.Row,PaymentCardRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowDeleted(e)
				If (Not (Me.PaymentCardRowDeletedEvent) Is Nothing) Then
					RaiseEvent PaymentCardRowDeleted(Me, New PaymentCardRowChangeEvent(CType(e.Row,PaymentCardRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowDeleting(e)
				If (Not (Me.PaymentCardRowDeletingEvent) Is Nothing) Then
					RaiseEvent PaymentCardRowDeleting(Me, New PaymentCardRowChangeEvent(CType(e.Row,PaymentCardRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub RemovePaymentCardRow(ByVal row As PaymentCardRow)
				Me.Rows.Remove(row)
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
				Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
				Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
				Dim ds As Payment = New Payment()
				Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
				any1.Namespace = "http://www.w3.org/2001/XMLSchema"
				any1.MinOccurs = New Decimal(0)
				any1.MaxOccurs = Decimal.MaxValue
				any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
				sequence.Items.Add(any1)
				Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
				any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
				any2.MinOccurs = New Decimal(1)
				any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
				sequence.Items.Add(any2)
				Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
				attribute1.Name = "namespace"
				attribute1.FixedValue = ds.Namespace
				type.Attributes.Add(attribute1)
				Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
				attribute2.Name = "tableTypeName"
				attribute2.FixedValue = "PaymentCardDataTable"
				type.Attributes.Add(attribute2)
				type.Particle = sequence
				Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
				If xs.Contains(dsSchema.TargetNamespace) Then
					Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
					Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
					Try 
						Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
						dsSchema.Write(s1)
						Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
						Do While schemas.MoveNext
							schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
							s2.SetLength(0)
							schema.Write(s2)
							If (s1.Length = s2.Length) Then
								s1.Position = 0
								s2.Position = 0
								
								Do While ((s1.Position <> s1.Length)  _
											AndAlso (s1.ReadByte = s2.ReadByte))
									
									
								Loop
								If (s1.Position = s1.Length) Then
									Return type
								End If
							End If
							
						Loop
					Finally
						If (Not (s1) Is Nothing) Then
							s1.Close
						End If
						If (Not (s2) Is Nothing) Then
							s2.Close
						End If
					End Try
				End If
				xs.Add(dsSchema)
				Return type
			End Function
		End Class
		
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
		 Global.System.Serializable(),  _
		 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
		Public Class CardDataTable
			Inherits Global.System.Data.DataTable
			Implements Global.System.Collections.IEnumerable
			
			Private columnId As Global.System.Data.DataColumn
			
			Private columnIdBank As Global.System.Data.DataColumn
			
			Private columnCardNumber As Global.System.Data.DataColumn
			
			Private columnNameComplete As Global.System.Data.DataColumn
			
			Private columnBankNameComplete As Global.System.Data.DataColumn
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub New()
				MyBase.New
				Me.TableName = "Card"
				Me.BeginInit
				Me.InitClass
				Me.EndInit
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Friend Sub New(ByVal table As Global.System.Data.DataTable)
				MyBase.New
				Me.TableName = table.TableName
				If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
					Me.CaseSensitive = table.CaseSensitive
				End If
				If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
					Me.Locale = table.Locale
				End If
				If (table.Namespace <> table.DataSet.Namespace) Then
					Me.Namespace = table.Namespace
				End If
				Me.Prefix = table.Prefix
				Me.MinimumCapacity = table.MinimumCapacity
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
				MyBase.New(info, context)
				Me.InitVars
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnId
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property IdBankColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnIdBank
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property CardNumberColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnCardNumber
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property NameCompleteColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnNameComplete
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property BankNameCompleteColumn() As Global.System.Data.DataColumn
				Get
					Return Me.columnBankNameComplete
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
			 Global.System.ComponentModel.Browsable(false)>  _
			Public ReadOnly Property Count() As Integer
				Get
					Return Me.Rows.Count
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Default ReadOnly Property Item(ByVal index As Integer) As CardRow
				Get
					Return CType(Me.Rows(index),CardRow)
				End Get
			End Property
			
			Public Event CardRowChanging As CardRowChangeEventHandler
			
			Public Event CardRowChanged As CardRowChangeEventHandler
			
			Public Event CardRowDeleting As CardRowChangeEventHandler
			
			Public Event CardRowDeleted As CardRowChangeEventHandler
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overloads Sub AddCardRow(ByVal row As CardRow)
				Me.Rows.Add(row)
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overloads Function AddCardRow(ByVal IdBank As Integer, ByVal CardNumber As String, ByVal NameComplete As String, ByVal BankNameComplete As String) As CardRow
				Dim rowCardRow As CardRow = CType(Me.NewRow,CardRow)
				Dim columnValuesArray() As Object = New Object() {Nothing, IdBank, CardNumber, NameComplete, BankNameComplete}
				rowCardRow.ItemArray = columnValuesArray
				Me.Rows.Add(rowCardRow)
				Return rowCardRow
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function FindById(ByVal Id As Integer) As CardRow
				Return CType(Me.Rows.Find(New Object() {Id}),CardRow)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
				Return Me.Rows.GetEnumerator
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Overrides Function Clone() As Global.System.Data.DataTable
				Dim cln As CardDataTable = CType(MyBase.Clone,CardDataTable)
				cln.InitVars
				Return cln
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
				Return New CardDataTable()
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Friend Sub InitVars()
				Me.columnId = MyBase.Columns("Id")
				Me.columnIdBank = MyBase.Columns("IdBank")
				Me.columnCardNumber = MyBase.Columns("CardNumber")
				Me.columnNameComplete = MyBase.Columns("NameComplete")
				Me.columnBankNameComplete = MyBase.Columns("BankNameComplete")
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Private Sub InitClass()
				Me.columnId = New Global.System.Data.DataColumn("Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnId)
				Me.columnIdBank = New Global.System.Data.DataColumn("IdBank", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnIdBank)
				Me.columnCardNumber = New Global.System.Data.DataColumn("CardNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnCardNumber)
				Me.columnNameComplete = New Global.System.Data.DataColumn("NameComplete", GetType(String), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnNameComplete)
				Me.columnBankNameComplete = New Global.System.Data.DataColumn("BankNameComplete", GetType(String), Nothing, Global.System.Data.MappingType.Element)
				MyBase.Columns.Add(Me.columnBankNameComplete)
				Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnId}, true))
				Me.columnId.AutoIncrement = true
				Me.columnId.AllowDBNull = false
				Me.columnId.Unique = true
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function NewCardRow() As CardRow
				Return CType(Me.NewRow,CardRow)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
				Return New CardRow(builder)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Function GetRowType() As Global.System.Type
				Return GetType(CardRow)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowChanged(e)
				If (Not (Me.CardRowChangedEvent) Is Nothing) Then
					RaiseEvent CardRowChanged(Me, New CardRowChangeEvent(CType(e.Row,CardRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowChanging(e)
				If (Not (Me.CardRowChangingEvent) Is Nothing) Then
					RaiseEvent CardRowChanging(Me, New CardRowChangeEvent(CType(e.Row,CardRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowDeleted(e)
				If (Not (Me.CardRowDeletedEvent) Is Nothing) Then
					RaiseEvent CardRowDeleted(Me, New CardRowChangeEvent(CType(e.Row,CardRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
				MyBase.OnRowDeleting(e)
				If (Not (Me.CardRowDeletingEvent) Is Nothing) Then
					RaiseEvent CardRowDeleting(Me, New CardRowChangeEvent(CType(e.Row,CardRow), e.Action))
				End If
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub RemoveCardRow(ByVal row As CardRow)
				Me.Rows.Remove(row)
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
				Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
				Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
				Dim ds As Payment = New Payment()
				Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
				any1.Namespace = "http://www.w3.org/2001/XMLSchema"
				any1.MinOccurs = New Decimal(0)
				any1.MaxOccurs = Decimal.MaxValue
				any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
				sequence.Items.Add(any1)
				Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
				any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
				any2.MinOccurs = New Decimal(1)
				any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
				sequence.Items.Add(any2)
				Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
				attribute1.Name = "namespace"
				attribute1.FixedValue = ds.Namespace
				type.Attributes.Add(attribute1)
				Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
				attribute2.Name = "tableTypeName"
				attribute2.FixedValue = "CardDataTable"
				type.Attributes.Add(attribute2)
				type.Particle = sequence
				Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
				If xs.Contains(dsSchema.TargetNamespace) Then
					Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
					Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
					Try 
						Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
						dsSchema.Write(s1)
						Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
						Do While schemas.MoveNext
							schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
							s2.SetLength(0)
							schema.Write(s2)
							If (s1.Length = s2.Length) Then
								s1.Position = 0
								s2.Position = 0
								
								Do While ((s1.Position <> s1.Length)  _
											AndAlso (s1.ReadByte = s2.ReadByte))
									
									
								Loop
								If (s1.Position = s1.Length) Then
									Return type
								End If
							End If
							
						Loop
					Finally
						If (Not (s1) Is Nothing) Then
							s1.Close
						End If
						If (Not (s2) Is Nothing) Then
							s2.Close
						End If
					End Try
				End If
				xs.Add(dsSchema)
				Return type
			End Function
		End Class
		
		'''<summary>
		'''Represents strongly named DataRow class.
		'''</summary>
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
		Public Class PaymentRow
			Inherits Global.System.Data.DataRow
			
			Private tablePayment As PaymentDataTable
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
				MyBase.New(rb)
				Me.tablePayment = CType(Me.Table,PaymentDataTable)
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property Id() As Integer
				Get
					Return CType(Me(Me.tablePayment.IdColumn),Integer)
				End Get
				Set
					Me(Me.tablePayment.IdColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property IdFlow() As Short
				Get
					Try 
						Return CType(Me(Me.tablePayment.IdFlowColumn),Short)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdFlow' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.IdFlowColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property DateInsert() As Date
				Get
					Try 
						Return CType(Me(Me.tablePayment.DateInsertColumn),Date)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'DateInsert' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.DateInsertColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property DatePayment() As Date
				Get
					Try 
						Return CType(Me(Me.tablePayment.DatePaymentColumn),Date)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'DatePayment' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.DatePaymentColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property IdPaymentType() As Short
				Get
					Try 
						Return CType(Me(Me.tablePayment.IdPaymentTypeColumn),Short)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdPaymentType' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.IdPaymentTypeColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property Description() As String
				Get
					Try 
						Return CType(Me(Me.tablePayment.DescriptionColumn),String)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Description' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.DescriptionColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property IdDocument() As Short
				Get
					Try 
						Return CType(Me(Me.tablePayment.IdDocumentColumn),Short)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdDocument' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.IdDocumentColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property IdBank() As Integer
				Get
					Try 
						Return CType(Me(Me.tablePayment.IdBankColumn),Integer)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdBank' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.IdBankColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property IdCard() As Integer
				Get
					Try 
						Return CType(Me(Me.tablePayment.IdCardColumn),Integer)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdCard' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.IdCardColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property Import() As Double
				Get
					Try 
						Return CType(Me(Me.tablePayment.ImportColumn),Double)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Import' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.ImportColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property SubEntityDescription() As String
				Get
					Try 
						Return CType(Me(Me.tablePayment.SubEntityDescriptionColumn),String)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'SubEntityDescription' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.SubEntityDescriptionColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property SubEntityType() As Short
				Get
					Try 
						Return CType(Me(Me.tablePayment.SubEntityTypeColumn),Short)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'SubEntityType' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.SubEntityTypeColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property EntityDescription() As String
				Get
					Try 
						Return CType(Me(Me.tablePayment.EntityDescriptionColumn),String)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'EntityDescription' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.EntityDescriptionColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property EntityName() As String
				Get
					Try 
						Return CType(Me(Me.tablePayment.EntityNameColumn),String)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'EntityName' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.EntityNameColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property EntityInfo() As String
				Get
					Try 
						Return CType(Me(Me.tablePayment.EntityInfoColumn),String)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'EntityInfo' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.EntityInfoColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property PaymentNote() As String
				Get
					Try 
						Return CType(Me(Me.tablePayment.PaymentNoteColumn),String)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PaymentNote' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.PaymentNoteColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property IdPayment() As Integer
				Get
					Try 
						Return CType(Me(Me.tablePayment.IdPaymentColumn),Integer)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdPayment' nella tabella 'Payment' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePayment.IdPaymentColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsIdFlowNull() As Boolean
				Return Me.IsNull(Me.tablePayment.IdFlowColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetIdFlowNull()
				Me(Me.tablePayment.IdFlowColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsDateInsertNull() As Boolean
				Return Me.IsNull(Me.tablePayment.DateInsertColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetDateInsertNull()
				Me(Me.tablePayment.DateInsertColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsDatePaymentNull() As Boolean
				Return Me.IsNull(Me.tablePayment.DatePaymentColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetDatePaymentNull()
				Me(Me.tablePayment.DatePaymentColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsIdPaymentTypeNull() As Boolean
				Return Me.IsNull(Me.tablePayment.IdPaymentTypeColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetIdPaymentTypeNull()
				Me(Me.tablePayment.IdPaymentTypeColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsDescriptionNull() As Boolean
				Return Me.IsNull(Me.tablePayment.DescriptionColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetDescriptionNull()
				Me(Me.tablePayment.DescriptionColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsIdDocumentNull() As Boolean
				Return Me.IsNull(Me.tablePayment.IdDocumentColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetIdDocumentNull()
				Me(Me.tablePayment.IdDocumentColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsIdBankNull() As Boolean
				Return Me.IsNull(Me.tablePayment.IdBankColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetIdBankNull()
				Me(Me.tablePayment.IdBankColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsIdCardNull() As Boolean
				Return Me.IsNull(Me.tablePayment.IdCardColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetIdCardNull()
				Me(Me.tablePayment.IdCardColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsImportNull() As Boolean
				Return Me.IsNull(Me.tablePayment.ImportColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetImportNull()
				Me(Me.tablePayment.ImportColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsSubEntityDescriptionNull() As Boolean
				Return Me.IsNull(Me.tablePayment.SubEntityDescriptionColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetSubEntityDescriptionNull()
				Me(Me.tablePayment.SubEntityDescriptionColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsSubEntityTypeNull() As Boolean
				Return Me.IsNull(Me.tablePayment.SubEntityTypeColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetSubEntityTypeNull()
				Me(Me.tablePayment.SubEntityTypeColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsEntityDescriptionNull() As Boolean
				Return Me.IsNull(Me.tablePayment.EntityDescriptionColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetEntityDescriptionNull()
				Me(Me.tablePayment.EntityDescriptionColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsEntityNameNull() As Boolean
				Return Me.IsNull(Me.tablePayment.EntityNameColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetEntityNameNull()
				Me(Me.tablePayment.EntityNameColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsEntityInfoNull() As Boolean
				Return Me.IsNull(Me.tablePayment.EntityInfoColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetEntityInfoNull()
				Me(Me.tablePayment.EntityInfoColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsPaymentNoteNull() As Boolean
				Return Me.IsNull(Me.tablePayment.PaymentNoteColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetPaymentNoteNull()
				Me(Me.tablePayment.PaymentNoteColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsIdPaymentNull() As Boolean
				Return Me.IsNull(Me.tablePayment.IdPaymentColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetIdPaymentNull()
				Me(Me.tablePayment.IdPaymentColumn) = Global.System.Convert.DBNull
			End Sub
		End Class
		
		'''<summary>
		'''Represents strongly named DataRow class.
		'''</summary>
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
		Public Class PaymentTypeRow
			Inherits Global.System.Data.DataRow
			
			Private tablePaymentType As PaymentTypeDataTable
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
				MyBase.New(rb)
				Me.tablePaymentType = CType(Me.Table,PaymentTypeDataTable)
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property Id() As Short
				Get
					Return CType(Me(Me.tablePaymentType.IdColumn),Short)
				End Get
				Set
					Me(Me.tablePaymentType.IdColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property Name() As String
				Get
					Try 
						Return CType(Me(Me.tablePaymentType.NameColumn),String)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Name' nella tabella 'PaymentType' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePaymentType.NameColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsNameNull() As Boolean
				Return Me.IsNull(Me.tablePaymentType.NameColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetNameNull()
				Me(Me.tablePaymentType.NameColumn) = Global.System.Convert.DBNull
			End Sub
		End Class
		
		'''<summary>
		'''Represents strongly named DataRow class.
		'''</summary>
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
		Public Class PaymentCardRow
			Inherits Global.System.Data.DataRow
			
			Private tablePaymentCard As PaymentCardDataTable
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
				MyBase.New(rb)
				Me.tablePaymentCard = CType(Me.Table,PaymentCardDataTable)
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property IdCard() As Integer
				Get
					Return CType(Me(Me.tablePaymentCard.IdCardColumn),Integer)
				End Get
				Set
					Me(Me.tablePaymentCard.IdCardColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property DateClosed() As Date
				Get
					Return CType(Me(Me.tablePaymentCard.DateClosedColumn),Date)
				End Get
				Set
					Me(Me.tablePaymentCard.DateClosedColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property IdPayment() As Integer
				Get
					Try 
						Return CType(Me(Me.tablePaymentCard.IdPaymentColumn),Integer)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdPayment' nella tabella 'PaymentCard' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tablePaymentCard.IdPaymentColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsIdPaymentNull() As Boolean
				Return Me.IsNull(Me.tablePaymentCard.IdPaymentColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetIdPaymentNull()
				Me(Me.tablePaymentCard.IdPaymentColumn) = Global.System.Convert.DBNull
			End Sub
		End Class
		
		'''<summary>
		'''Represents strongly named DataRow class.
		'''</summary>
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
		Public Class CardRow
			Inherits Global.System.Data.DataRow
			
			Private tableCard As CardDataTable
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
				MyBase.New(rb)
				Me.tableCard = CType(Me.Table,CardDataTable)
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property Id() As Integer
				Get
					Return CType(Me(Me.tableCard.IdColumn),Integer)
				End Get
				Set
					Me(Me.tableCard.IdColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property IdBank() As Integer
				Get
					Try 
						Return CType(Me(Me.tableCard.IdBankColumn),Integer)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdBank' nella tabella 'Card' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tableCard.IdBankColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property CardNumber() As String
				Get
					Try 
						Return CType(Me(Me.tableCard.CardNumberColumn),String)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CardNumber' nella tabella 'Card' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tableCard.CardNumberColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property NameComplete() As String
				Get
					Try 
						Return CType(Me(Me.tableCard.NameCompleteColumn),String)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'NameComplete' nella tabella 'Card' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tableCard.NameCompleteColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Property BankNameComplete() As String
				Get
					Try 
						Return CType(Me(Me.tableCard.BankNameCompleteColumn),String)
					Catch e As Global.System.InvalidCastException
						Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'BankNameComplete' nella tabella 'Card' è DBNull.", e)
					End Try
				End Get
				Set
					Me(Me.tableCard.BankNameCompleteColumn) = value
				End Set
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsIdBankNull() As Boolean
				Return Me.IsNull(Me.tableCard.IdBankColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetIdBankNull()
				Me(Me.tableCard.IdBankColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsCardNumberNull() As Boolean
				Return Me.IsNull(Me.tableCard.CardNumberColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetCardNumberNull()
				Me(Me.tableCard.CardNumberColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsNameCompleteNull() As Boolean
				Return Me.IsNull(Me.tableCard.NameCompleteColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetNameCompleteNull()
				Me(Me.tableCard.NameCompleteColumn) = Global.System.Convert.DBNull
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Function IsBankNameCompleteNull() As Boolean
				Return Me.IsNull(Me.tableCard.BankNameCompleteColumn)
			End Function
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub SetBankNameCompleteNull()
				Me(Me.tableCard.BankNameCompleteColumn) = Global.System.Convert.DBNull
			End Sub
		End Class
		
		'''<summary>
		'''Row event argument class
		'''</summary>
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
		Public Class PaymentRowChangeEvent
			Inherits Global.System.EventArgs
			
			Private eventRow As PaymentRow
			
			Private eventAction As Global.System.Data.DataRowAction
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub New(ByVal row As PaymentRow, ByVal action As Global.System.Data.DataRowAction)
				MyBase.New
				Me.eventRow = row
				Me.eventAction = action
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property Row() As PaymentRow
				Get
					Return Me.eventRow
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property Action() As Global.System.Data.DataRowAction
				Get
					Return Me.eventAction
				End Get
			End Property
		End Class
		
		'''<summary>
		'''Row event argument class
		'''</summary>
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
		Public Class PaymentTypeRowChangeEvent
			Inherits Global.System.EventArgs
			
			Private eventRow As PaymentTypeRow
			
			Private eventAction As Global.System.Data.DataRowAction
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub New(ByVal row As PaymentTypeRow, ByVal action As Global.System.Data.DataRowAction)
				MyBase.New
				Me.eventRow = row
				Me.eventAction = action
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property Row() As PaymentTypeRow
				Get
					Return Me.eventRow
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property Action() As Global.System.Data.DataRowAction
				Get
					Return Me.eventAction
				End Get
			End Property
		End Class
		
		'''<summary>
		'''Row event argument class
		'''</summary>
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
		Public Class PaymentCardRowChangeEvent
			Inherits Global.System.EventArgs
			
			Private eventRow As PaymentCardRow
			
			Private eventAction As Global.System.Data.DataRowAction
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub New(ByVal row As PaymentCardRow, ByVal action As Global.System.Data.DataRowAction)
				MyBase.New
				Me.eventRow = row
				Me.eventAction = action
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property Row() As PaymentCardRow
				Get
					Return Me.eventRow
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property Action() As Global.System.Data.DataRowAction
				Get
					Return Me.eventAction
				End Get
			End Property
		End Class
		
		'''<summary>
		'''Row event argument class
		'''</summary>
		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
		Public Class CardRowChangeEvent
			Inherits Global.System.EventArgs
			
			Private eventRow As CardRow
			
			Private eventAction As Global.System.Data.DataRowAction
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public Sub New(ByVal row As CardRow, ByVal action As Global.System.Data.DataRowAction)
				MyBase.New
				Me.eventRow = row
				Me.eventAction = action
			End Sub
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property Row() As CardRow
				Get
					Return Me.eventRow
				End Get
			End Property
			
			<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
			Public ReadOnly Property Action() As Global.System.Data.DataRowAction
				Get
					Return Me.eventAction
				End Get
			End Property
		End Class
	End Class
End Namespace
