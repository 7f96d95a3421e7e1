' Creates, updates, deletes and reads card records through the DataPLAN_SDK data access layer,
' after a permission check in each of these methods. Each of these methods either runs on a
' caller's CommandConnection or opens its own from the archive connection string. Modify and
' Delete first load the stored row through GetSingle, which builds an id filter and hands it to
' GetList. The same connection is passed down this chain, so the nested reads join the outer
' transaction and never commit or close it. ShowEntity opens the single-card form as a modal
' dialog.
Imports DataPLAN_SDK

Namespace Rules
Public Module Card

#Region "Base"

#Region "Public"

#End Region

#Region "Internal"

    Friend Function AddNew(ByVal DT As Data.Payment.CardDataTable, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Long
        ' The permission check runs before any connection is opened, so a refused call touches no
        ' data.
        DataPLAN_SDK.Rules.Security.Common.HavePermission(Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Create)

        Dim InTransaction As Boolean = False

        Dim Id As Long

        Try
            ' InTransaction records ownership. Only a method that created the connection commits,
            ' rolls back and closes it. With a caller's connection all of that is left to the
            ' caller, so several calls share one transaction.
            If IsNothing(CommandConnection) Then
                InTransaction = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Setting.Archive.StringConnection)
            End If

            ' The id returned by cmdInsert is what AddNew returns to its caller. If the insert
            ' throws, the exception is rethrown after any rollback and no id comes back.
            Id = DataPLAN_SDK.Rules.DataAccess.cmdInsert(DT, CommandConnection, False)

            If InTransaction Then
                CommandConnection.Transaction.Commit()
            End If

        Catch ex As Exception
            If InTransaction Then
                CommandConnection.Transaction.Rollback()
            End If
            Throw ex
        Finally
            If InTransaction Then
                CommandConnection.Connection.Close()
            End If
        End Try

        Return Id

    End Function

    Friend Sub Modify(ByVal DT_M As Data.Payment.CardDataTable, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing)
        DataPLAN_SDK.Rules.Security.Common.HavePermission(Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Create)

        Dim InTransaction As Boolean = False

        Try
            If IsNothing(CommandConnection) Then
                InTransaction = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Setting.Archive.StringConnection)
            End If
            ' Only the first row of DT_M is used, and its id picks the stored record. An empty
            ' table fails here, before any write, and an owned transaction is rolled back.
            Dim Id As Long = DT_M.Rows(0)(DT_M.IdColumn)
            Dim DT As New Data.Payment.CardDataTable
            ' The read is done on the same CommandConnection, so it sees this transaction's state
            ' and does not commit. The table created on the line above is simply replaced.
            DT = GetSingle(Id, CommandConnection)
            ' The incoming row is applied to the freshly loaded row. The loaded table, not DT_M,
            ' is what cmdModify then saves.
            xPlanToolkit.Common.DataTable.Utility.CopyRow(DT_M.Rows(0), DT.Rows(0), DT)

            ' If GetSingle found no row for the id, DT.Rows(0) has already failed above and this
            ' point is never reached.
            DataPLAN_SDK.Rules.DataAccess.cmdModify(DT, CommandConnection)

            If InTransaction Then
                CommandConnection.Transaction.Commit()
            End If
        Catch ex As Exception
            If InTransaction Then
                CommandConnection.Transaction.Rollback()
            End If
            Throw ex
        Finally
            If InTransaction Then
                CommandConnection.Connection.Close()
            End If
        End Try

    End Sub

    Friend Sub Delete(ByVal Id As Integer, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing)
        DataPLAN_SDK.Rules.Security.Common.HavePermission(Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Create)

        Dim InTransaction As Boolean = False

        Try
            If IsNothing(CommandConnection) Then
                InTransaction = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Setting.Archive.StringConnection)
            End If

            Dim DT As New Data.Payment.CardDataTable
            ' The stored row is loaded here so its fields can describe the card in the
            ' relationship dialog.
            DT = GetSingle(Id, CommandConnection)

            Dim RelationshipDataTable As DataPLAN_SDK.Data.Common.RelationShipDataTable
            ' Any rows returned mean other records still refer to this card. In that case the user
            ' is asked before the delete goes ahead.
            RelationshipDataTable = DataPLAN_SDK.Rules.Common.RelationShip.Check(Setting.Common.EntityName, -1, Id)

            If RelationshipDataTable.Rows.Count > 0 Then
                ' The label joins name, number and bank. For example, name "Gold", number 1234 and
                ' bank "Bank" give "Gold n.1234 Bank". On Cancel the method leaves without
                ' deleting, and Finally still closes an owned connection.
                If DataPLAN_SDK.Rules.Common.RelationShip.Show(Setting.Common.EntityName,
                                                Setting.Common.EntityDescription,
                                                Document.SubEntityType.Card,
                                                String.Empty, Id,
                                                DT.Rows(0)(DT.NameCompleteColumn) & " n." & DT.Rows(0)(DT.CardNumberColumn) & " " & DT.Rows(0)(DT.BankNameCompleteColumn),
                                                My.Resources.paymentCard, RelationshipDataTable) = DialogResult.Cancel Then Exit Sub
            End If

            ' The column name in the filter comes from IdColumn.Caption. For an id of 5 the filter
            ' is " WHERE <caption> = 5".
            DataPLAN_SDK.Rules.DataAccess.cmdDelete(DT.TableName, " WHERE " & DT.IdColumn.Caption & " = " & Id, CommandConnection)

            If InTransaction Then
                CommandConnection.Transaction.Commit()
            End If
        Catch ex As Exception
            If InTransaction Then
                CommandConnection.Transaction.Rollback()
            End If
            Throw ex
        Finally
            If InTransaction Then
                CommandConnection.Connection.Close()
            End If
        End Try

    End Sub

    Friend Function GetList(ByVal Condition As String, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Data.Payment.CardDataTable
        DataPLAN_SDK.Rules.Security.Common.HavePermission(Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Read)

        Dim InTransaction As Boolean = False

        Dim DT As Data.Payment.CardDataTable
        Dim DTT As Data.Payment.CardDataTable
        Dim Query As String

        Try
            If IsNothing(CommandConnection) Then
                InTransaction = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Setting.Archive.StringConnection)
            End If

            DTT = New Data.Payment.CardDataTable
            ' Condition is appended after a space, so it must be empty or begin with a clause such
            ' as " WHERE ...". When it is empty, every card row is selected.
            Query = "SELECT * FROM " + DTT.TableName
            Query += " " + Condition
            ' An empty DTT is passed to cmdSelect along with the query, and the filled table it
            ' returns is the result.
            DT = DataPLAN_SDK.Rules.DataAccess.cmdSelect(DTT, Query, CommandConnection)

            ' Even a read commits on an owned connection, because the connection this module
            ' creates is used through its Transaction.
            If InTransaction Then
                CommandConnection.Transaction.Commit()
            End If

        Catch ex As Exception
            If InTransaction Then
                CommandConnection.Transaction.Rollback()
            End If
            Throw ex
        Finally
            If InTransaction Then
                CommandConnection.Connection.Close()
            End If
        End Try

        Return DT

    End Function

    Friend Function GetSingle(ByVal Id As Long, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Data.Payment.CardDataTable
        DataPLAN_SDK.Rules.Security.Common.HavePermission(Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Read)

        Dim InTransaction As Boolean = False

        Dim DT As Data.Payment.CardDataTable
        Dim DTT As Data.Payment.CardDataTable

        Try
            If IsNothing(CommandConnection) Then
                InTransaction = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Setting.Archive.StringConnection)
            End If

            DTT = New Data.Payment.CardDataTable
            ' Passing CommandConnection on means GetList does not commit or close anything of its
            ' own. If no record matches, the table comes back with zero rows, and callers that
            ' index Rows(0) fail.
            DT = GetList(" WHERE " & DTT.IdColumn.Caption & " = " & Id, CommandConnection)

            If InTransaction Then
                CommandConnection.Transaction.Commit()
            End If

        Catch ex As Exception
            If InTransaction Then
                CommandConnection.Transaction.Rollback()
            End If
            Throw ex
        Finally
            If InTransaction Then
                CommandConnection.Connection.Close()
            End If
        End Try

        Return DT

    End Function

#End Region

#End Region

#Region "Forms"

#Region "Public"

#End Region

#Region "Internal"

    Friend Function ShowEntity(Optional ByVal id As Integer = 0) As DialogResult
        Dim Form As New Forms.Card.frmCard_Single(id)
        ' The dialog result is returned once the form closes. The form is then disposed, so it is
        ' not reused.
        ShowEntity = Form.ShowDialog
        Form.Dispose()
        Form = Nothing
    End Function

#End Region

#End Region

End Module
End Namespace
