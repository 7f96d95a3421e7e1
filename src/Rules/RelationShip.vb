' Lists the records of this library that refer to a given bank, document or card. The results are
' returned as RelationShipDataTable rows shaped entirely by SQL column aliases. Each query selects
' the record id and a combined info text. It adds this module's entity name and description, a
' sub-entity type code and text, and a constant FALSE trash flag. An image resource is then filled
' into each result set. Unlike PaymentCard, these functions run no permission check. The
' connection handling is the same: join the caller's connection, or open, commit and close their
' own.
Imports ContabilityLibrary.Rules.Setting

Namespace Rules

    Public Module RelationShip

        ''' <summary>
        ''' Returns the payments that use the bank, with the cards of that bank merged in after
        ''' them.
        ''' </summary>
        Friend Function CheckDataPLAN_SDKLibrary(ByVal IdBank As Long, _
                         Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As DataPLAN_SDK.Data.Common.RelationShipDataTable
            Dim IsStartingTansaction As Boolean = False
            Try
                If IsNothing(CommandConnection) Then
                    IsStartingTansaction = True
                    CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Archive.StringConnection)
                End If
                Dim DT As New DataPLAN_SDK.Data.Common.RelationShipDataTable
                Dim SQL As String = String.Empty
                Dim DTPayment As New ContabilityLibrary.Data.Payment.PaymentDataTable
                ' The quoted & sits inside the SQL text, so the database itself joins the
                ' description, the Note label and the note. The constant strings and FALSE come
                ' back as fixed columns named after the relationship table's columns.
                SQL = "Select " & DTPayment.IdColumn.Caption & ", " & _
                    DTPayment.DescriptionColumn.Caption & _
                    "&' Note: '&" & DTPayment.PaymentNoteColumn.Caption & " AS " & _
                    DT.EntityInfoColumn.Caption & ", '" & _
                    EntityName & "' AS " & DT.EntityNameColumn.Caption & ", '" & _
                    EntityDescription & _
                    "' AS " & DT.EntityDescriptionColumn.Caption & ", '" & _
                    CStr(Document.SubEntityType.Payment) & "' AS " & DT.SubEntityTypeColumn.Caption & ", '" & _
                    Document.GetSubEntityTypeString(Document.SubEntityType.Payment) & "' AS " & DT.SubEntityDescriptionColumn.Caption & _
                ",  FALSE AS " & DT.IsTrashedColumn.Caption & " FROM " & DTPayment.TableName & _
                    " WHERE " & DTPayment.IdBankColumn.Caption & "=" & CStr(IdBank)
                ' The table returned by cmdSelect is taken as the result, rather than relying on
                ' DT being filled in place.
                DT = DataPLAN_SDK.Rules.DataAccess.cmdSelect(DT, SQL, CommandConnection)
                ' Gives every payment row the euro image before any card rows are added.
                xPlanToolkit.Common.DataTable.Utility.FillImage(DT, DT.ImageColumn.Caption, My.Resources.euro)
                ' The result keeps the payment rows while DT is reused for the card query below.
                CheckDataPLAN_SDKLibrary = DT
                Dim DTCard As New ContabilityLibrary.Data.Payment.CardDataTable
                ' Same column layout as the payment query, with the card's name and number joined
                ' by a dash as the info text.
                SQL = "Select " & DTCard.IdColumn.Caption & ", " & _
                    DTCard.NameCompleteColumn.Caption & _
                    "&' - ' &" & DTCard.CardNumberColumn.Caption & " AS " & _
                    DT.EntityInfoColumn.Caption & ", '" & _
                    EntityName & "' AS " & DT.EntityNameColumn.Caption & ", '" & _
                    EntityDescription & "' AS " & DT.EntityDescriptionColumn.Caption & ", '" & _
                    CStr(Document.SubEntityType.Card) & "' AS " & DT.SubEntityTypeColumn.Caption & ", '" & _
                    Document.GetSubEntityTypeString(Document.SubEntityType.Card) & "' AS " & DT.SubEntityDescriptionColumn.Caption & _
                ",  FALSE AS " & DT.IsTrashedColumn.Caption & " FROM " & DTCard.TableName & _
                    " WHERE " & DTCard.IdBankColumn.Caption & "=" & CStr(IdBank)
                DT = DataPLAN_SDK.Rules.DataAccess.cmdSelect(DT, SQL, CommandConnection)
                ' Card rows get the paymentCard image while they are still separate from the
                ' payment rows.
                xPlanToolkit.Common.DataTable.Utility.FillImage(DT, DT.ImageColumn.Caption, My.Resources.paymentCard)
                ' Merge copies the card rows into the result, so callers get both sets in one
                ' table.
                CheckDataPLAN_SDKLibrary.Merge(DT)
                If IsStartingTansaction Then
                    CommandConnection.Transaction.Commit()
                End If
            Catch ex As Exception
                If IsStartingTansaction Then
                    CommandConnection.Transaction.Rollback()
                End If
                Throw ex
            Finally
                If IsStartingTansaction Then
                    CommandConnection.Connection.Close()
                End If
            End Try
        End Function
        ''' <summary>
        ''' The EntityName parameter hides the module-level field of the same name. The select list
        ''' therefore names Setting.Common.EntityName explicitly, while the WHERE clause uses the
        ''' parameter.
        ''' </summary>
        Friend Function CheckDocumentLibrary(ByVal IdDocument As Long, ByVal EntityName As String, _
                         ByVal SubEntityType As Integer, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As DataPLAN_SDK.Data.Common.RelationShipDataTable
            Dim IsStartingTansaction As Boolean = False
            Try
                If IsNothing(CommandConnection) Then
                    IsStartingTansaction = True
                    CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Archive.StringConnection)
                End If
                Dim DT As New DataPLAN_SDK.Data.Common.RelationShipDataTable
                Dim SQL As String = String.Empty
                Dim DTPayment As New ContabilityLibrary.Data.Payment.PaymentDataTable
                ' The WHERE clause uses the relationship table's EntityName and SubEntityType
                ' captions as column names of the payment table. It keeps only payments for this
                ' document from the given entity and sub-entity type.
                SQL = "Select " & DTPayment.IdColumn.Caption & ", " & _
                    DTPayment.DescriptionColumn.Caption & _
                    "&' Note: '&" & DTPayment.PaymentNoteColumn.Caption & " AS " & _
                    DT.EntityInfoColumn.Caption & ", '" & _
                    Setting.Common.EntityName & "' AS " & DT.EntityNameColumn.Caption & ", '" & _
                    EntityDescription & _
                    "' AS " & DT.EntityDescriptionColumn.Caption & ", '" & _
                    CStr(Document.SubEntityType.Payment) & "' AS " & DT.SubEntityTypeColumn.Caption & ", '" & _
                    Document.GetSubEntityTypeString(Document.SubEntityType.Payment) & "' AS " & _
                    DT.SubEntityDescriptionColumn.Caption & _
                ",  FALSE AS " & DT.IsTrashedColumn.Caption & " FROM " & DTPayment.TableName & _
                    " WHERE " & DTPayment.IdDocumentColumn.Caption & "=" & CStr(IdDocument) & _
                    " AND " & DT.EntityNameColumn.Caption & "='" & Replace(EntityName, "'", "''") & "' AND " & _
                    DT.SubEntityTypeColumn.Caption & "=" & CStr(SubEntityType)
                DT = DataPLAN_SDK.Rules.DataAccess.cmdSelect(DT, SQL, CommandConnection)
                xPlanToolkit.Common.DataTable.Utility.FillImage(DT, DT.ImageColumn.Caption, My.Resources.euro)
                CheckDocumentLibrary = DT
                If IsStartingTansaction Then
                    CommandConnection.Transaction.Commit()
                End If
            Catch ex As Exception
                If IsStartingTansaction Then
                    CommandConnection.Transaction.Rollback()
                End If
                Throw ex
            Finally
                If IsStartingTansaction Then
                    CommandConnection.Connection.Close()
                End If
            End Try
        End Function
        ''' <summary>
        ''' Lists the payments whose IdCard equals the given card id.
        ''' </summary>
        Friend Function CheckCard(ByVal IDCard As Long, _
         Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As DataPLAN_SDK.Data.Common.RelationShipDataTable
            Dim IsStartingTansaction As Boolean = False
            Try
                If IsNothing(CommandConnection) Then
                    IsStartingTansaction = True
                    CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Archive.StringConnection)
                End If
                Dim DT As New DataPLAN_SDK.Data.Common.RelationShipDataTable
                Dim SQL As String = String.Empty
                Dim DTPayment As New ContabilityLibrary.Data.Payment.PaymentDataTable
                SQL = "Select " & DTPayment.IdColumn.Caption & ", " & _
                    DTPayment.DescriptionColumn.Caption & _
                    "&' Note: '&" & DTPayment.PaymentNoteColumn.Caption & " AS " & _
                    DT.EntityInfoColumn.Caption & ", '" & _
                    EntityName & "' AS " & DT.EntityNameColumn.Caption & ", '" & _
                    EntityDescription & _
                    "' AS " & DT.EntityDescriptionColumn.Caption & ", '" & _
                    CStr(Document.SubEntityType.Payment) & "' AS " & DT.SubEntityTypeColumn.Caption & ", '" & _
                    Document.GetSubEntityTypeString(Document.SubEntityType.Payment) & "' AS " & _
                    DT.SubEntityDescriptionColumn.Caption & _
                ",  FALSE AS " & DT.IsTrashedColumn.Caption & " FROM " & DTPayment.TableName & _
                    " WHERE " & DTPayment.IdCardColumn.Caption & "=" & CStr(IDCard)
                DT = DataPLAN_SDK.Rules.DataAccess.cmdSelect(DT, SQL, CommandConnection)
                ' These rows are payments, but they get the paymentCard image because they were
                ' reached through a card.
                xPlanToolkit.Common.DataTable.Utility.FillImage(DT, DT.ImageColumn.Caption, My.Resources.paymentCard)
                CheckCard = DT
                If IsStartingTansaction Then
                    CommandConnection.Transaction.Commit()
                End If
            Catch ex As Exception
                If IsStartingTansaction Then
                    CommandConnection.Transaction.Rollback()
                End If
                Throw ex
            Finally
                If IsStartingTansaction Then
                    CommandConnection.Connection.Close()
                End If
            End Try
        End Function
    End Module
End Namespace
