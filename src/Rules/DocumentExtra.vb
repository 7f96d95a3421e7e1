' Manages extra accounting documents kept in one table. It validates, inserts, edits, trashes,
' restores and deletes them together with their feature values and history entries. It also reads
' them back as plain lists, per-document or per-user history, contability rows with payment
' balances, first-note rows and deadlines. Most methods take an optional CommandConnection: when
' none is given they open one on the archive connection string, commit on success, roll back on
' any exception and close in Finally, while a passed connection is left to the caller. This lets
' calls nest on one transaction, so Modify hands its connection to GetSingle, which hands it to
' GetList, and only Modify commits.
Imports DataPLAN_SDK.Rules.DataAccess

Namespace Rules
Partial Public Module DocumentExtra

    ''' <summary>
    ''' Criteria for GetList(filter). Each non-empty string field adds one AND clause to the SQL,
    ''' and Feature rows that carry a value are then checked in memory against each result's own
    ''' stored features.
    ''' </summary>
    Public Class SearchFilter
        ''' <summary>
        ''' Matched as a substring of the document number, with apostrophes doubled before quoting.
        ''' </summary>
        Public DocumentNumber As String = String.Empty
        ''' <summary>
        ''' When not empty it is parsed with CDate and matched exactly against the document date, so
        ''' text CDate cannot read makes GetList throw.
        ''' </summary>
        Public DocumentDate As String = String.Empty
        ''' <summary>
        ''' Matched as a substring of the stored people name column.
        ''' </summary>
        Public People As String = String.Empty
        ''' <summary>
        ''' Every new SearchFilter loads the entity's default feature list when it is constructed,
        ''' so creating one reads the database; callers set FeatureValue on the rows they want to
        ''' filter by.
        ''' </summary>
        Public Feature As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultDataTable = DataPLAN_SDK.Rules.Common.Feature_Entity_Default.GetList(ContabilityLibrary.Rules.Setting.Common.EntityName, Nothing)
        ''' <summary>
        ''' Left as Nothing, which VB's string &lt;&gt; treats as equal to "", so no flow clause is
        ''' added; any other value must convert with CLng.
        ''' </summary>
        Public IdFlow As String
    End Class


#Region "Insert"
    ''' <summary>
    ''' Checks only the first row, which every write method here treats as the single record; an
    ''' empty table throws on Rows(0) before any check runs.
    ''' </summary>
    Friend Sub Validated(ByVal DT As Data.DocumentExtra.DocumentExtraDataTable)

        With DT.Rows(0)

            ' OrElse matters here: comparing a DBNull cell to a string with = would throw an
            ' InvalidCastException instead of reaching the message below.
            If IsDBNull(.Item(DT.DocumentNumberColumn)) OrElse .Item(DT.DocumentNumberColumn) = String.Empty Then
                Throw New Exception("E' necessario inserire il numero del documento.")
            End If

        End With


    End Sub

    ''' <summary>
    ''' Inserts the first row of DT as a new document, then writes a Write history entry and one
    ''' feature row per DT_Feature row, and returns the new Id.
    ''' </summary>
    Friend Function AddNew(ByVal DT As Data.DocumentExtra.DocumentExtraDataTable, ByVal DT_Feature As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultDataTable, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Long

        DataPLAN_SDK.Rules.Security.Common.HavePermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Write)

        ' Validation runs before a connection is opened, so a missing number fails without
        ' touching the database.
        Rules.DocumentExtra.Validated(DT)

        ' manager records whether this call opened the connection itself; it alone decides the
        ' commit, rollback and close below, and stays False when the caller passes a connection.
        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                ' The new CommandConnection is expected to carry a transaction already, since the
                ' code commits or rolls it back without beginning one.
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            ' The Id returned by the insert is written back into the row before AddHistory, so the
            ' history entry carries the new key, and the features below are linked to the same
            ' value.
            AddNew = DataPLAN_SDK.Rules.DataAccess.cmdInsert(DT, CommandConnection, True)
            DT.Rows(0).Item(DT.IdColumn) = AddNew

            Rules.DocumentExtra.AddHistory(DT, DataPLAN_SDK.Rules.Common.Trash.ActionType.Write, CommandConnection)

            Dim DR_Feature As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultRow
            ' Every row of DT_Feature is stored, including rows whose value is empty.
            For Each DR_Feature In DT_Feature.Rows
                Rules.DocumentExtra_Feature.AddNew(AddNew, DR_Feature.IdFeature, DR_Feature.FeatureValue, CommandConnection)
            Next

            ' Only a connection opened here is committed; with a caller's connection the insert,
            ' history and features all stay inside the caller's transaction.
            If manager Then
                CommandConnection.Transaction.Commit()
            End If

        Catch ex As Exception
            ' Rolling back undoes the insert, the history entry and any features already written,
            ' and the exception is then rethrown to the caller.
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
#End Region

