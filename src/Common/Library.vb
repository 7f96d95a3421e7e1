Namespace Common
    ''' <summary>
    ''' The plug-in's start: the host creates it, and it registers itself with the SDK, which then
    ''' reaches it through this object.
    ''' </summary>
    Public Class Library
        Implements IContability

        Public Sub New()
            Rules.Setup.Common.SubLibrary = New DataPLAN_SDK.Rules.Library(Rules.Setting.Common.EntityName, Me)
        End Sub

        Public Function GetEntityName() As String Implements IContability.GetEntityName
            Return Rules.Setting.Common.EntityName
        End Function

        Public Function GetEntityDescription() As String Implements IContability.GetEntityDescription
            Return Rules.Setting.Common.EntityDescription
        End Function

        Public Function GetMenuItemList() As List(Of TreeNode) Implements IContability.GetMenuItemList
            GetMenuItemList = New List(Of TreeNode)
            For Each t As Rules.Document.SubEntityType In [Enum].GetValues(GetType(Rules.Document.SubEntityType))
                GetMenuItemList.Add(New TreeNode With {.Value = CInt(t).ToString(), .Text = Rules.Document.GetSubEntityTypeString(t), .Image = GetImage(t), .LibraryMng = Me})
            Next
        End Function

        Private Function GetImage(ByVal t As Rules.Document.SubEntityType) As Image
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
            Select Case CType(CInt(value), Rules.Document.SubEntityType)
                Case Rules.Document.SubEntityType.Contability : Return New Forms.Contability.frmContability()
                Case Rules.Document.SubEntityType.FirstNote : Return New Forms.FirstNote.frmFirstNote()
                Case Rules.Document.SubEntityType.Account : Return New Forms.Account.frmAccount()
            End Select
            Return Nothing
        End Function

        ''' <summary>
        ''' What of this plug-in points at a record: a bank of the host ("DataPLAN_SDK"), a document of
        ''' "DocumentLibrary", or one of this plug-in's cards.
        ''' </summary>
        Public Function RelationShipCheck(ByVal EntityName As String, ByVal SubEntityType As Integer, ByVal Id As Long) As DataPLAN_SDK.Data.Common.RelationShipDataTable
            Select Case EntityName
                Case "DataPLAN_SDK" : Return Rules.RelationShip.CheckDataPLAN_SDKLibrary(Id)
                Case "DocumentLibrary" : Return Rules.RelationShip.CheckDocumentLibrary(Id, EntityName, SubEntityType)
                Case Rules.Setting.Common.EntityName : Return Rules.RelationShip.CheckCard(Id)
            End Select
            Return Nothing
        End Function

        Public Function LicenseGetNumber() As String Implements IContability.LicenseGetNumber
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
