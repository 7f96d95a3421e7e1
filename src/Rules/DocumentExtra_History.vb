Namespace Rules
Partial Public Module DocumentExtra

#Region "History"
    ''' <summary>
    ''' Writes the first row of DT into DocumentExtra_History with the current user, the time and
    ''' the action. With no connection passed, it opens its own and commits or rolls back; with one
    ''' passed, the caller owns the transaction.
    ''' </summary>
    Friend Sub AddHistory(ByVal DT As Data.DocumentExtra.DocumentExtraDataTable, ByVal Action As DataPLAN_SDK.Rules.Common.Trash.ActionType, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing)

        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            Dim DT_History As New Data.DocumentExtra.DocumentExtra_HistoryDataTable
            Dim DR_History As Data.DocumentExtra.DocumentExtra_HistoryRow = DT_History.NewRow

            ' The document's columns are copied by name, the Id included: the history row keeps
            ' the document's id.
            For Each Column As DataColumn In DT.Columns
                DR_History.Item(Column.ColumnName) = DT.Rows(0).Item(Column)
            Next

            DR_History.HistoryUser = DataPLAN_SDK.Rules.Security.Common.UserName
            DR_History.HistoryDate = Now
            DR_History.HistoryIdAction = Action
            DR_History.HistoryAction = DataPLAN_SDK.Rules.Common.Trash.GetActionTypeString(Action)

            DT_History.Rows.Add(DR_History)

            DataPLAN_SDK.Rules.DataAccess.cmdInsert(DT_History, CommandConnection, False)

            If manager Then
                CommandConnection.Transaction.Commit()
            End If

        Catch ex As Exception
            If manager Then
                CommandConnection.Transaction.Rollback()
            End If
            Throw ex
        Finally
            If manager Then
                CommandConnection.Connection.Close()
            End If

        End Try

    End Sub
#End Region

End Module
End Namespace