#Region "Modify"
    ''' <summary>
    ''' Overwrites a stored document with the values in DT_M's first row, matched by its Id, then
    ''' replaces the document's whole feature set.
    ''' </summary>
    Friend Sub Modify(ByVal DT_M As Data.DocumentExtra.DocumentExtraDataTable, ByVal DT_Feature As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultDataTable, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing)

        DataPLAN_SDK.Rules.Security.Common.HavePermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Write)

        Rules.DocumentExtra.Validated(DT_M)

        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            ' The key comes from DT_M itself, so DT_M must already hold the Id of a stored
            ' document.
            Dim Id As Long = DT_M.Rows(0).Item(DT_M.IdColumn)

            Dim DT As New Data.DocumentExtra.DocumentExtraDataTable
            ' The stored row is reloaded and DT_M's values are copied onto it, so cmdModify works
            ' on a row read from the database; an Id with no stored row makes Rows(0) throw and
            ' the owned transaction roll back.
            DT = GetSingle(Id, CommandConnection)
            xPlanToolkit.Common.DataTable.Utility.CopyRow(DT_M.Rows(0), DT.Rows(0), DT)

            cmdModify(DT, CommandConnection)

            ' History is written from the merged row after the update, so it records the new
            ' values.
            Rules.DocumentExtra.AddHistory(DT, DataPLAN_SDK.Rules.Common.Trash.ActionType.Modify, CommandConnection)

            ' Features are deleted and re-inserted rather than compared, so afterwards the stored
            ' set equals DT_Feature exactly; an empty DT_Feature leaves the document with no
            ' features.
            Rules.DocumentExtra_Feature.Delete(Id, CommandConnection)
            Dim DR_Feature As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultRow
            For Each DR_Feature In DT_Feature.Rows
                Rules.DocumentExtra_Feature.AddNew(Id, DR_Feature.IdFeature, DR_Feature.FeatureValue, CommandConnection)
            Next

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

