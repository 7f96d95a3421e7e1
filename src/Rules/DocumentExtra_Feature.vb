Namespace Rules
''' <summary>
''' The feature values of the extra documents (table DocumentExtra_Feature): one row per document
''' and default feature of this entity.
''' </summary>
Public Module DocumentExtra_Feature

    ''' <summary>
    ''' Inserts one feature value for a document. If a CommandConnection is passed, the insert joins
    ''' the caller's transaction, and the caller then commits it. If none is passed, the method
    ''' opens its own connection from the archive's connection string, then commits, rolls back and
    ''' closes it itself.
    ''' </summary>
    Friend Sub AddNew(ByVal IdDocument As Long, ByVal IdFeature As Integer, ByVal FeatureValue As String, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing)

        ' manager records whether this call created the connection. Only then does the method
        ' commit, roll back or close it. A caller's connection stays open and its transaction is
        ' left to the caller.
        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            Dim DT As New Data.DocumentExtra.DocumentExtra_FeatureDataTable
            Dim DR As Data.DocumentExtra.DocumentExtra_FeatureRow = DT.NewRow
            DR.IdDocument = IdDocument
            DR.IdFeature = IdFeature
            ' A missing value is kept as an empty text, so the typed FeatureValue reads back.
            DR.FeatureValue = If(FeatureValue, String.Empty)
            DT.Rows.Add(DR)

            DataPLAN_SDK.Rules.DataAccess.cmdInsert(DT, CommandConnection, False)

            If manager Then
                CommandConnection.Transaction.Commit()
            End If

        Catch ex As Exception
            ' On any failure, a transaction this method opened is rolled back before the exception
            ' goes on to the caller. With a passed connection, rolling back is left to the caller.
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

    ''' <summary>
    ''' Removes every feature value of the document.
    ''' </summary>
    Friend Sub Delete(ByVal IdDocument As Long, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing)

        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            Dim DT As New Data.DocumentExtra.DocumentExtra_FeatureDataTable
            ' Deletes by document id alone, so all feature rows of that document go in one
            ' statement. The id is passed separately as parameter @p0 rather than built into the
            ' text. The table and column names come from the typed table.
            DataPLAN_SDK.Rules.DataAccess.cmdDelete(DT.TableName, " WHERE " & DT.IdDocumentColumn.Caption & "=@p0", CommandConnection, IdDocument)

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

    ''' <summary>
    ''' The document's feature values, each with its default feature's name and type (IdType).
    ''' Values of features no longer among the defaults are left out.
    ''' </summary>
    Public Function GetList(ByVal IdDocument As Long, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultDataTable

        Dim manager As Boolean = False
        Try
            ' Same ownership rule as AddNew: only a connection opened here is committed, rolled
            ' back and closed here.
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            Dim DT As New Data.DocumentExtra.DocumentExtra_FeatureDataTable
            Dim DT_Default As New DataPLAN_SDK.Data.Common.Feature_Entity_DefaultDataTable
            ' The inner join keeps only feature ids that also exist in the default-features table,
            ' so a stored value whose feature is no longer a default is dropped. Rows come back
            ' ordered by feature id, filled into the defaults table.
            Dim Query As String = "SELECT F." & DT.IdFeatureColumn.Caption & ", D.EntityName, D.Name, D.IdType, F." & DT.FeatureValueColumn.Caption & _
                                  " FROM " & DT.TableName & " AS F INNER JOIN " & DT_Default.TableName & " AS D ON F." & DT.IdFeatureColumn.Caption & "=D." & DT_Default.IdFeatureColumn.Caption & _
                                  " WHERE F." & DT.IdDocumentColumn.Caption & "=@p0 ORDER BY D." & DT_Default.IdFeatureColumn.Caption

            ' Assigning to the function name sets the return value. The Try still goes on to
            ' commit, and Finally closes the connection it opened.
            GetList = DataPLAN_SDK.Rules.DataAccess.cmdSelect(DT_Default, Query, CommandConnection, IdDocument)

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

    End Function

End Module
End Namespace
