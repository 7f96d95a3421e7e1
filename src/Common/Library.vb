Namespace Common
    ''' <summary>
    ''' The plug-in's start: the host creates it, and it registers itself with the SDK, which then
    ''' reaches it through this object.
    ''' </summary>
    Public Class Library
        Implements IContability

        Public Sub New()
            ' Registers this object with the SDK under the entity name. The SDK Library stored
            ' here is what the License methods below forward to, so they rely on this constructor
            ' having run first.
            Rules.Setup.Common.SubLibrary = New DataPLAN_SDK.Rules.Library(Rules.Setting.Common.EntityName, Me)
        End Sub

        Public Function GetEntityName() As String Implements IContability.GetEntityName
            Return Rules.Setting.Common.EntityName
        End Function

        Public Function GetEntityDescription() As String Implements IContability.GetEntityDescription
            Return Rules.Setting.Common.EntityDescription
        End Function

        Public Function GetMenuItemList() As List(Of TreeNode) Implements IContability.GetMenuItemList
            ' Builds one menu node per SubEntityType value, in the order Enum.GetValues returns
            ' them. Value holds the enum's integer as text, which MenuItemClick turns back into
            ' the type; LibraryMng = Me lets the host send the click back to this object.
            GetMenuItemList = New List(Of TreeNode)
            For Each t As Rules.Document.SubEntityType In [Enum].GetValues(GetType(Rules.Document.SubEntityType))
                GetMenuItemList.Add(New TreeNode With {.Value = CInt(t).ToString(), .Text = Rules.Document.GetSubEntityTypeString(t), .Image = GetImage(t), .LibraryMng = Me})
            Next
        End Function

        Private Function GetImage(ByVal t As Rules.Document.SubEntityType) As Image
            ' Card and PaymentCard share an icon. Account, and any value not listed here, gets
            ' account_32.
            Select Case t
                Case Rules.Document.SubEntityType.Extra : Return My.Resources.Document
                Case Rules.Document.SubEntityType.Contability : Return My.Resources.objects
                Case Rules.Document.SubEntityType.FirstNote : Return My.Resources.Edit
                Case Rules.Document.SubEntityType.Payment : Return My.Resources.money
                Case Rules.Document.SubEntityType.PaymentCash : Return My.Resources.cash_register
                Case Rules.Document.SubEntityType.PaymentBank : Return My.Resources.euro
                Case Rules.Document.SubEntityType.PaymentCard, Rules.Document.SubEntityType.Card : Return My.Resources.paymentCard
                Case Else : Return My.Resources.account_32
            End Select
        End Function

        Public Function MenuItemClick(ByVal value As String) As Form Implements IContability.MenuItemClick
            ' The node's text value goes back to the enum through CInt, which throws if the value
            ' is not numeric. A type with no case here falls through to Nothing below.
            Select Case CType(CInt(value), Rules.Document.SubEntityType)
                Case Rules.Document.SubEntityType.Extra : Return New Forms.DocumentExtra.frmDocumentExtra()
                Case Rules.Document.SubEntityType.Contability : Return New Forms.Contability.frmContability()
                Case Rules.Document.SubEntityType.FirstNote : Return New Forms.FirstNote.frmFirstNote()
                Case Rules.Document.SubEntityType.Payment : Return New Forms.Payment.frmPayment()
                ' The cash form takes month and year first and then 0, while the bank and card
                ' forms take 0 first. All three open on the current month and year.
                Case Rules.Document.SubEntityType.PaymentCash : Return New Forms.PaymentCash.frmPaymentCash(Today.Month, Today.Year, 0)
                Case Rules.Document.SubEntityType.PaymentBank : Return New Forms.PaymentBank.frmPaymentBank(0, Today.Month, Today.Year)
                Case Rules.Document.SubEntityType.PaymentCard : Return New Forms.PaymentCard.frmPaymentCard(0, Today.Month, Today.Year)
                Case Rules.Document.SubEntityType.Account : Return New Forms.Account.frmAccount()
                Case Rules.Document.SubEntityType.Card : Return New Forms.Card.frmCard()
            End Select
            Return Nothing
        End Function