#Region "Trash"
    ''' <summary>
    ''' Soft delete: sets IsTrashed on the stored row and records a Trash history entry. The row
    ''' stays in the table but is skipped by every query here that filters on IsTrashed=FALSE, such
    ''' as GetList(filter), GetLastNumber, IsNumberPresent and the contability reads.
    ''' </summary>
    Friend Sub Trash(ByVal Id As Integer, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing)

        DataPLAN_SDK.Rules.Security.Common.HavePermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Write)

        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            Dim DT As New Data.DocumentExtra.DocumentExtraDataTable
            ' An unknown Id yields an empty table, so Rows(0) throws and an owned transaction
            ' rolls back.
            DT = GetSingle(Id, CommandConnection)

            ' Only IsTrashed changes; all other columns are written back exactly as loaded.
            DT.Rows(0).Item(DT.IsTrashedColumn) = True
            cmdModify(DT, CommandConnection)

            Rules.DocumentExtra.AddHistory(DT, DataPLAN_SDK.Rules.Common.Trash.ActionType.Trash, CommandConnection)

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
    ''' Reverses Trash by clearing IsTrashed on the stored row and recording an UnTrash history
    ''' entry, with the same connection handling as Trash.
    ''' </summary>
    Friend Sub UnTrash(ByVal Id As Integer, Optional ByVal ProductCommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing)

        DataPLAN_SDK.Rules.Security.Common.HavePermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Write)

        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            Dim DT As New Data.DocumentExtra.DocumentExtraDataTable
            DT = GetSingle(Id, CommandConnection)

            DT.Rows(0).Item(DT.IsTrashedColumn) = False
            cmdModify(DT, CommandConnection)

            Rules.DocumentExtra.AddHistory(DT, DataPLAN_SDK.Rules.Common.Trash.ActionType.UnTrash, CommandConnection)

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
    ''' Removes the row permanently with a DELETE on its Id. Unlike Trash it writes no history
    ''' entry, and this method issues no delete for the document's feature rows.
    ''' </summary>
    Friend Sub Delete(ByVal Id As Integer, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing)

        DataPLAN_SDK.Rules.Security.Common.HavePermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Write)

        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If


            Dim DT As New Data.DocumentExtra.DocumentExtraDataTable
            ' The empty table only supplies the table name and the Id column caption; the numeric
            ' Id is concatenated straight into the WHERE clause.
            cmdDelete(DT.TableName, " WHERE " & DT.IdColumn.Caption & " = " & Id, CommandConnection)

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


    ''' <summary>
    ''' Returns the next document number for a year: the highest number among non-trashed documents
    ''' dated in that year, plus one.
    ''' </summary>
    Public Function GetLastNumber(ByVal year As Short, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Short

        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            Dim Query As String = ""
            Dim DT_Result As New DataTable
            Dim DT As New Data.DocumentExtra.DocumentExtraDataTable

            ' Grouping by year and IsTrashed and filtering in HAVING leaves at most one row, the
            ' one for the requested year with IsTrashed false.
            Query = "SELECT Max(" & DT.DocumentNumberColumn.Caption & ") AS MaxNumero, " & _
                    " Year([" & DT.DocumentDateColumn.Caption & "]) AS Anno " & _
                    " FROM " & DT.TableName & _
                    " GROUP BY Year([" & DT.DocumentDateColumn.Caption & "])," & DT.IsTrashedColumn.Caption & " HAVING Year([" & DT.DocumentDateColumn.Caption & "])=" & year & " AND " & DT.IsTrashedColumn.Caption & "=FALSE"


            DT_Result = DataPLAN_SDK.Rules.DataAccess.cmdSelect(DT_Result, Query, CommandConnection)

            ' No row means no non-trashed document in that year, so numbering starts at 1;
            ' otherwise a maximum of 7, for example, gives 8. The result is narrowed to Short, so
            ' a value above 32767 throws an OverflowException.
            If DT_Result.Rows.Count = 0 Then
                GetLastNumber = 1
            Else
                GetLastNumber = DT_Result.Rows(0).Item("MaxNumero") + 1
            End If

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

    ''' <summary>
    ''' Reports whether another non-trashed document in the same year already uses number. The row
    ''' whose Id equals id is excluded, so a document being edited does not collide with itself.
    ''' </summary>
    Public Function IsNumberPresent(ByVal number As Short, ByVal year As Short, ByVal id As Long, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Boolean

        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            Dim Query As String = ""
            Dim DT_Result As New DataTable
            Dim DT As New Data.DocumentExtra.DocumentExtraDataTable

            ' number is quoted because the column is compared as text, while year and id go into
            ' the SQL unquoted.
            Query = "SELECT * " & _
                    " FROM " & DT.TableName & _
                    " WHERE " & DT.DocumentNumberColumn.Caption & "='" & number & "' AND " & _
                    " Year([" & DT.DocumentDateColumn.Caption & "])=" & year & " AND " & DT.IdColumn.Caption & "<>" & id & " AND " & DT.IsTrashedColumn.Caption & "=FALSE"


            DT_Result = DataPLAN_SDK.Rules.DataAccess.cmdSelect(DT_Result, Query, CommandConnection)

            ' Any matching row counts; the returned rows themselves are not used.
            IsNumberPresent = DT_Result.Rows.Count > 0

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

#Region "Get"

    ''' <summary>
    ''' Returns every history row stored for one document Id, always on its own connection, with
    ''' each row's action code turned into display text.
    ''' </summary>
    Public Function GetHistoryList(ByVal id As Long) As Data.DocumentExtra.DocumentExtra_HistoryDataTable

        DataPLAN_SDK.Rules.Security.Common.HavePermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Read)

        Dim CommandConnection As New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)

        Try

            Dim Query As String
            Dim DT As Data.DocumentExtra.DocumentExtra_HistoryDataTable
            'ID: indico solamente quegli che hanno id specificato
            Query = "SELECT * " & _
                    "FROM " & New Data.DocumentExtra.DocumentExtra_HistoryDataTable().TableName & " " & _
                    "WHERE " & New Data.DocumentExtra.DocumentExtra_HistoryDataTable().TableName & "." & New Data.DocumentExtra.DocumentExtra_HistoryDataTable().IdColumn.Caption & "=" & id

            DT = cmdSelect(New Data.DocumentExtra.DocumentExtra_HistoryDataTable, Query, CommandConnection)

            Dim DR As Data.DocumentExtra.DocumentExtra_HistoryRow
            ' HistoryAction is not filled by the query; it is derived here from HistoryIdAction,
            ' row by row.
            For Each DR In DT
                DR.HistoryAction = DataPLAN_SDK.Rules.Common.Trash.GetActionTypeString(DR.HistoryIdAction)
            Next

            CommandConnection.Transaction.Commit()

            Return DT

        Catch ex As Exception

            CommandConnection.Transaction.Rollback()

            Throw ex

        Finally

            CommandConnection.Connection.Close()

        End Try


    End Function

    ''' <summary>
    ''' Returns history entries for all documents of this entity within a day range, optionally for
    ''' one user. They are shaped as Security_UserAction rows with the entity's fixed name and
    ''' description, sub-entity type -1 and "-" as sub-entity description.
    ''' </summary>
    Public Function GetHistoryList(ByVal HistoryUsername As String, ByVal HistoryDateFrom As Date, ByVal HistoryDateTo As Date) As DataPLAN_SDK.Data.Security.Security_UserActionDataTable
        DataPLAN_SDK.Rules.Security.Common.HavePermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Read)

        Dim CommandConnection As New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)

        Try

            Dim DT As New DataPLAN_SDK.Data.Security.Security_UserActionDataTable
            Dim Query As String = String.Empty
            Dim DT_History As New Data.DocumentExtra.DocumentExtra_HistoryDataTable

            'User
            Query = "Select " & DT_History.IdColumn.Caption & ", " & DT_History.DocumentDateColumn.Caption & "&' - '&" & DT_History.DocumentNumberColumn.Caption & "&' - '&" & DT_History.PeopleNameColumn.Caption & " AS " & DT.NameColumn.Caption & ", '" & ContabilityLibrary.Rules.Setting.Common.EntityName & "' AS " & DT.EntityNameColumn.Caption & ", '" & ContabilityLibrary.Rules.Setting.Common.EntityDescription & "' AS " & DT.EntityDescriptionColumn.Caption & ", '-1' AS " & DT.SubEntityTypeColumn.Caption & ", '-' AS " & DT.SubEntityDescriptionColumn.Caption & ", " & DT_History.HistoryUserColumn.Caption & ", " & DT_History.HistoryDateColumn.Caption & ", " & DT_History.HistoryIdActionColumn.Caption & ", " & DT_History.IsTrashedColumn.Caption & " " & _
                    "FROM " & DT_History.TableName & " " & _
                    "WHERE "

            ' HistoryUsername must not be Nothing, since its Length is read directly; an empty
            ' string drops the user clause, and apostrophes are doubled before quoting.
            If HistoryUsername.Length > 0 Then
                Query &= DT_History.HistoryUserColumn.Caption & "='" & HistoryUsername.Replace("'", "''") & "' AND "
            End If

            ' The lower bound is midnight of HistoryDateFrom's day, so a From value of 15:00
            ' becomes 00:00:00 of that day. The upper bound is 23:59:59 of HistoryDateTo's day,
            ' compared with <. Rows come back ordered by Id, then user, then date.
            Query &= DT_History.HistoryDateColumn.Caption & ">=" & xPlanToolkit.SQL.QueryFormat.DateTime(New Date(HistoryDateFrom.Year, HistoryDateFrom.Month, HistoryDateFrom.Day, 0, 0, 0)) & " AND " & DT_History.HistoryDateColumn.Caption & "<" & xPlanToolkit.SQL.QueryFormat.DateTime(New Date(HistoryDateTo.Year, HistoryDateTo.Month, HistoryDateTo.Day, 23, 59, 59)) & " " & _
                    "ORDER BY " & DT.IdColumn.Caption & "," & DT.HistoryUserColumn.Caption & "," & DT.HistoryDateColumn.Caption

            DT = cmdSelect(DT, Query, CommandConnection)

            For Each DR As DataPLAN_SDK.Data.Security.Security_UserActionRow In DT
                DR.HistoryAction = DataPLAN_SDK.Rules.Common.Trash.GetActionTypeString(DR.HistoryIdAction)
            Next

            ' Every row gets the same Document image from the resources.
            xPlanToolkit.Common.DataTable.Utility.FillImage(DT, DT.ImageColumn.Caption, My.Resources.Resources.Document)

            CommandConnection.Transaction.Commit()

            Return DT

        Catch ex As Exception

            CommandConnection.Transaction.Rollback()

            Throw ex

        Finally

            CommandConnection.Connection.Close()

        End Try

    End Function

    ''' <summary>
    ''' Public search: builds a WHERE clause from the filter's text fields and runs it through
    ''' GetList(Condition). It then drops the rows whose stored features do not match the filter's
    ''' feature values.
    ''' </summary>
    Public Function GetList(ByVal filter As SearchFilter, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Data.DocumentExtra.DocumentExtraDataTable

        DataPLAN_SDK.Rules.Security.Common.HavePermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Read)

        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            Dim DT As New Data.DocumentExtra.DocumentExtraDataTable

            Dim Condition As String = String.Empty

            If filter.DocumentNumber <> "" Then
                ' The pattern is built in SQL as '%' & value & '%', so the value can match
                ' anywhere in the number.
                Condition &= " AND " & DT.DocumentNumberColumn.Caption & " Like '%' & '" & filter.DocumentNumber.Replace("'", "''") & "' & '%'"
            End If

            If filter.DocumentDate <> "" Then
                Condition &= " AND " & DT.DocumentDateColumn.Caption & " =" & xPlanToolkit.SQL.QueryFormat.DateTime(CDate(filter.DocumentDate))
            End If


            If filter.People <> "" Then
                Condition &= " AND " & DT.PeopleNameColumn.Caption & " Like '%' & '" & filter.People.Replace("'", "''") & "' & '%'"
            End If

            ' CLng throws for text that is not a number, and the converted value goes into the SQL
            ' unquoted.
            If filter.IdFlow <> "" Then
                Condition &= " AND " & DT.IdFlowColumn.Caption & "= " & CLng(filter.IdFlow)
            End If

            ' Each clause starts with " AND ". This removes the first five characters and puts "
            ' AND " back, so the string still starts with one " AND " and can follow the IsTrashed
            ' clause.
            If Condition.Length > 0 Then
                Condition = " AND " & Mid(Condition, 6, Condition.Length)
            End If

            ' The IsTrashed clause always comes first, so trashed documents are never returned
            ' here; with no other criteria the condition is that clause alone.
            Condition = " WHERE " & DT.IsTrashedColumn.Caption & "=FALSE" & Condition

            ' Runs on the same connection, so the inner GetList neither commits nor closes it.
            GetList = GetList(Condition, CommandConnection)

            ' Only filter rows with a non-empty FeatureValue trigger the in-memory pass; when
            ' there are none, the query result is returned as it is.
            Dim DR_Feature() As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultRow = filter.Feature.Select(filter.Feature.FeatureValueColumn.Caption & "<>''")
            If DR_Feature.Length > 0 Then
                Dim i As Integer
                ' Walking from the last row down keeps the indexes of the rows still to visit
                ' valid when DR.Delete removes or marks a row.
                For i = GetList.Rows.Count - 1 To 0 Step -1

                    Dim DR As Data.DocumentExtra.DocumentExtraRow = GetList.Rows(i)

                    ' Features are read for each result row on the same connection, which means
                    ' one extra query per document.
                    Dim DT_Feature As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultDataTable = Rules.DocumentExtra_Feature.GetList(DR.Id, CommandConnection)

                    ' Every filter feature that has a value must be matched. The first one missing
                    ' drops the row and stops checking it, so the criteria combine as AND.
                    For Each DR_Search As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultRow In filter.Feature.Rows
                        Select Case DR_Search.IdType
                            Case 5 '5='Contiene'--> Testo
                                ' This uses DataTable.Select filter syntax, where * is the
                                ' wildcard. As for the other types, an empty value adds no check.
                                If DR_Search.FeatureValue <> String.Empty Then
                                    Condition = DT_Feature.FeatureValueColumn.Caption & " Like '*" & DR_Search.FeatureValue.Replace("'", "''") & "*'"
                                Else
                                    Condition = String.Empty
                                End If

                            ' For every other type the stored value must equal the filter value
                            ' exactly, so "12" does not match "120".
                            Case Else
                                If DR_Search.FeatureValue <> String.Empty Then
                                    Condition = DT_Feature.FeatureValueColumn.Caption & "='" & DR_Search.FeatureValue.Replace("'", "''") & "'"
                                Else
                                    Condition = String.Empty
                                End If
                        End Select
                        If Condition <> String.Empty Then
                            ' Condition is no longer needed for SQL and is reused as a
                            ' DataTable.Select filter, restricted to the same feature Id.
                            DR_Feature = DT_Feature.Select(DT_Feature.IdFeatureColumn.Caption & "=" & DR_Search.IdFeature & " AND " & Condition)

                            If DR_Feature.Length = 0 Then
                                ' Exit For leaves only the inner loop over filter features, so the
                                ' outer loop goes on to the previous row.
                                DR.Delete()
                                Exit For
                            End If
                        End If

                    Next

                Next
                ' AcceptChanges commits the deletions, so rows marked Deleted are gone from the
                ' table before it is returned.
                GetList.AcceptChanges()
            End If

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

    ''' <summary>
    ''' Runs SELECT * on the document table followed by Condition exactly as given, so Condition
    ''' must be empty or a full clause that starts with WHERE; GetSingle and GetList(filter) both
    ''' build it that way.
    ''' </summary>
    Friend Function GetList(ByVal Condition As String, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Data.DocumentExtra.DocumentExtraDataTable

        DataPLAN_SDK.Rules.Security.Common.HavePermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Read)

        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            Dim DT As New Data.DocumentExtra.DocumentExtraDataTable
            Dim Query As String = "SELECT * FROM " & DT.TableName
            Query &= " " & Condition

            GetList = cmdSelect(DT, Query, CommandConnection)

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

    ''' <summary>
    ''' Loads one document by Id through GetList. The table is empty when no row has that Id, so
    ''' callers that read Rows(0) throw in that case.
    ''' </summary>
    Public Function GetSingle(ByVal Id As Long, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Data.DocumentExtra.DocumentExtraDataTable

        DataPLAN_SDK.Rules.Security.Common.HavePermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Read)

        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            Dim DT As New Data.DocumentExtra.DocumentExtraDataTable

            GetSingle = GetList(" WHERE " & DT.TableName & "." & DT.IdColumn.Caption & " = " & Id, CommandConnection)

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


    ''' <summary>
    ''' Builds deadline rows for documents of both flows that still have a positive balance after
    ''' payments, each dated on the document date and given a fixed reason text.
    ''' </summary>
    Friend Function DeadlineGetList(Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As DataPLAN_SDK.Data.Common.DeadlineDataTable

        'Definizione return
        DeadlineGetList = New DataPLAN_SDK.Data.Common.DeadlineDataTable

        Dim manager As Boolean = False

        Try

            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            'Dichiarazione variabili

            '/Costanti
            Const Reason As String = "Da saldare"

            Dim DR_Deadline As DataPLAN_SDK.Data.Common.DeadlineRow
            ' This is the contability SearchFilter, not this module's SearchFilter class, and only
            ' its flow is set here.
            Dim SearchFilter As New DataPLAN_SDK.Rules.Common.Contability.SearchFilter

            ' Flow.All asks GetContability for documents of both flows.
            SearchFilter.IdFlow = DataPLAN_SDK.Rules.Common.Contability.Flow.All

            ' GetContability computes BalanceTotalIva, so this list inherits that method's Read
            ' permission check, its trash filter and its payment matching.
            For Each DR As DataPLAN_SDK.Data.Common.ContabilityDocumentRow In Rules.DocumentExtra.GetContability(SearchFilter, CommandConnection)
                ' Only a balance strictly above zero is listed: a total of 100 with payments of 40
                ' gives 60 and is listed, while payments of 100 give 0 and are not.
                If DR.BalanceTotalIva > 0 Then
                    DR_Deadline = DeadlineGetList.NewRow
                    DR_Deadline.Id = DR.Id
                    DR_Deadline.DeadlineDate = DR.DocumentDate
                    DR_Deadline.EntityDescription = DR.EntityDescription
                    DR_Deadline.EntityInfo = DR.EntityInfo
                    DR_Deadline.EntityName = DR.EntityName
                    ' The resource image is converted to PNG bytes again for every listed row.
                    DR_Deadline.Image = xPlanToolkit.Drawing.Image.Dialog.BitmapToBytes(My.Resources.Resources.Document, System.Drawing.Imaging.ImageFormat.Png)
                    DR_Deadline.Reason = Reason
                    DR_Deadline.SubEntityDescription = DR.SubEntityDescription
                    DR_Deadline.SubEntityType = DR.SubEntityType

                    DeadlineGetList.Rows.Add(DR_Deadline)
                End If

            Next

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


#End Region

#Region "Show"

    ''' <summary>
    ''' Shows the single-document form modally for id, which defaults to 0 when omitted, and returns
    ''' the form's DialogResult.
    ''' </summary>
    Friend Function ShowEntity(Optional ByVal id As Integer = Nothing) As System.Windows.Forms.DialogResult
        Dim Form As New Forms.DocumentExtra.frmDocumentExtra_Single(id)
        ShowEntity = Form.ShowDialog()
        ' Dispose runs only when ShowDialog returns normally.
        Form.Dispose()
        Form = Nothing
    End Function

#End Region

#Region "Contability"
    ''' <summary>
    ''' Lists non-trashed documents as contability rows, with incoming and outgoing totals in
    ''' separate columns. For each row it then sets the sum of payments made against it and the
    ''' resulting balance.
    ''' </summary>
    Public Function GetContability(ByVal filter As DataPLAN_SDK.Rules.Common.Contability.SearchFilter, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As DataPLAN_SDK.Data.Common.ContabilityDocumentDataTable

        DataPLAN_SDK.Rules.Security.Common.HavePermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Read)

        GetContability = New DataPLAN_SDK.Data.Common.ContabilityDocumentDataTable

        Dim manager As Boolean = False
        Try
            If IsNothing(CommandConnection) Then
                manager = True
                CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
            End If

            Dim DT_DocumentExtra As New Data.DocumentExtra.DocumentExtraDataTable

            Dim Query As String
            ' This condition is shared by both queries below, and each query also fixes its own
            ' flow.
            Dim Condition As String = DT_DocumentExtra.IsTrashedColumn.Caption & "=FALSE"

            ' Flow.All means no flow filter, so both in and out documents are returned.
            If filter.IdFlow <> DataPLAN_SDK.Rules.Common.Contability.Flow.All Then 'IN
                ' Because each query also requires its own flow, a filter for one flow leaves the
                ' other query empty: IdFlow = Out makes the IN query ask for both In and Out and
                ' return nothing.
                Condition &= " AND " & DT_DocumentExtra.TableName & "." & DT_DocumentExtra.IdFlowColumn.Caption & "=" & filter.IdFlow
            End If

            If filter.DocumentDateFrom <> String.Empty Then
                ' Both date bounds are inclusive, and the text goes through CDate, so an
                ' unreadable date throws.
                Condition &= " AND " & DT_DocumentExtra.TableName & "." & DT_DocumentExtra.DocumentDateColumn.Caption & ">=" & xPlanToolkit.SQL.QueryFormat.DateTime(CDate(filter.DocumentDateFrom))
            End If

            If filter.DocumentDateTo <> String.Empty Then
                Condition &= " AND " & DT_DocumentExtra.TableName & "." & DT_DocumentExtra.DocumentDateColumn.Caption & "<=" & xPlanToolkit.SQL.QueryFormat.DateTime(CDate(filter.DocumentDateTo))
            End If

            'IN
            Query = "SELECT " & DT_DocumentExtra.TableName & "." & DT_DocumentExtra.IdColumn.Caption & ", " & DT_DocumentExtra.DocumentDateColumn.Caption & "," & DT_DocumentExtra.DocumentNumberColumn.Caption & ", " & DT_DocumentExtra.TableName & "." & DT_DocumentExtra.IdFlowColumn.Caption & ", " & DT_DocumentExtra.IsTrashedColumn.Caption & ", " & DataPLAN_SDK.Rules.Common.Contability.Flow.In & " AS " & GetContability.IdFlowColumn.Caption & ", " & DT_DocumentExtra.DocumentDateColumn.Caption & "&' - '&" & DT_DocumentExtra.DocumentNumberColumn.Caption & "&' - '&" & DT_DocumentExtra.PeopleNameColumn.Caption & " AS " & GetContability.EntityInfoColumn.Caption & ", '" & ContabilityLibrary.Rules.Setting.Common.EntityName & "' AS " & GetContability.EntityNameColumn.Caption & ", '" & ContabilityLibrary.Rules.Setting.Common.EntityDescription & "' AS " & GetContability.EntityDescriptionColumn.Caption & ", " & SubEntityType.Extra & " AS " & GetContability.SubEntityTypeColumn.Caption & ", '" & GetSubEntityTypeString(SubEntityType.Extra) & "' AS " & GetContability.SubEntityDescriptionColumn.Caption & ", " & DT_DocumentExtra.TotalIvaColumn.Caption & " AS " & GetContability.InTotalIvaColumn.Caption & " " & _
                    "FROM " & DT_DocumentExtra.TableName & " " & _
                    "WHERE " & DT_DocumentExtra.TableName & "." & DT_DocumentExtra.IdFlowColumn.Caption & "=" & DataPLAN_SDK.Rules.Common.Contability.Flow.In & " AND " & Condition & " " & _
                    "ORDER By " & DT_DocumentExtra.DocumentDateColumn.Caption & "," & DT_DocumentExtra.DocumentNumberColumn.Caption

            ' The IN query puts TotalIva into InTotalIva and tags each row with the In flow, while
            ' the OUT query fills OutTotalIva instead, so the other total column is null on each
            ' row.
            GetContability.Merge(cmdSelect(GetContability, Query, CommandConnection))
            xPlanToolkit.Common.DataTable.Utility.FillImage(GetContability, GetContability.ImageColumn.Caption, My.Resources.Resources.Document)
            'OUT
            Query = "SELECT " & DT_DocumentExtra.TableName & "." & DT_DocumentExtra.IdColumn.Caption & ", " & DT_DocumentExtra.DocumentDateColumn.Caption & "," & DT_DocumentExtra.DocumentNumberColumn.Caption & ", " & DT_DocumentExtra.TableName & "." & DT_DocumentExtra.IdFlowColumn.Caption & ", " & DT_DocumentExtra.IsTrashedColumn.Caption & ", " & DataPLAN_SDK.Rules.Common.Contability.Flow.Out & " AS " & GetContability.IdFlowColumn.Caption & ", " & DT_DocumentExtra.DocumentDateColumn.Caption & "&' - '&" & DT_DocumentExtra.DocumentNumberColumn.Caption & "&' - '&" & DT_DocumentExtra.PeopleNameColumn.Caption & " AS " & GetContability.EntityInfoColumn.Caption & ", '" & ContabilityLibrary.Rules.Setting.Common.EntityName & "' AS " & GetContability.EntityNameColumn.Caption & ", '" & ContabilityLibrary.Rules.Setting.Common.EntityDescription & "' AS " & GetContability.EntityDescriptionColumn.Caption & ", " & SubEntityType.Extra & " AS " & GetContability.SubEntityTypeColumn.Caption & ", '" & GetSubEntityTypeString(SubEntityType.Extra) & "' AS " & GetContability.SubEntityDescriptionColumn.Caption & ", " & DT_DocumentExtra.TotalIvaColumn.Caption & " AS " & GetContability.OutTotalIvaColumn.Caption & " " & _
                    "FROM " & DT_DocumentExtra.TableName & " " & _
                    "WHERE " & DT_DocumentExtra.TableName & "." & DT_DocumentExtra.IdFlowColumn.Caption & "=" & DataPLAN_SDK.Rules.Common.Contability.Flow.Out & " AND " & Condition & " " & _
                    "ORDER By " & DT_DocumentExtra.DocumentDateColumn.Caption & "," & DT_DocumentExtra.DocumentNumberColumn.Caption

            ' Rows of both flows end up in one table, and the image is filled again after this
            ' second merge so the outgoing rows get it too.
            GetContability.Merge(cmdSelect(GetContability, Query, CommandConnection))
            xPlanToolkit.Common.DataTable.Utility.FillImage(GetContability, GetContability.ImageColumn.Caption, My.Resources.Resources.Document)

            ' All payments are loaded once with an empty filter and matched in memory below;
            ' Nothing is passed here instead of CommandConnection.
            Dim DT_Payment As Data.Payment.PaymentDataTable = Payment.GetList(New Payment.SearchFilter, Nothing)
            Dim PaymentRows() As Data.Payment.PaymentRow

            Dim DR As DataPLAN_SDK.Data.Common.ContabilityDocumentRow
            For Each DR In GetContability
                ' The total column a row's query did not fill is null, and it is set to 0 so the
                ' balance sum below works with numbers only.
                If DR.IsInTotalIvaNull Then
                    DR.InTotalIva = 0
                End If

                If DR.IsOutTotalIvaNull Then
                    DR.OutTotalIva = 0
                End If

                ' A payment is counted for a row only when its document Id, flow, entity name and
                ' sub-entity type all equal the row's values.
                PaymentRows = DT_Payment.Select(DT_Payment.IdDocumentColumn.Caption & "=" & DR.Id & " AND " & DT_Payment.IdFlowColumn.Caption & "=" & DR.IdFlow & " AND " & DT_Payment.EntityNameColumn.Caption & "='" & DR.EntityName & "' AND " & DT_Payment.SubEntityTypeColumn.Caption & "=" & DR.SubEntityType)
                ' Reset before summing. For example, an outgoing total of 150 with payments of 50
                ' and 30 gives a PaymentTotalIva of 80 and a balance of 0 + 150 − 80 = 70.
                DR.PaymentTotalIva = 0
                Dim Row As Data.Payment.PaymentRow
                For Each Row In PaymentRows
                    DR.PaymentTotalIva += Row.Import
                Next

                'La distinzione è stata tolta poichè sono considerate tutte entrate!
                DR.BalanceTotalIva = DR.InTotalIva + DR.OutTotalIva - DR.PaymentTotalIva

            Next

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


    ''' <summary>
    ''' Uses the same selection as GetContability, but always on its own connection and without
    ''' payments. Each row's TotalIva is split into a taxable part, TotalIva/1.2, and a tax part,
    ''' the remainder, placed in the In or Out columns depending on the query.
    ''' </summary>
    Public Function GetFirstNote(ByVal filter As DataPLAN_SDK.Rules.Common.Contability.SearchFilter) As DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable

        DataPLAN_SDK.Rules.Security.Common.HavePermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Read)

        Dim CommandConnection As New DataPLAN_SDK.Rules.DataAccess.CommandConnection(ContabilityLibrary.Rules.Setting.Archive.StringConnection)
        Try

            'Dichiarazione variabili
            Dim Query As String
            Dim Condition As String
            Dim DT_ContabilityFirstNoteDocument As New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
            Dim DT_DocumentExtra As New Data.DocumentExtra.DocumentExtraDataTable
            Condition = DT_DocumentExtra.IsTrashedColumn.Caption & "=FALSE"

            '------------ CONDIZIONE ----------------
            'flow
            If filter.IdFlow <> DataPLAN_SDK.Rules.Common.Contability.Flow.All Then
                ' As in GetContability, a single-flow filter leaves the other flow's query empty.
                Condition &= " AND " & DT_DocumentExtra.IdFlowColumn.Caption & "=" & filter.IdFlow
            End If

            'data
            If filter.DocumentDateFrom <> String.Empty Then
                Condition &= " AND " & DT_DocumentExtra.DocumentDateColumn.Caption & ">=" & xPlanToolkit.SQL.QueryFormat.DateTime(CDate(filter.DocumentDateFrom))
            End If

            If filter.DocumentDateTo <> String.Empty Then
                Condition &= " AND " & DT_DocumentExtra.DocumentDateColumn.Caption & "<=" & xPlanToolkit.SQL.QueryFormat.DateTime(CDate(filter.DocumentDateTo))
            End If

            '-------------------------------------------------------------
            '-------------------------------------------------------------
            'ENTRATE
            Query = "SELECT " & DT_DocumentExtra.TableName & "." & DT_DocumentExtra.IdColumn.Caption & ", " & DT_DocumentExtra.DocumentDateColumn.Caption & "," & DT_DocumentExtra.DocumentNumberColumn.Caption & ", " & DT_DocumentExtra.IsTrashedColumn.Caption & ", " & DataPLAN_SDK.Rules.Common.Contability.Flow.In & " AS " & DT_ContabilityFirstNoteDocument.IdFlowColumn.Caption & ", " & DT_DocumentExtra.DocumentDateColumn.Caption & "&' - '&" & DT_DocumentExtra.DocumentNumberColumn.Caption & "&' - '&" & DT_DocumentExtra.PeopleNameColumn.Caption & " AS " & DT_ContabilityFirstNoteDocument.EntityInfoColumn.Caption & ", '" & ContabilityLibrary.Rules.Setting.Common.EntityName & "' AS " & DT_ContabilityFirstNoteDocument.EntityNameColumn.Caption & ", '" & ContabilityLibrary.Rules.Setting.Common.EntityDescription & "' AS " & DT_ContabilityFirstNoteDocument.EntityDescriptionColumn.Caption & ", " & SubEntityType.Extra & " AS " & DT_ContabilityFirstNoteDocument.SubEntityTypeColumn.Caption & ", '" & GetSubEntityTypeString(SubEntityType.Extra) & "' AS " & DT_ContabilityFirstNoteDocument.SubEntityDescriptionColumn.Caption & ", (" & DT_DocumentExtra.TotalIvaColumn.Caption & "/1.2) AS " & DT_ContabilityFirstNoteDocument.InTaxableColumn.Caption & ", " & DT_DocumentExtra.TotalIvaColumn.Caption & "-(" & DT_DocumentExtra.TotalIvaColumn.Caption & "/1.2) AS " & DT_ContabilityFirstNoteDocument.InTaxColumn.Caption & " " & _
            "FROM " & DT_DocumentExtra.TableName & " " & _
            "WHERE " & DT_DocumentExtra.IdFlowColumn.Caption & "=" & DataPLAN_SDK.Rules.Common.Contability.Flow.In & " AND " & Condition & " " & _
            "ORDER By " & DT_DocumentExtra.DocumentDateColumn.Caption & "," & DT_DocumentExtra.DocumentNumberColumn.Caption

            ' Worked figures: a TotalIva of 120 gives 100 taxable and 20 tax, and on an incoming
            ' row the Out columns stay null.
            DT_ContabilityFirstNoteDocument.Merge(cmdSelect(DT_ContabilityFirstNoteDocument, Query, CommandConnection))
            xPlanToolkit.Common.DataTable.Utility.FillImage(DT_ContabilityFirstNoteDocument, DT_ContabilityFirstNoteDocument.ImageColumn.Caption, My.Resources.Resources.Document)
            '-------------------------------------------------------------
            '-------------------------------------------------------------
            'USCITE
            Query = "SELECT " & DT_DocumentExtra.TableName & "." & DT_DocumentExtra.IdColumn.Caption & ", " & DT_DocumentExtra.DocumentDateColumn.Caption & "," & DT_DocumentExtra.DocumentNumberColumn.Caption & ", " & DT_DocumentExtra.IsTrashedColumn.Caption & ", " & DataPLAN_SDK.Rules.Common.Contability.Flow.Out & " AS " & DT_ContabilityFirstNoteDocument.IdFlowColumn.Caption & ", " & DT_DocumentExtra.DocumentDateColumn.Caption & "&' - '&" & DT_DocumentExtra.DocumentNumberColumn.Caption & "&' - '&" & DT_DocumentExtra.PeopleNameColumn.Caption & " AS " & DT_ContabilityFirstNoteDocument.EntityInfoColumn.Caption & ", '" & ContabilityLibrary.Rules.Setting.Common.EntityName & "' AS " & DT_ContabilityFirstNoteDocument.EntityNameColumn.Caption & ", '" & ContabilityLibrary.Rules.Setting.Common.EntityDescription & "' AS " & DT_ContabilityFirstNoteDocument.EntityDescriptionColumn.Caption & ", " & SubEntityType.Extra & " AS " & DT_ContabilityFirstNoteDocument.SubEntityTypeColumn.Caption & ", '" & GetSubEntityTypeString(SubEntityType.Extra) & "' AS " & DT_ContabilityFirstNoteDocument.SubEntityDescriptionColumn.Caption & ", (" & DT_DocumentExtra.TotalIvaColumn.Caption & "/1.2) AS " & DT_ContabilityFirstNoteDocument.OutTaxableColumn.Caption & ", " & DT_DocumentExtra.TotalIvaColumn.Caption & "-(" & DT_DocumentExtra.TotalIvaColumn.Caption & "/1.2) AS " & DT_ContabilityFirstNoteDocument.OutTaxColumn.Caption & " " & _
            "FROM " & DT_DocumentExtra.TableName & " " & _
            "WHERE " & DT_DocumentExtra.IdFlowColumn.Caption & "=" & DataPLAN_SDK.Rules.Common.Contability.Flow.Out & " AND " & Condition & " " & _
            "ORDER By " & DT_DocumentExtra.DocumentDateColumn.Caption & "," & DT_DocumentExtra.DocumentNumberColumn.Caption

            ' Outgoing rows are merged into the same table, after which the image is filled again.
            DT_ContabilityFirstNoteDocument.Merge(cmdSelect(DT_ContabilityFirstNoteDocument, Query, CommandConnection))
            xPlanToolkit.Common.DataTable.Utility.FillImage(DT_ContabilityFirstNoteDocument, DT_ContabilityFirstNoteDocument.ImageColumn.Caption, My.Resources.Resources.Document)
            '-------------------------------------------------------------
            '-------------------------------------------------------------

            GetFirstNote = DT_ContabilityFirstNoteDocument

            ' Only reads ran, but the transaction is still committed before Finally closes the
            ' connection.
            CommandConnection.Transaction.Commit()

        Catch ex As Exception

            CommandConnection.Transaction.Rollback()

            Throw ex

        Finally

            CommandConnection.Connection.Close()

        End Try

    End Function
#End Region

End Module
End Namespace
