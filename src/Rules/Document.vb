' Describes the kinds of documents this accounting library manages, each with an Italian label,
' and forwards contability document searches to DataPLAN_SDK. GetSubEntityType builds one table
' row for each SubEntityType value, taking its description from GetSubEntityTypeString. Card's
' Delete passes SubEntityType.Card when showing the relationship dialog.
Imports DataPLAN_SDK

Namespace Rules
Public Module Document

#Region "Base"

#Region "Public"

    ''' <summary>
    ''' These integers are what GetSubEntityType writes into each row's SubEntityType field.
    ''' </summary>
    Public Enum SubEntityType As Integer
        Extra = 0
        Contability = 1
        FirstNote = 2
        Payment = 3
        PaymentCash = 4
        PaymentBank = 5
        PaymentCard = 6
        Account = 7
        Card = 8
    End Enum

    ''' <summary>
    ''' Ottieni le tipologie di impegni gestiti dalla libreria di contabilità
    ''' </summary>
    Public Function GetSubEntityType() As DocumentLibrary.Data.Common.DocumentTypeDetailsDataTable
        Dim DT As New DocumentLibrary.Data.Common.DocumentTypeDetailsDataTable
        Dim Item As DocumentLibrary.Data.Common.DocumentTypeDetailsRow

        ' Enum.GetValues yields the values in ascending numeric order. That gives nine rows, from
        ' Extra (0) to Card (8).
        For Each elem As SubEntityType In [Enum].GetValues(GetType(SubEntityType))
            Item = DT.NewRow()
            Item.EntityName = Setting.Common.EntityName
            Item.SubEntityType = elem
            Item.SubEntityDescription = GetSubEntityTypeString(elem)
            DT.Rows.Add(Item)
        Next

        Return DT

    End Function

    Public Function GetSubEntityTypeString(ByVal t As SubEntityType) As String
        Select Case t
            Case SubEntityType.Extra
                Return "Documento extra"
            Case SubEntityType.Contability
                Return "Contabilità"
            Case SubEntityType.FirstNote
                Return "Prima nota"
            Case SubEntityType.Payment
                Return "Pagamenti documenti"
            Case SubEntityType.PaymentBank
                Return "Movimenti banca"
            Case SubEntityType.PaymentCard
                Return "Movimenti carta di credito"
            Case SubEntityType.PaymentCash
                Return "Movimenti cassa"
            Case SubEntityType.Account
                Return "Estratto conto"
            Case SubEntityType.Card
                Return "Carta di credito"
        End Select

        ' This is reached only for an integer outside the enum, such as a cast value of 9. Every
        ' declared member returns earlier.
        Return "Errore!!!"

    End Function

#End Region

#End Region

    ''' <summary>
    ''' Ottieni la lista dei documenti della contabilità
    ''' </summary>
    Public Function ContabilityDocumentGetList(ByVal Filter As DataPLAN_SDK.Rules.Common.Contability.SearchFilter) As DataPLAN_SDK.Data.Common.ContabilityDocumentDataTable


        Dim DT As New DataPLAN_SDK.Data.Common.ContabilityDocumentDataTable

        Try
            ' The table created above is replaced by the SDK's result. Errors pass straight up to
            ' the caller.
            DT = DataPLAN_SDK.Rules.Common.Contability.ContabilityDocumentGetList(Filter)
        Catch ex As Exception
            Throw ex
        End Try

        Return DT

    End Function
End Module
End Namespace