#Region "Host"
        ' The SDK reaches these through the object handed to it at registration.

        Public Function GetContability(ByVal filter As DataPLAN_SDK.Rules.Common.Contability.SearchFilter) As DataPLAN_SDK.Data.Common.ContabilityDocumentDataTable
            ' The contability list comes only from the extra documents, whereas the first note
            ' below also takes in payments.
            Return Rules.DocumentExtra.GetContability(filter)
        End Function

        Public Function GetFirstNote(ByVal filter As DataPLAN_SDK.Rules.Common.Contability.SearchFilter) As DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
            ' The extra-document rows come first and the payment rows are merged into that same
            ' table. Where the table has a primary key, a payment row with a matching key
            ' overwrites that row's values.
            GetFirstNote = Rules.DocumentExtra.GetFirstNote(filter)
            GetFirstNote.Merge(Rules.Payment.GetFirstNote(filter))
        End Function

        Public Function DeadlineGetList() As DataPLAN_SDK.Data.Common.DeadlineDataTable
            Return Rules.DocumentExtra.DeadlineGetList()
        End Function

        Public Function EntityModify(ByVal SubEntityType As Integer, ByVal Id As Integer) As DialogResult
            ' Extra documents and cards are opened by their own rules and return here. Every other
            ' type treats Id as a payment.
            Select Case CType(SubEntityType, Rules.Document.SubEntityType)
                Case Rules.Document.SubEntityType.Extra : Return Rules.DocumentExtra.ShowEntity(Id)
                Case Rules.Document.SubEntityType.Card : Return Rules.Card.ShowEntity(Id)
            End Select
            ' The payment row is read for every remaining type, and the index throws if Id matches
            ' no payment. Types with no case in the second Select still do this read and then
            ' return None.
            Dim row As Data.Payment.PaymentRow = Rules.Payment.GetSingle(Id)(0)
            Select Case CType(SubEntityType, Rules.Document.SubEntityType)
                Case Rules.Document.SubEntityType.Payment
                    ' The payments of the row's document, with the document's total.
                    Dim filter As New DataPLAN_SDK.Rules.Common.Contability.SearchFilter With {.EntityName = row.EntityName, .SubEntityType = row.SubEntityType}
                    ' The payment's document is found in the list filtered by the payment's entity
                    ' and sub-entity type, and the index throws if it is not there. The document's
                    ' total is shown as InTotalIva plus OutTotalIva; for example, 100 plus 0 gives
                    ' 100.
                    Dim document As DataPLAN_SDK.Data.Common.ContabilityDocumentRow = Rules.Document.ContabilityDocumentGetList(filter).Select("Id=" & row.IdDocument)(0)
                    Return Rules.Payment.ShowEntity(row.IdDocument, row.IdFlow, row.EntityName, row.EntityDescription, row.SubEntityType, row.SubEntityDescription,
                                                    document.EntityInfo, document.InTotalIva + document.OutTotalIva, False)
                ' The bank, cash and card views open on the month and year of the payment's date.
                ' Bank uses the payment's IdBank and card its IdCard.
                Case Rules.Document.SubEntityType.PaymentBank : Return Rules.Payment.ShowEntityBank(row.IdBank, row.DatePayment.Month, row.DatePayment.Year)
                Case Rules.Document.SubEntityType.PaymentCash : Return Rules.Payment.ShowEntityCash(row.DatePayment.Month, row.DatePayment.Year)
                Case Rules.Document.SubEntityType.PaymentCard : Return Rules.Payment.ShowEntityCard(row.IdCard, row.DatePayment.Month, row.DatePayment.Year)
            End Select
            Return DialogResult.None
        End Function

        ''' <summary>The lists' "move to the bin".</summary>
        Public Function EntityDelete(ByVal SubEntityType As Integer, ByVal Id As Integer) As DialogResult
            ' Extra documents go to the bin and can be restored later. Cards, and every other type
            ' as a payment, are deleted at once. The result is OK whenever no exception is thrown.
            Select Case CType(SubEntityType, Rules.Document.SubEntityType)
                Case Rules.Document.SubEntityType.Extra : Rules.DocumentExtra.Trash(Id)
                Case Rules.Document.SubEntityType.Card : Rules.Card.Delete(Id)
                Case Else : Rules.Payment.Delete(Id)
            End Select
            Return DialogResult.OK
        End Function

        Public Sub EntityUnTrash(ByVal SubEntityType As Integer, ByVal Id As Integer)
            ' SubEntityType is not read here, so Id is always restored as an extra document.
            Rules.DocumentExtra.UnTrash(Id)
        End Sub

        ''' <summary>The bin's final removal.</summary>
        Public Sub EntityRemove(ByVal SubEntityType As Integer, ByVal Id As Integer)
            ' As with restore, the type is ignored and Id is removed as an extra document.
            Rules.DocumentExtra.Delete(Id)
        End Sub

        ''' <summary>
        ''' What of this plug-in points at a record: a bank of the host ("DataPLAN_SDK"), a document of
        ''' "DocumentLibrary", or one of this plug-in's cards.
        ''' </summary>
        Public Function RelationShipCheck(ByVal EntityName As String, ByVal SubEntityType As Integer, ByVal Id As Long) As DataPLAN_SDK.Data.Common.RelationShipDataTable
            ' EntityName must match exactly. Any other name returns Nothing rather than an empty
            ' table.
            Select Case EntityName
                Case "DataPLAN_SDK" : Return Rules.RelationShip.CheckDataPLAN_SDKLibrary(Id)
                Case "DocumentLibrary" : Return Rules.RelationShip.CheckDocumentLibrary(Id, EntityName, SubEntityType)
                Case Rules.Setting.Common.EntityName : Return Rules.RelationShip.CheckCard(Id)
            End Select
            Return Nothing
        End Function
#End Region

        Public Function LicenseGetNumber() As String Implements IContability.LicenseGetNumber
            ' The licence calls only forward to the SDK library created in the constructor.
            Return Rules.Setup.Common.SubLibrary.LicenseGetNumber()
        End Function

        Public Function LicenseCheck(ByVal ShowForm As Boolean) As Boolean Implements IContability.LicenseCheck
            Return Rules.Setup.Common.SubLibrary.LicenseCheck(ShowForm)
        End Function

        Public Function LicenseSetValue(ByVal license As String) As Boolean Implements IContability.LicenseSetValue
            Return Rules.Setup.Common.SubLibrary.LicenseSetValue(license)
        End Function
    End Class
End Namespace
