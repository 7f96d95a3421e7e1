' Manages payment movements: it checks them, inserts, edits and deletes them, reads filtered
' lists, works out a bank's or the cash's balance before a month, lists payment types and builds
' the first-note report. Each database method checks a read or write permission, then either joins
' the caller's CommandConnection or opens its own, and it commits, rolls back and closes only a
' connection it opened itself, so several calls can share one transaction. Every write ends by
' summing the payments of the affected document through GetFromDocument and passing that total to
' Contability.ContabilityTotalPayment. A giroconto is stored as two rows linked through IdPayment:
' the second row holds the first row's Id, and Modify and Delete follow that link in both
' directions.
Imports DataPLAN_SDK.Rules.DataAccess
Imports DataPLAN_SDK.Rules.Security
Imports DataPLAN_SDK.Rules.Common
Imports DataPLAN_SDK.Utility
Imports ContabilityLibrary.Data.Payment
Imports ContabilityLibrary.Rules
Imports xPlanToolkit.SQL
Imports xPlanToolkit
Imports System.Windows.Forms

Namespace Rules


    ''' <summary>
    ''' Classe di regole d'accesso ai dati per la gestione dei pagamenti "Payment".
    ''' </summary>
    Public Module Payment

#Region " Rules "

        ''' <summary>
        ''' Checks only the first row of DT. The import must not be zero, and a GIRO row may not use
        ''' the same bank as IdBankDestination. For example, IdBank 3 with IdBankDestination 3
        ''' throws, while 3 and 8 pass. Modify calls this without a destination, so there the GIRO
        ''' check compares IdBank against 0.
        ''' </summary>
        Friend Sub Validated(ByVal DT As Data.Payment.PaymentDataTable, _
                             Optional ByVal IdBankDestination As Integer = 0)

            ' DT must hold at least one row, or indexing Rows(0) throws before any check runs.
            With DT.Rows(0)
                ' Only zero is rejected. A negative import passes this check, because direction is
                ' carried by IdFlow and not by the sign.
                If .Item(DT.ImportColumn) = 0 Then Throw New Exception("E' necessario inserire un importo diverso da zero.")

                ' Both sides of And are evaluated, so the IdBank cell is read even for rows that
                ' are not GIRO.
                If .Item(DT.IdPaymentTypeColumn) = PaymentType.GIRO And DT.Rows(0).Item(DT.IdBankColumn) = IdBankDestination Then
                    Throw New Exception("Impossibile inserire un movimento di tipo giroconto con banca sorgente uguale alla banca destinazione.")
                End If

            End With

        End Sub

#End Region

#Region " Friend AddNew "

        ''' <summary>
        ''' Aggiunge un nuovo oggetto pagamento.
        ''' </summary>
        ''' <param name="DT">Datatable di inserimento</param>
        ''' <param name="CommandConnection">Serve a determinare il contesto.
        ''' Se e' necessario inserire piu' tabelle contestualmente, per tutte le coinvolte il CommandConnection
        ''' deve essere null mentre, per quella pricipale, usare il CommandConnection restituito dalla prima operazione.
        ''' </param>
        Friend Function AddNew(ByVal DT As Data.Payment.PaymentDataTable, _
                               Optional ByVal IdBankDestination As Integer = 0, _
                               Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Long

            ' The write permission is checked before validation and before any connection exists.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Write)

            ' Validation runs outside the Try, so an invalid row fails before a connection or
            ' transaction is created and there is nothing to roll back.
            Validated(DT, IdBankDestination)

            ' InTransaction records whether this call owns the connection. Only the owner commits,
            ' rolls back and closes it. A connection passed in by the caller is left open and
            ' uncommitted for the caller to finish.
            Dim InTransaction As Boolean = False

            Try
                ' With no connection passed in, the method creates its own from the archive
                ' connection string and becomes responsible for ending it.
                If IsNothing(CommandConnection) Then
                    InTransaction = True
                    CommandConnection = New CommandConnection(Setting.Archive.StringConnection)
                End If

                ' The value returned by cmdInsert becomes the function result and is used as the
                ' Id of the new row.
                AddNew = cmdInsert(DT, CommandConnection, True)

                ' The new Id is written back into the caller's row, so the caller sees the stored
                ' key and the copy made below carries it.
                DT.Rows(0).Item(DT.IdColumn) = AddNew

                'Movimento giroconto
                If DT.Rows(0).Item(DT.IdPaymentTypeColumn) = PaymentType.GIRO Then
                    ' The incoming side of a giroconto is a second row in its own table, so it is
                    ' not part of DT and not part of the loop further down.
                    Dim DT_Add As New Data.Payment.PaymentDataTable
                    DT_Add.Rows.Add(DT_Add.NewRow)

                    ' Starts the second row as a copy of the first, keeping date, import, type and
                    ' document fields. The lines below then overwrite bank, flow, link and
                    ' description.
                    Utility.CopyRow(DT.Rows(0), DT_Add.Rows(0), DT_Add)

                    'Imposto l'entrata sulla banca di destinazione
                    Dim Bank As Common_DataPLAN_BankDataTable = Common_DataPLAN_Bank.GetSingle(IdBankDestination)
                    ' The destination bank must exist. If IdBankDestination was left at 0 and no
                    ' bank matches, Rows(0) throws, and the catch rolls back the insert made
                    ' above.
                    Dim BankDescription As String = Bank.Rows(0).Item(Bank.NameCompleteColumn)

                    ' Example: first row Id 57 on bank 3, destination 8. The copy gets IdBank 8,
                    ' flow In and IdPayment 57. Row 57 keeps its own IdPayment, and Modify and
                    ' Delete rely on this link direction.
                    DT_Add.Rows(0).Item(DT_Add.IdBankColumn) = IdBankDestination
                    DT_Add.Rows(0).Item(DT_Add.IdFlowColumn) = Contability.Flow.In
                    DT_Add.Rows(0).Item(DT_Add.IdPaymentColumn) = AddNew
                    ' The description is built from the payment date, the "Giroconto" label from
                    ' GetPaymentTypeString and the full name of the destination bank, with line
                    ' breaks in between.
                    DT_Add.Rows(0).Item(DT_Add.DescriptionColumn) = "Data pag.: " & DT_Add.Rows(0).Item(DT_Add.DatePaymentColumn) & vbNewLine _
                                                                  & "Operazione: " & GetPaymentTypeString(PaymentType.GIRO) & vbNewLine _
                                                                  & "Banca: " & BankDescription

                    ' The Id returned for the second row is not kept. The pair is found again
                    ' later only through that row's IdPayment, which points at the first row.
                    cmdInsert(DT_Add, CommandConnection, True)

                End If

                ' Recomputes the paid total of each row's document. This runs after the inserts
                ' and on the same connection, so the sums include the rows just written in this
                ' transaction.
                For Each dr As Data.Payment.PaymentRow In DT

                    ' GetFromDocument adds up Import for every stored row with the same document,
                    ' entity name and sub-entity type, whatever its flow.
                    Dim totalPayment As Double = GetFromDocument(dr.IdDocument, dr.EntityName, dr.SubEntityType, CommandConnection)

                    'Aggiorna il totale pagato sul documento contabile
                    Contability.ContabilityTotalPayment(dr.IdDocument, dr.EntityName, dr.SubEntityType, totalPayment)

                Next

                ' The commit happens only when this call opened the connection. Otherwise the
                ' inserts stay pending in the caller's transaction.
                If InTransaction Then CommandConnection.Transaction.Commit()

            Catch ex As Exception
                ' Undoes the insert of both giroconto rows and any total update made on this
                ' connection, and only when the transaction belongs to this call.
                If InTransaction Then CommandConnection.Transaction.Rollback()
                ' The exception is raised again after the rollback, so callers still see the
                ' original failure.
                Throw ex

            Finally
                ' Runs on success and on failure, and closes only a connection this call created.
                If InTransaction Then CommandConnection.Connection.Close()

            End Try

        End Function

#End Region

#Region " Friend Modify "

        ''' <summary>
        ''' Modifica l'oggetto Payment DT_M.
        ''' E' possibile modificare le info contabili.
        ''' </summary>
        ''' <param name="DT_M">Datatable con la nuova riga da modificare.</param>
        ''' <param name="CommandConnection">Serve a determinare il contesto.
        ''' Se e' necessario inserire piu' tabelle contestualmente, per tutte le coinvolte il CommandConnection
        ''' deve essere null mentre, per quella pricipale, usare il CommandConnection restituito dalla prima operazione.
        ''' </param>
        Friend Sub Modify(ByVal DT_M As Data.Payment.PaymentDataTable, _
                          Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing)

            ' The same write permission as AddNew is needed.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Write)

            ' No destination bank is passed, so the GIRO check sees 0 as the destination.
            Validated(DT_M)

            Dim InTransaction As Boolean = False

            Try
                If IsNothing(CommandConnection) Then
                    InTransaction = True
                    CommandConnection = New CommandConnection(Setting.Archive.StringConnection)
                End If

                ' DT_M must carry the Id of an existing row. That Id selects the stored row that
                ' gets overwritten.
                Dim Id As Long = DT_M.Rows(0).Item(DT_M.IdColumn)
                Dim DT As New Data.Payment.PaymentDataTable
                ' Reads the stored row inside the same transaction. The empty table created on the
                ' line above is replaced by the result.
                DT = GetSingle(Id, CommandConnection)

                'Acquisizione chiavi primarie
                DT_M.Rows(0).Item(DT_M.IdPaymentColumn) = DT.Rows(0).Item(DT.IdPaymentColumn)

                ' The stored IdPayment was copied into DT_M first, so the giroconto link survives
                ' even when the caller's row has a different value. CopyRow then moves the edited
                ' values onto the stored row before cmdModify writes it.
                Utility.CopyRow(DT_M.Rows(0), DT.Rows(0), DT)
                'Modifica il movimento attivo
                cmdModify(DT, CommandConnection)

                'Controlla se bisogna modificare il secondo movimento (giroconto)
                Dim IdPayment As Integer = DT.Rows(0).Item(DT.IdPaymentColumn)

                ' IdPayment above 0 means the edited row is the second half of a giroconto. Its
                ' partner, the first half, is then brought in line.
                If IdPayment > 0 Then

                    Dim otherP As New Data.Payment.PaymentDataTable
                    ' GetSingle returns an empty table if the partner Id no longer exists, and
                    ' Rows(0) would then throw and roll back.
                    otherP = GetSingle(IdPayment, CommandConnection)

                    'Completa la riga secondaria aggiornando le proprieta' del giroconto
                    otherP.Rows(0).Item(otherP.DatePaymentColumn) = DT.Rows(0).Item(DT.DatePaymentColumn)
                    ' Only date, note and import are copied to the partner. Its bank, flow and
                    ' description keep their stored values.
                    otherP.Rows(0).Item(otherP.PaymentNoteColumn) = DT.Rows(0).Item(DT.PaymentNoteColumn)
                    ' The import is copied as it is, with no change of sign, so both halves of a
                    ' giroconto always hold the same amount.
                    otherP.Rows(0).Item(otherP.ImportColumn) = DT.Rows(0).Item(DT.ImportColumn)

                    'Modifica il movimento passivo
                    cmdModify(otherP, CommandConnection)

                End If

                'Controlla se bisogna modificare una dichiarazione di versamento
                Dim condition As String = "WHERE " & DT_M.IdPaymentColumn.Caption & "=" & Id
                ' Finds rows whose IdPayment points at the edited row, which happens when the
                ' first half of a giroconto is edited. For example, editing Id 57 finds row 58
                ' with IdPayment 57.
                Dim p As New Data.Payment.PaymentDataTable
                ' The condition is passed as raw text to the Friend GetList overload, on the same
                ' connection.
                p = GetList(condition, CommandConnection)

                ' Only the first matching row is updated. When nothing points at this Id, no
                ' second update is made.
                If p.Rows.Count > 0 Then
                    p.Rows(0).Item(p.DatePaymentColumn) = DT.Rows(0).Item(DT.DatePaymentColumn)
                    p.Rows(0).Item(p.PaymentNoteColumn) = DT.Rows(0).Item(DT.PaymentNoteColumn)
                    p.Rows(0).Item(p.ImportColumn) = DT.Rows(0).Item(DT.ImportColumn)

                    ' The second half receives the same date, note and import as the first half.
                    cmdModify(p, CommandConnection)
                End If


                'Aggiorna il totale pagato sul documento contabile
                Dim dr As Data.Payment.PaymentRow = DT.Rows(0)

                ' The total is recomputed for the document of the edited row, using its values
                ' after the copy. If the edit moved the payment to another document, only that
                ' document's total is refreshed here.
                Dim totalPayment As Double = GetFromDocument(dr.IdDocument, dr.EntityName, dr.SubEntityType, CommandConnection)
                ' The sum is read on the same connection, so it already includes the modified
                ' import.
                Contability.ContabilityTotalPayment(dr.IdDocument, dr.EntityName, dr.SubEntityType, totalPayment)

                ' Commits the edited row, any giroconto partner and the document total together,
                ' and only when this call owns the transaction.
                If InTransaction Then CommandConnection.Transaction.Commit()

            Catch ex As Exception
                If InTransaction Then CommandConnection.Transaction.Rollback()
                Throw ex

            Finally
                If InTransaction Then CommandConnection.Connection.Close()

            End Try

        End Sub

#End Region

#Region " Friend Delete "


        ''' <summary>
        ''' Elimina un pagamento dal DataBase.
        ''' </summary>
        ''' <param name="CommandConnection">Serve a determinare il contesto.
        ''' Se e' necessario inserire piu' tabelle contestualmente, per tutte le coinvolte il CommandConnection
        ''' deve essere null mentre, per quella pricipale, usare il CommandConnection restituito dalla prima operazione.
        ''' </param>
        Friend Sub Delete(ByVal Id As Integer, _
                          Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing)

            ' Deleting needs the same write permission as inserting and editing.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Write)

            Dim InTransaction As Boolean = False

            Try
                If IsNothing(CommandConnection) Then
                    InTransaction = True
                    CommandConnection = New CommandConnection(Setting.Archive.StringConnection)
                End If

                'Determina se il movimento da eliminare è un giroconto
                Dim DT As Data.Payment.PaymentDataTable = GetSingle(Id, CommandConnection)

                ' The stored row is read before anything is deleted. If Id does not exist, Rows(0)
                ' throws and nothing is removed.
                Dim IdPayment As Integer = DT.Rows(0).Item(DT.IdPaymentColumn)

                ' When the row being deleted is the second half of a giroconto, its first half is
                ' removed as well, found by its Id.
                If IdPayment > 0 Then
                    'Elimina il secondo movimento del giroconto
                    cmdDelete(DT.TableName, " WHERE " & DT.IdColumn.Caption & " = " & IdPayment, CommandConnection)
                End If

                ' When the row is the first half, any row whose IdPayment points at it is removed.
                ' With Id 57, the row 58 carrying IdPayment 57 goes too.
                cmdDelete(DT.TableName, " WHERE " & DT.IdPaymentColumn.Caption & " = " & Id, CommandConnection)
                'Elimina anche eventuali operazioni sulle carte di credito relativi a questo movimento di pagamento.
                PaymentCard.Delete(Id, CommandConnection)

                'Elimina il movimento
                cmdDelete(DT.TableName, " WHERE " & DT.IdColumn.Caption & " = " & Id, CommandConnection)

                'Aggiorna il totale pagato sul documento contabile
                Dim dr As Data.Payment.PaymentRow = DT.Rows(0)

                ' DT still holds the row read before the deletes, so the document keys are
                ' available although the row is gone. The sum runs after the deletes, so it no
                ' longer includes this import.
                Dim totalPayment As Double = GetFromDocument(dr.IdDocument, dr.EntityName, dr.SubEntityType, CommandConnection)
                Contability.ContabilityTotalPayment(dr.IdDocument, dr.EntityName, dr.SubEntityType, totalPayment)

                ' Commits every delete and the updated document total as one unit, and only when
                ' this call owns the connection.
                If InTransaction Then CommandConnection.Transaction.Commit()

            Catch ex As Exception
                If InTransaction Then CommandConnection.Transaction.Rollback()
                Throw ex

            Finally
                If InTransaction Then CommandConnection.Connection.Close()

            End Try

        End Sub

#End Region

#Region " Public GetList "

        ''' <summary>
        ''' Restituisce l'elenco dei Pagamenti filtrato.
        ''' </summary>
        Public Function GetListForCard(ByVal filter As SearchFilter, _
                               Optional ByVal CommandConnection As CommandConnection = Nothing) As Data.Payment.PaymentDataTable


            ' The read permission is checked before the connection is created.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Read)

            Dim InTransaction As Boolean = False

            Try
                If IsNothing(CommandConnection) Then
                    InTransaction = True
                    CommandConnection = New CommandConnection(Setting.Archive.StringConnection)
                End If

                ' Reuses the filter-based GetList on the same connection. The caller decides the
                ' card, dates and other filters through the filter.
                GetListForCard = GetList(filter, CommandConnection)

                'Imposta l'importo come negativo e come segno algebrico e non contabile.
                For Each dr As Data.Payment.PaymentRow In GetListForCard
                    With dr
                        ' Negates every row whatever its flow. For example, an import of 50
                        ' becomes -50. Only the returned in-memory table changes, and nothing here
                        ' writes the values back.
                        .Import = .Import * -1
                    End With
                Next

                ' The transaction opened for this read is committed and closed like the one used
                ' for a write.
                If InTransaction Then CommandConnection.Transaction.Commit()

            Catch ex As Exception
                If InTransaction Then CommandConnection.Transaction.Rollback()
                Throw ex

            Finally
                If InTransaction Then CommandConnection.Connection.Close()

            End Try

        End Function

        ''' <summary>
        ''' Restituisce l'elenco dei Pagamenti filtrato.
        ''' </summary>
        Public Function GetListForCash(ByVal filter As SearchFilter, _
                               Optional ByVal CommandConnection As CommandConnection = Nothing) As Data.Payment.PaymentDataTable


            ' Same read permission as the other list methods.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Read)

            Dim InTransaction As Boolean = False

            Try
                If IsNothing(CommandConnection) Then
                    InTransaction = True
                    CommandConnection = New CommandConnection(Setting.Archive.StringConnection)
                End If

                ' Starts empty, and the results of three queries are merged into it, one per
                ' payment type.
                GetListForCash = New Data.Payment.PaymentDataTable

                '' (2) Contanti
                filter.IdPaymentType = PaymentType.CASH
                ' Overwrites IdPaymentType on the caller's filter object. After this method
                ' returns, that filter still holds the last type used, DEPOSIT. The value is
                ' stored as text and read back by CLng in GetList.
                GetListForCash.Merge(GetList(filter, CommandConnection))

                '' (0) Assegno
                filter.IdPaymentType = PaymentType.CHECK
                ' Each pass keeps every other field the caller set, such as dates or bank, and
                ' changes only the payment type.
                GetListForCash.Merge(GetList(filter, CommandConnection))

                '' (5) Versamento
                filter.IdPaymentType = PaymentType.DEPOSIT
                ' The deposit pass is the last of the three, so DEPOSIT is the type left on the
                ' filter.
                GetListForCash.Merge(GetList(filter, CommandConnection))

                'Imposta gli importi prelievo come negativo e versamento come positivo
                For Each dr As Data.Payment.PaymentRow In GetListForCash
                    ' Only outgoing rows are negated. An In row of 200 stays 200, an Out row of 80
                    ' becomes -80, and the column then adds up to the net movement.
                    If (dr.IdFlow = Contability.Flow.Out) Then
                        With dr
                            .Import = .Import * -1
                        End With
                    End If
                Next

                If InTransaction Then CommandConnection.Transaction.Commit()

            Catch ex As Exception
                If InTransaction Then CommandConnection.Transaction.Rollback()
                Throw ex

            Finally
                If InTransaction Then CommandConnection.Connection.Close()

            End Try

        End Function

        ''' <summary>
        ''' Restituisce l'elenco dei Pagamenti filtrato.
        ''' </summary>
        Public Function GetListForBank(ByVal filter As SearchFilter, _
                               Optional ByVal CommandConnection As CommandConnection = Nothing) As Data.Payment.PaymentDataTable


            ' Same read permission as the other list methods.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Read)

            Dim InTransaction As Boolean = False

            Try
                If IsNothing(CommandConnection) Then
                    InTransaction = True
                    CommandConnection = New CommandConnection(Setting.Archive.StringConnection)
                End If

                'Rende obbigatorio il filtro banca.
                If filter.IdBank = String.Empty Then Throw New Exception("Inserire il filtro banca.")

                ' A bank filter is required and checked just above, inside the Try, so a missing
                ' bank still rolls back and closes the connection opened for this call.
                GetListForBank = GetList(filter, CommandConnection)

                'Imposta gli importi passivi come negativo e come segno algebrico e non contabile.
                For Each dr As Data.Payment.PaymentRow In GetListForBank
                    ' Same sign rule as GetListForCash: outgoing imports are negated so that
                    ' summing the column gives the bank's net movement.
                    If (dr.IdFlow = Contability.Flow.Out) Then
                        With dr
                            .Import = .Import * -1
                        End With
                    End If
                Next

                If InTransaction Then CommandConnection.Transaction.Commit()

            Catch ex As Exception
                If InTransaction Then CommandConnection.Transaction.Rollback()
                Throw ex

            Finally
                If InTransaction Then CommandConnection.Connection.Close()

            End Try

        End Function

        ''' <summary>
        ''' Restituisce l'elenco dei Pagamenti filtrato.
        ''' </summary>
        Public Function GetList(ByVal filter As SearchFilter, _
                                Optional ByVal CommandConnection As CommandConnection = Nothing) As Data.Payment.PaymentDataTable


            ' Builds a SQL condition from the filter and hands it to the Friend overload of
            ' GetList.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Read)

            Dim InTransaction As Boolean = False

            Try
                If IsNothing(CommandConnection) Then
                    InTransaction = True
                    CommandConnection = New CommandConnection(Setting.Archive.StringConnection)
                End If

                ' This table is used here only for its column captions, which give the database
                ' column names.
                Dim DT As New Data.Payment.PaymentDataTable


                '~~~~~~~~~ Costruisce la condizione di ricerca ~~~~~~~~~~
                Dim Condition As String = String.Empty

                ' Each non-empty field adds a clause followed by " AND ". CLng throws on text that
                ' is not a number, and the catch then rolls back and rethrows.
                If filter.IdDocument <> "" Then Condition &= DT.IdDocumentColumn.Caption & " = " & CLng(filter.IdDocument) & " AND "
                If filter.IdBank <> "" Then Condition &= DT.IdBankColumn.Caption & " = " & CLng(filter.IdBank) & " AND "
                If filter.IdCard <> "" Then Condition &= DT.IdCardColumn.Caption & " = " & CLng(filter.IdCard) & " AND "
                ' SearchFilter.New does not set IdPaymentType or IdFlow. VB string comparison
                ' treats Nothing as equal to "", so an unset field adds no clause.
                If filter.IdPaymentType <> "" Then Condition &= DT.IdPaymentTypeColumn.Caption & " = " & CLng(filter.IdPaymentType) & " AND "

                ' IdFlow "0" is treated like an empty value, so 0 never filters by flow. Both
                ' tests run because And does not short-circuit.
                If filter.IdFlow <> "" And filter.IdFlow <> 0 Then Condition &= DT.IdFlowColumn.Caption & "= " & CLng(filter.IdFlow) & " AND "

                ' Single quotes in the entity name are doubled, so the value stays inside its SQL
                ' string literal.
                If filter.EntityName <> "" Then Condition &= DT.EntityNameColumn.Caption & "= '" & Replace(filter.EntityName, "'", "''") & "' AND "
                ' SubEntityType -1, the default set by SearchFilter.New, means no filter. Any
                ' other value, including 0, adds a clause.
                If filter.SubEntityType > -1 Then Condition &= DT.SubEntityTypeColumn.Caption & "= " & filter.SubEntityType & " AND "

                ' The lower date bound is inclusive and is formatted for SQL by
                ' QueryFormat.DateTime.
                If filter.DatePaymentFrom <> String.Empty Then Condition &= DT.DatePaymentColumn.Caption & ">=" & QueryFormat.DateTime(filter.DatePaymentFrom) & " AND "
                ' The upper bound is inclusive too. With a date-only value, a payment that has a
                ' time later on that day falls outside the bound.
                If filter.DatePaymentTo <> String.Empty Then Condition &= DT.DatePaymentColumn.Caption & "<=" & QueryFormat.DateTime(filter.DatePaymentTo) & " AND "

                ' Removes the trailing " AND ", which is five characters. With bank "3" and flow
                ' "1", the text is "IdBank = 3 AND IdFlow= 1 AND ", and the result is " WHERE
                ' IdBank = 3 AND IdFlow= 1", using the column captions. With no filter set, the
                ' condition stays empty.
                If Condition.Length > 0 Then Condition = " WHERE " & Mid(Condition, 1, Condition.Length - 5)

                ' An empty condition selects every payment row.
                GetList = GetList(Condition, CommandConnection)

                If InTransaction Then CommandConnection.Transaction.Commit()

            Catch ex As Exception
                If InTransaction Then CommandConnection.Transaction.Rollback()
                Throw ex

            Finally
                If InTransaction Then CommandConnection.Connection.Close()

            End Try

        End Function

#End Region

#Region " Overload GetList "

        ''' <summary>
        ''' Runs a SELECT over the whole payment table with a caller-supplied condition. The
        ''' condition is inserted as it is, so it must be empty or begin with WHERE.
        ''' </summary>
        Friend Function GetList(ByVal Condition As String, _
                                Optional ByVal CommandConnection As CommandConnection = Nothing) As Data.Payment.PaymentDataTable

            ' Every public reader ends up here, so this read check runs again even when the caller
            ' already checked.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Read)

            Dim InTransaction As Boolean = False

            Try
                If IsNothing(CommandConnection) Then
                    InTransaction = True
                    CommandConnection = New CommandConnection(Setting.Archive.StringConnection)
                End If

                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Dim DT As New Data.Payment.PaymentDataTable

                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                'GET singolo
                Dim commandText As String = "SELECT * FROM " & DT.TableName

                ' Rows always come back ordered by payment date, whatever the condition. A
                ' condition must not contain its own ORDER BY.
                commandText &= " " & Condition & " ORDER BY " & DT.DatePaymentColumn.Caption

                ' cmdSelect fills the typed table with the query result, and that table becomes
                ' the return value.
                GetList = cmdSelect(DT, commandText, CommandConnection)

                If InTransaction Then CommandConnection.Transaction.Commit()

            Catch ex As Exception
                If InTransaction Then CommandConnection.Transaction.Rollback()
                Throw ex

            Finally
                If InTransaction Then CommandConnection.Connection.Close()

            End Try

        End Function

#End Region

#Region " GetSingle "


        Public Function GetSingle(ByVal Id As Long, _
                                  Optional ByVal CommandConnection As CommandConnection = Nothing) As Data.Payment.PaymentDataTable

            ' Returns a table with the matching row, or no rows if the Id does not exist. Callers
            ' in this module index Rows(0) directly, so they rely on the row being there.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Read)

            Dim InTransaction As Boolean = False

            Try
                If IsNothing(CommandConnection) Then
                    InTransaction = True
                    CommandConnection = New CommandConnection(Setting.Archive.StringConnection)
                End If

                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Dim DT As New Data.Payment.PaymentDataTable

                ' The Id column is qualified with the table name.
                Dim Condition As String = " WHERE " & DT.TableName & "." & DT.IdColumn.Caption & " = " & Id

                GetSingle = GetList(Condition, CommandConnection)

                If InTransaction Then CommandConnection.Transaction.Commit()

            Catch ex As Exception
                If InTransaction Then CommandConnection.Transaction.Rollback()
                Throw ex

            Finally
                If InTransaction Then CommandConnection.Connection.Close()

            End Try

        End Function

#End Region

#Region " Totals GetPreviousMonthBalance "

        ''' <summary>
        ''' Restituisce il saldo dell'ultimo mese nella banca specificata
        ''' </summary>
        ''' <param name="CurrentMonth">Mese corrente.</param>
        ''' <param name="CurrentYear">Anno corrente.</param>
        Public Function GetBankPreviousMonthBalance(ByVal IdBank As Integer, _
                                                    ByVal CurrentMonth As Short, _
                                                    ByVal CurrentYear As Short, _
                                                    Optional ByVal CommandConnection As CommandConnection = Nothing) As Double

            ' The same read permission as the list methods.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Read)

            Dim InTransaction As Boolean = False

            Try
                If IsNothing(CommandConnection) Then
                    InTransaction = True
                    CommandConnection = New CommandConnection(Setting.Archive.StringConnection)
                End If

                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~

                Dim PreviousBalance As Double = 0

                ' The balance counts everything dated strictly before the first day of the given
                ' month. A month outside 1 to 12 makes the DateTime constructor throw.
                Dim DateTimeChecker As DateTime = New DateTime(CurrentYear, CurrentMonth, 1)

                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                'GET saldo precedente
                Dim DT_PB As New Data.Payment.PaymentDataTable
                Dim commandText As String

                Dim DT_m As New DataTable
                ' Grouping by flow and bank, with HAVING limited to flow In and the chosen bank,
                ' leaves at most one row. Column 1 of that row is SumOfImport.
                commandText = "SELECT " & DT_PB.IdFlowColumn.Caption & ",SUM(" & DT_PB.ImportColumn.Caption & ") AS SumOfImport, " & DT_PB.IdBankColumn.Caption & " " _
                            & "FROM " & DT_PB.TableName _
                            & " WHERE " & DT_PB.DatePaymentColumn.Caption & "<" & QueryFormat.DateTime(DateTimeChecker) _
                            & " GROUP BY " & DT_PB.IdFlowColumn.Caption & "," & DT_PB.IdBankColumn.Caption & " " _
                            & "HAVING " & DT_PB.IdFlowColumn.Caption & "=" & Contability.Flow.In & " AND " & DT_PB.IdBankColumn.Caption & "=" & IdBank

                ' The untyped DataTable gets its columns from the query result.
                DT_m = cmdSelect(DT_m, commandText, CommandConnection)
                ' A missing row or a NULL sum adds nothing, so a bank with no earlier income
                ' contributes 0 here.
                If (DT_m.Rows.Count > 0 AndAlso Not IsDBNull(DT_m.Rows(0)(1))) Then PreviousBalance += DT_m.Rows(0)(1)

                'Prelievo
                commandText = "SELECT " & DT_PB.IdFlowColumn.Caption & ",SUM(" & DT_PB.ImportColumn.Caption & ") AS SumOfImport, " & DT_PB.IdBankColumn.Caption & " " _
                            & "FROM " & DT_PB.TableName _
                            & " WHERE " & DT_PB.DatePaymentColumn.Caption & "<" & QueryFormat.DateTime(DateTimeChecker) _
                            & " GROUP BY " & DT_PB.IdFlowColumn.Caption & "," & DT_PB.IdBankColumn.Caption & " " _
                            & "HAVING " & DT_PB.IdFlowColumn.Caption & "=" & Contability.Flow.Out & " AND " & DT_PB.IdBankColumn.Caption & "=" & IdBank
                ' A new table is used for the outgoing query, so columns from the first result are
                ' not reused.
                DT_m = New DataTable
                DT_m = cmdSelect(DT_m, commandText, CommandConnection)
                ' Outgoing imports are subtracted, because imports are stored without a sign and
                ' the direction comes from IdFlow.
                If (DT_m.Rows.Count > 0 AndAlso Not IsDBNull(DT_m.Rows(0)(1))) Then PreviousBalance -= DT_m.Rows(0)(1)

                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Dim Bank As Common_DataPLAN_BankDataTable = Common_DataPLAN_Bank.GetSingle(IdBank)
                ' The bank's opening balance is added when the bank exists. For example, in 1000,
                ' out 300 and an opening balance of 500 give 1200.
                If Bank.Rows.Count > 0 Then
                    ' The column is looked up by its caption in the bank table.
                    PreviousBalance += Bank.Rows(0).Item(Bank.PreviousBalanceColumn.Caption)
                End If


                ' The result is the bank balance just before the month starts, as the opening
                ' figure for that month's view.
                GetBankPreviousMonthBalance = PreviousBalance

                If InTransaction Then CommandConnection.Transaction.Commit()

            Catch ex As Exception
                If InTransaction Then CommandConnection.Transaction.Rollback()
                Throw ex

            Finally
                If InTransaction Then CommandConnection.Connection.Close()

            End Try

        End Function

        ''' <summary>
        ''' Restituisce il saldo dell'ultimo mese nella cassa specificata
        ''' </summary>
        ''' <param name="CurrentMonth">Mese corrente.</param>
        ''' <param name="CurrentYear">Anno corrente.</param>
        Public Function GetCashPreviousMonthBalance(ByVal CurrentMonth As Short, _
                                                    ByVal CurrentYear As Short, _
                                                    Optional ByVal CommandConnection As CommandConnection = Nothing) As Double

            ' The same read permission as the other balance and list methods.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Read)

            Dim InTransaction As Boolean = False

            Try
                If IsNothing(CommandConnection) Then
                    InTransaction = True
                    CommandConnection = New CommandConnection(Setting.Archive.StringConnection)
                End If

                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~

                Dim PreviousBalance As Double = 0
                ' As for banks, only payments dated before the first day of the given month count.
                Dim DateTimeChecker As DateTime = New DateTime(CurrentYear, CurrentMonth, 1)
                Dim commandText As String

                Dim DT_m As New DataTable
                Dim DT_PB As New Data.Payment.PaymentDataTable

                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                'GET saldo precedente
                'Entrate
                commandText = "SELECT " & DT_PB.IdFlowColumn.Caption & ",SUM(" & DT_PB.ImportColumn.Caption & ") AS SumOfImport, " & DT_PB.IdBankColumn.Caption & " " _
                            & "FROM " & DT_PB.TableName _
                            & " WHERE " & DT_PB.DatePaymentColumn.Caption & "<" & QueryFormat.DateTime(DateTimeChecker) & " AND (" & DT_PB.IdPaymentTypeColumn.Caption & "=" & PaymentType.CASH & " OR " & DT_PB.IdPaymentTypeColumn.Caption & "=" & PaymentType.CHECK & ")" _
                            & " GROUP BY " & DT_PB.IdFlowColumn.Caption & "," & DT_PB.IdBankColumn.Caption & " " _
                            & "HAVING " & DT_PB.IdFlowColumn.Caption & "=" & Contability.Flow.In
                ' Cash here means CASH and CHECK rows on any bank. Because the query still groups
                ' by bank, it can return several rows.
                DT_m = cmdSelect(DT_m, commandText, CommandConnection)
                ' One row per bank: every one counts.
                For Each r As DataRow In DT_m.Rows
                    If Not IsDBNull(r(1)) Then PreviousBalance += r(1)
                Next


                'Uscite
                commandText = "SELECT " & DT_PB.IdFlowColumn.Caption & ",SUM(" & DT_PB.ImportColumn.Caption & ") AS SumOfImport, " & DT_PB.IdBankColumn.Caption & " " _
                            & "FROM " & DT_PB.TableName _
                            & " WHERE " & DT_PB.DatePaymentColumn.Caption & "<" & QueryFormat.DateTime(DateTimeChecker) & " AND (" & DT_PB.IdPaymentTypeColumn.Caption & "=" & PaymentType.CASH & " OR " & DT_PB.IdPaymentTypeColumn.Caption & "=" & PaymentType.CHECK & ")" _
                            & " GROUP BY " & DT_PB.IdFlowColumn.Caption & "," & DT_PB.IdBankColumn.Caption & " " _
                            & "HAVING " & DT_PB.IdFlowColumn.Caption & "=" & Contability.Flow.Out
                DT_m = New DataTable
                DT_m = cmdSelect(DT_m, commandText, CommandConnection)
                ' Outgoing cash and check totals, one per bank, are each subtracted.
                For Each r As DataRow In DT_m.Rows
                    If Not IsDBNull(r(1)) Then PreviousBalance -= r(1)
                Next

                ' The cash opening balance comes from the application settings rather than from a
                ' bank row. For example, in 400, out 150 and an opening of 100 give 350.
                PreviousBalance += Setting.Settings.CashPreviousBalance
                GetCashPreviousMonthBalance = PreviousBalance

                If InTransaction Then CommandConnection.Transaction.Commit()

            Catch ex As Exception
                If InTransaction Then CommandConnection.Transaction.Rollback()
                Throw ex

            Finally
                If InTransaction Then CommandConnection.Connection.Close()

            End Try

        End Function

#End Region

#Region " Show "

        ''' <param name="ForceInsert">Forza inserimento automatico senza controlli di quadratura.</param>
        Friend Function ShowEntity(ByVal idDocument As Integer, _
                                   ByVal IdFlow As Contability.Flow, _
                                   ByVal EntityName As String, _
                                   ByVal EntityDescription As String, _
                                   ByVal SubEntityType As Integer, _
                                   ByVal SubEntityDescription As String, _
                                   ByVal EntityInfo As String, _
                                   ByVal Import As Double, _
                                   ByVal ForceInsert As Boolean) As DialogResult

            ' Opens the single-payment form for one document, flow and amount. When ForceInsert is
            ' set, the form is told to insert without its balance checks.
            Dim frm As New Forms.Payment.frmPayment_Single(idDocument, _
                                                           IdFlow, _
                                                           EntityName, _
                                                           EntityDescription, _
                                                           SubEntityType, _
                                                           SubEntityDescription, _
                                                           EntityInfo, _
                                                           Import, _
                                                           ForceInsert)


            ' ShowDialog blocks until the form closes, and its DialogResult is returned to the
            ' caller.
            ShowEntity = frm.ShowDialog
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            frm.Dispose()
            frm = Nothing

        End Function

        ''' <summary>
        ''' Opens the card movements form for the given card, month and year, and returns how it was
        ''' closed.
        ''' </summary>
        Friend Function ShowEntityCard(ByVal IdCard As Integer, ByVal Month As Short, ByVal Year As Short) As DialogResult

            Dim frm As New Forms.PaymentCard.frmPaymentCard(IdCard, Month, Year)

            ShowEntityCard = frm.ShowDialog
            frm.Dispose()
            frm = Nothing

        End Function

        ''' <summary>
        ''' Opens the bank movements form for the given bank, month and year. That view can rely on
        ''' GetListForBank and GetBankPreviousMonthBalance.
        ''' </summary>
        Friend Function ShowEntityBank(ByVal IdBank As Integer, ByVal Month As Short, ByVal Year As Short) As DialogResult

            Dim frm As New Forms.PaymentBank.frmPaymentBank(IdBank, Month, Year)

            ShowEntityBank = frm.ShowDialog
            frm.Dispose()
            frm = Nothing

        End Function

        ''' <summary>
        ''' Opens the cash movements form for a month and year. No bank is chosen, matching the
        ''' bank-independent cash balance.
        ''' </summary>
        Friend Function ShowEntityCash(ByVal Month As Short, ByVal Year As Short) As DialogResult

            Dim frm As New Forms.PaymentCash.frmPaymentCash(Month, Year, 0)

            ShowEntityCash = frm.ShowDialog
            frm.Dispose()
            frm = Nothing

        End Function

#End Region

#Region " Parserizzazione 'Condition' "

        ''' <summary>
        ''' Holds search criteria for GetList. An empty string, or -1 for SubEntityType, means the
        ''' criterion is ignored.
        ''' </summary>
        Public Class SearchFilter

            ''' <summary>
            ''' Ids and dates are kept as text so that empty can mean "no filter". GetList converts
            ''' ids with CLng and dates with QueryFormat.DateTime.
            ''' </summary>
            Public IdDocument, IdBank, IdCard, DatePaymentFrom, DatePaymentTo, IdFlow, IdPaymentType As String
            Public EntityName As String
            Public SubEntityType As Integer

            ''' <summary>
            ''' IdFlow and IdPaymentType are not set here and stay Nothing. GetList treats that the
            ''' same as an empty string.
            ''' </summary>
            Public Sub New()
                Me.IdDocument = String.Empty
                Me.IdBank = String.Empty
                Me.IdCard = String.Empty
                Me.DatePaymentFrom = String.Empty
                Me.DatePaymentTo = String.Empty
                Me.EntityName = String.Empty
                ' -1 is the "no filter" value for SubEntityType, because 0 may be a real
                ' sub-entity type.
                Me.SubEntityType = -1
            End Sub

        End Class

#End Region

#Region " Enumeration "

        ''' <summary>
        ''' These numbers are stored in the IdPaymentType column and written into SQL text
        ''' throughout this module, so changing a value changes which stored rows match.
        ''' </summary>
        Public Enum PaymentType
            CHECK = 0
            TRANSFER = 1
            CASH = 2
            BANCOMAT = 3
            CARD = 4
            'Deposit 
            DEPOSIT = 5
            'Prelievo
            LEVY = 6
            'Emission AB
            EMISSION = 7
            'Addebiti su C.C.
            DEBIT = 8

            'Giroconto
            GIRO = 9

        End Enum

        ''' <summary>
        ''' Selects which payment types GetPaymentType offers: all of them, those for incoming or
        ''' outgoing document payments, or those for bank or cash movements.
        ''' </summary>
        Public Enum PaymentProfileType

            ALL
            [IN]
            OUT
            BANK
            CASH

        End Enum

        ''' <summary>
        ''' Returns the Italian display label for a payment type. A value outside the enum falls to
        ''' the Case Else label.
        ''' </summary>
        Public Function GetPaymentTypeString(ByVal IdPaymentType As PaymentType) As String
            Select Case IdPaymentType

                Case PaymentType.CHECK
                    Return "Assegno"
                Case PaymentType.TRANSFER
                    Return "Bonifico"
                Case PaymentType.CASH
                    Return "Contante"
                Case PaymentType.BANCOMAT
                    Return "Bancomat"
                Case PaymentType.CARD
                    Return "Carta di credito"
                Case PaymentType.DEBIT
                    Return "Addebito su C.C."
                Case PaymentType.DEPOSIT
                    Return "Versamento"
                Case PaymentType.EMISSION
                    Return "Emissione A/B"
                Case PaymentType.GIRO
                    Return "Giroconto"
                Case PaymentType.LEVY
                    Return "Prelievo"

                Case Else
                    Return "Errore, non presente"
            End Select
        End Function

        ''' <summary>
        ''' Builds a table of Id and label rows for the payment types allowed by the chosen profile.
        ''' For example, CASH gives (0, "Assegno") and (2, "Contante").
        ''' </summary>
        Public Function GetPaymentType(ByVal profile As PaymentProfileType) As Data.Payment.PaymentTypeDataTable

            GetPaymentType = New Data.Payment.PaymentTypeDataTable
            ' Enum.GetValues returns the members in ascending value order, so the rows come out
            ' sorted by Id.
            For Each val As PaymentType In [Enum].GetValues(GetType(PaymentType))

                Dim isOK As Boolean = False

                Select Case profile

                    ' The bank profile takes the six types that move money on a bank account, GIRO
                    ' among them. CASH and CHECK are left out.
                    Case PaymentProfileType.BANK

                        Select Case val
                            Case Payment.PaymentType.TRANSFER, Payment.PaymentType.DEPOSIT, Payment.PaymentType.LEVY, Payment.PaymentType.EMISSION, Payment.PaymentType.DEBIT, Payment.PaymentType.GIRO
                                isOK = True
                        End Select

                    ' The cash profile uses the same two types that GetCashPreviousMonthBalance
                    ' adds up.
                    Case PaymentProfileType.CASH

                        Select Case val
                            Case Payment.PaymentType.CASH, Payment.PaymentType.CHECK
                                isOK = True
                        End Select

                    ' Incoming payments allow card, cash, check and transfer.
                    Case PaymentProfileType.IN

                        Select Case val

                            Case PaymentType.CARD, PaymentType.CASH, PaymentType.CHECK, PaymentType.TRANSFER
                                isOK = True

                        End Select

                    ' Outgoing payments also allow bancomat and emission but not check.
                    Case PaymentProfileType.OUT
                        Select Case val

                            Case PaymentType.CARD, PaymentType.CASH, PaymentType.BANCOMAT, PaymentType.EMISSION, PaymentType.TRANSFER
                                isOK = True

                        End Select


                    ' ALL accepts every member, including DEPOSIT, LEVY, DEBIT and GIRO, which no
                    ' other profile offers together.
                    Case PaymentProfileType.ALL
                        isOK = True

                End Select

                ' The row Id is the numeric enum value, the same number stored in IdPaymentType.
                If isOK Then
                    Dim dr As Data.Payment.PaymentTypeRow = GetPaymentType.NewRow
                    dr.Id = val
                    dr.Name = GetPaymentTypeString(val)
                    GetPaymentType.Rows.Add(dr)
                End If

            Next

        End Function

#End Region

#Region " Report "

        ''' <summary>
        ''' Restituisce l'elenco dei movimenti di pagamento per la prima nota.
        ''' </summary>
        ''' <param name="filter"></param>
        Public Function GetFirstNote(ByVal filter As DataPLAN_SDK.Rules.Common.Contability.SearchFilter) As DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable

            ' Builds the first-note report by running a set of SELECTs over payments and merging
            ' their rows into one table. Each SELECT puts the import into the report column for
            ' its type of movement.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Read)

            ' Always opens its own connection, so this report cannot join a caller's transaction.
            Dim cmd As New CommandConnection(Setting.Archive.StringConnection)
            Try
                Dim cmdText As String = String.Empty
                Dim DT As New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                '-- Filtra sui pagamenti e NON sulle date delle fatture
                Dim DT_R As New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                ' Used only for table and column names while building the queries.
                Dim DT_Payment As New Data.Payment.PaymentDataTable

                '~~~~~~~~~~~~~~~~~~~~~~~ OUT CASH ~~~~~~~~~~~~~~~~~~~~~~~
                Dim fromToCondition As String = String.Empty

                ' Flow.All takes both flows. The date bounds below are applied to the payment
                ' date. Each part of fromToCondition begins with " AND " so it can follow any of
                ' the fixed WHERE clauses.
                If filter.IdFlow <> Contability.Flow.All Then
                    ' This clause is appended to every query. Queries with a fixed opposite flow
                    ' then match nothing: filtering on Out empties every section that requires
                    ' Flow.In.
                    fromToCondition &= " AND " & DT_Payment.IdFlowColumn.Caption & "=" & filter.IdFlow
                End If

                If filter.DocumentDateFrom <> String.Empty Then
                    ' The From and To dates in the filter are both inclusive.
                    fromToCondition &= " AND " & DT_Payment.DatePaymentColumn.Caption & ">=" & QueryFormat.DateTime(filter.DocumentDateFrom)
                End If

                If filter.DocumentDateTo <> String.Empty Then
                    fromToCondition &= " AND " & DT_Payment.DatePaymentColumn.Caption & "<=" & QueryFormat.DateTime(filter.DocumentDateTo)
                End If

                ' Outgoing document payments made by emission, transfer or bancomat go into the
                ' OutCashOut column. Entity name, description and sub-entity type are constants
                ' that identify these rows as Payment records.
                cmdText = "SELECT " & DT_Payment.TableName & "." & DT_Payment.IdColumn.Caption & ", " & DT_Payment.DatePaymentColumn.Caption & " AS " & DT.DocumentDateColumn.Caption & ", " & DT_Payment.IdFlowColumn.Caption & ", " & DT_Payment.DescriptionColumn.Caption _
                        & " AS " & DT.EntityInfoColumn.Caption & ", " _
                        & "'" & Setting.Common.EntityName & "' AS " & DT_Payment.EntityNameColumn.Caption & ", " _
                        & "'" & Setting.Common.EntityDescription & "' AS " & DT_Payment.EntityDescriptionColumn.Caption & ", " _
                        & Document.SubEntityType.Payment & " AS " & DT_Payment.SubEntityTypeColumn.Caption & ", " _
                        & "'" & Document.GetSubEntityTypeString(Document.SubEntityType.Payment) & "' AS " & DT_Payment.SubEntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.ImportColumn.Caption & " AS " & DT.OutCashOutColumn.Caption _
                        & " FROM " & DT_Payment.TableName _
                        & " WHERE " & "(" & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.EMISSION & " OR " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.TRANSFER & " OR " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.BANCOMAT & ")" _
                        & " AND " & DT_Payment.IdDocumentColumn.Caption & ">0" _
                        & " AND " & DT_Payment.IdFlowColumn.Caption & "=" & Contability.Flow.Out _
                        & " " & fromToCondition _
                        & " ORDER By " & DT_Payment.DatePaymentColumn.Caption
                ' Each query fills a new table, which is tagged with an icon through FillImage and
                ' then merged into DT.
                DT_R = New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                DT_R = cmdSelect(DT_R, cmdText, cmd)
                Utility.FillImage(DT_R, DT_R.ImageColumn.Caption, My.Resources.money)
                DT.Merge(DT_R)

                ' Outgoing cash payments linked to a document go into the OutCash column.
                cmdText = "SELECT " & DT_Payment.TableName & "." & DT_Payment.IdColumn.Caption & ", " & DT_Payment.DatePaymentColumn.Caption & " AS " & DT.DocumentDateColumn.Caption & ", " & DT_Payment.IdFlowColumn.Caption & ", " & DT_Payment.DescriptionColumn.Caption _
                        & " AS " & DT.EntityInfoColumn.Caption & ", " _
                        & "'" & Setting.Common.EntityName & "' AS " & DT_Payment.EntityNameColumn.Caption & ", " _
                        & "'" & Setting.Common.EntityDescription & "' AS " & DT_Payment.EntityDescriptionColumn.Caption & ", " _
                        & Document.SubEntityType.Payment & " AS " & DT_Payment.SubEntityTypeColumn.Caption & ", " _
                        & "'" & Document.GetSubEntityTypeString(Document.SubEntityType.Payment) & "' AS " & DT_Payment.SubEntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.ImportColumn.Caption & " AS " & DT.OutCashColumn.Caption _
                        & " FROM " & DT_Payment.TableName _
                        & " WHERE " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.CASH _
                        & " AND " & DT_Payment.IdDocumentColumn.Caption & ">0" _
                        & " AND " & DT_Payment.IdFlowColumn.Caption & "=" & Contability.Flow.Out _
                        & " " & fromToCondition _
                        & " ORDER By " & DT_Payment.DatePaymentColumn.Caption
                DT_R = New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                DT_R = cmdSelect(DT_R, cmdText, cmd)
                Utility.FillImage(DT_R, DT_R.ImageColumn.Caption, My.Resources.money)
                DT.Merge(DT_R)

                ' Outgoing card payments linked to a document go into the OutCard column.
                cmdText = "SELECT " & DT_Payment.TableName & "." & DT_Payment.IdColumn.Caption & ", " & DT_Payment.DatePaymentColumn.Caption & " AS " & DT.DocumentDateColumn.Caption & ", " & DT_Payment.IdFlowColumn.Caption & ", " & DT_Payment.DescriptionColumn.Caption _
                        & " AS " & DT.EntityInfoColumn.Caption & ", " _
                        & "'" & Setting.Common.EntityName & "' AS " & DT_Payment.EntityNameColumn.Caption & ", " _
                        & "'" & Setting.Common.EntityDescription & "' AS " & DT_Payment.EntityDescriptionColumn.Caption & ", " _
                        & Document.SubEntityType.Payment & " AS " & DT_Payment.SubEntityTypeColumn.Caption & ", " _
                        & "'" & Document.GetSubEntityTypeString(Document.SubEntityType.Payment) & "' AS " & DT_Payment.SubEntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.ImportColumn.Caption & " AS " & DT.OutCardColumn.Caption _
                        & " FROM " & DT_Payment.TableName _
                        & " WHERE " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.CARD _
                        & " AND " & DT_Payment.IdDocumentColumn.Caption & ">0" _
                        & " AND " & DT_Payment.IdFlowColumn.Caption & "=" & Contability.Flow.Out _
                        & " " & fromToCondition _
                        & " ORDER By " & DT_Payment.DatePaymentColumn.Caption
                DT_R = New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                DT_R = cmdSelect(DT_R, cmdText, cmd)
                Utility.FillImage(DT_R, DT_R.ImageColumn.Caption, My.Resources.money)
                DT.Merge(DT_R)

                '~~~~~~~~~~~~~~~~~~~~~~~ IN CASH ~~~~~~~~~~~~~~~~~~~~~~~

                cmdText = "SELECT " & DT_Payment.TableName & "." & DT_Payment.IdColumn.Caption & ", " & DT_Payment.DatePaymentColumn.Caption & " AS " & DT.DocumentDateColumn.Caption & ", " & DT_Payment.IdFlowColumn.Caption & ", " & DT_Payment.DescriptionColumn.Caption _
                        & " AS " & DT.EntityInfoColumn.Caption & ", " _
                        & "'" & Setting.Common.EntityName & "' AS " & DT_Payment.EntityNameColumn.Caption & ", " _
                        & "'" & Setting.Common.EntityDescription & "' AS " & DT_Payment.EntityDescriptionColumn.Caption & ", " _
                        & Document.SubEntityType.Payment & " AS " & DT_Payment.SubEntityTypeColumn.Caption & ", " _
                        & "'" & Document.GetSubEntityTypeString(Document.SubEntityType.Payment) & "' AS " & DT_Payment.SubEntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.ImportColumn.Caption & " AS " & DT.InCashOutColumn.Caption _
                        & " FROM " & DT_Payment.TableName _
                        & " WHERE (" & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.TRANSFER & " OR " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.CARD & ")" _
                        & " AND " & DT_Payment.IdDocumentColumn.Caption & ">0" _
                        & " AND " & DT_Payment.IdFlowColumn.Caption & "=" & Contability.Flow.In _
                        & " " & fromToCondition _
                        & " ORDER By " & DT_Payment.DatePaymentColumn.Caption
                ' Incoming document payments by transfer or card go into the InCashOut column.
                DT_R = New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                DT_R = cmdSelect(DT_R, cmdText, cmd)
                Utility.FillImage(DT_R, DT_R.ImageColumn.Caption, My.Resources.money)
                DT.Merge(DT_R)

                ' Incoming document payments by check or cash go into the InCash column.
                cmdText = "SELECT " & DT_Payment.TableName & "." & DT_Payment.IdColumn.Caption & ", " & DT_Payment.DatePaymentColumn.Caption & " AS " & DT.DocumentDateColumn.Caption & ", " & DT_Payment.IdFlowColumn.Caption & ", " & DT_Payment.DescriptionColumn.Caption _
                        & " AS " & DT.EntityInfoColumn.Caption & ", " _
                        & "'" & Setting.Common.EntityName & "' AS " & DT_Payment.EntityNameColumn.Caption & ", " _
                        & "'" & Setting.Common.EntityDescription & "' AS " & DT_Payment.EntityDescriptionColumn.Caption & ", " _
                        & Document.SubEntityType.Payment & " AS " & DT_Payment.SubEntityTypeColumn.Caption & ", " _
                        & "'" & Document.GetSubEntityTypeString(Document.SubEntityType.Payment) & "' AS " & DT_Payment.SubEntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.ImportColumn.Caption & " AS " & DT.InCashColumn.Caption _
                        & " FROM " & DT_Payment.TableName _
                        & " WHERE " & "(" & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.CHECK & " OR " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.CASH & ")" _
                        & " AND " & DT_Payment.IdDocumentColumn.Caption & ">0" _
                        & " AND " & DT_Payment.IdFlowColumn.Caption & "=" & Contability.Flow.In _
                        & " " & fromToCondition _
                        & " ORDER By " & DT_Payment.DatePaymentColumn.Caption
                DT_R = New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                DT_R = cmdSelect(DT_R, cmdText, cmd)
                Utility.FillImage(DT_R, DT_R.ImageColumn.Caption, My.Resources.money)
                DT.Merge(DT_R)

                '~~~~~~~~~~~~~~~~~~~~~~~ OUT CREDIT (Payment.IdPaymentType=4) ~~~~~~~~~~~~~~~~~~~~~~~
                cmdText = "SELECT " & DT_Payment.TableName & "." & DT_Payment.IdColumn.Caption & ", " & DT_Payment.DatePaymentColumn.Caption & " AS " & DT.DocumentDateColumn.Caption & ", " & DT_Payment.IdFlowColumn.Caption & ", " & DT_Payment.DescriptionColumn.Caption _
                        & " AS " & DT.EntityInfoColumn.Caption & ", " _
                        & "'" & Setting.Common.EntityName & "' AS " & DT_Payment.EntityNameColumn.Caption & ", " _
                        & "'" & Setting.Common.EntityDescription & "' AS " & DT_Payment.EntityDescriptionColumn.Caption & ", " _
                        & Document.SubEntityType.PaymentCard & " AS " & DT_Payment.SubEntityTypeColumn.Caption & ", " _
                        & "'" & Document.GetSubEntityTypeString(Document.SubEntityType.PaymentCard) & "' AS " & DT_Payment.SubEntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.ImportColumn.Caption & " AS " & DT.OutCardColumn.Caption _
                        & " FROM " & DT_Payment.TableName _
                        & " WHERE " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & Payment.PaymentType.CARD _
                        & " AND " & DT_Payment.IdCardColumn.Caption & ">0" _
                        & " AND " & DT_Payment.IdDocumentColumn.Caption & "=0 " _
                        & " " & fromToCondition _
                        & " ORDER By " & DT_Payment.DatePaymentColumn.Caption
                ' Card movements with no document but with a card are labelled with the
                ' PaymentCard sub-entity and the card icon. No flow is fixed here, so both flows
                ' land in OutCard unless the filter sets one.
                DT_R = New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                DT_R = cmdSelect(DT_R, cmdText, cmd)
                Utility.FillImage(DT_R, DT_R.ImageColumn.Caption, My.Resources.paymentCard)
                DT.Merge(DT_R)

                '~~~~~~~~~~~~~~~~~~~~~~~ IN CASHIER ~~~~~~~~~~~~~~~~~~~~~~~ 

                cmdText = "SELECT " & DT_Payment.TableName & "." & DT_Payment.IdColumn.Caption & ", " & DT_Payment.DatePaymentColumn.Caption & " AS " & DT.DocumentDateColumn.Caption & ", " & DT_Payment.IdFlowColumn.Caption & ", " & DT_Payment.DescriptionColumn.Caption _
                        & " AS " & DT.EntityInfoColumn.Caption & ", " _
                        & DT_Payment.EntityNameColumn.Caption & ", " _
                        & DT_Payment.EntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.SubEntityTypeColumn.Caption & ", " _
                        & DT_Payment.SubEntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.ImportColumn.Caption & " AS " & DT.InCashColumn.Caption _
                        & " FROM " & DT_Payment.TableName _
                        & " WHERE (" & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.CHECK & " OR " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.CASH & ")" _
                        & " AND " & DT_Payment.IdBankColumn.Caption & "=0 AND " & DT_Payment.IdDocumentColumn.Caption & "=0 AND " & DT_Payment.IdFlowColumn.Caption & "=" & Contability.Flow.In _
                        & " " & fromToCondition _
                        & " ORDER By " & DT_Payment.DatePaymentColumn.Caption
                ' Incoming check or cash rows with neither bank nor document take their entity
                ' columns from the stored row rather than from constants. They go into InCash with
                ' the cash register icon.
                DT_R = New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                DT_R = cmdSelect(DT_R, cmdText, cmd)
                Utility.FillImage(DT_R, DT_R.ImageColumn.Caption, My.Resources.cash_register)
                DT.Merge(DT_R)
                '~~~~~~~~~~~~~~~~~~~~~~~ OUT CASHIER~~~~~~~~~~~~~~~~~~~~~~~

                cmdText = "SELECT " & DT_Payment.TableName & "." & DT_Payment.IdColumn.Caption & ", " & DT_Payment.DatePaymentColumn.Caption & " AS " & DT.DocumentDateColumn.Caption & ", " & DT_Payment.IdFlowColumn.Caption & ", " & DT_Payment.DescriptionColumn.Caption _
                        & " AS " & DT.EntityInfoColumn.Caption & ", " _
                        & DT_Payment.EntityNameColumn.Caption & ", " _
                        & DT_Payment.EntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.SubEntityTypeColumn.Caption & ", " _
                        & DT_Payment.SubEntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.ImportColumn.Caption & " AS " & DT.OutCashColumn.Caption _
                        & " FROM " & DT_Payment.TableName _
                        & " WHERE " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.CASH _
                        & " AND " & DT_Payment.IdBankColumn.Caption & "=0 AND " & DT_Payment.IdDocumentColumn.Caption & "=0 AND " & DT_Payment.IdFlowColumn.Caption & "=" & Contability.Flow.Out _
                        & " " & fromToCondition _
                        & " ORDER By " & DT_Payment.DatePaymentColumn.Caption
                ' Outgoing cash with neither bank nor document goes into OutCash, with entity data
                ' from the stored row.
                DT_R = New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                DT_R = cmdSelect(DT_R, cmdText, cmd)
                Utility.FillImage(DT_R, DT_R.ImageColumn.Caption, My.Resources.cash_register)
                DT.Merge(DT_R)

                ' Deposits with no document and flow In go into OutCash under the PaymentCash
                ' sub-entity. No bank is required here.
                cmdText = "SELECT " & DT_Payment.TableName & "." & DT_Payment.IdColumn.Caption & ", " & DT_Payment.DatePaymentColumn.Caption & " AS " & DT.DocumentDateColumn.Caption & ", " & DT_Payment.IdFlowColumn.Caption & ", " & DT_Payment.DescriptionColumn.Caption _
                        & " AS " & DT.EntityInfoColumn.Caption & ", " _
                        & DT_Payment.EntityNameColumn.Caption & ", " _
                        & DT_Payment.EntityDescriptionColumn.Caption & ", " _
                        & Document.SubEntityType.PaymentCash & " AS " & DT_Payment.SubEntityTypeColumn.Caption & ", " _
                        & "'" & Document.GetSubEntityTypeString(Document.SubEntityType.PaymentCash) & "' AS " & DT_Payment.SubEntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.ImportColumn.Caption & " AS " & DT.OutCashColumn.Caption _
                        & " FROM " & DT_Payment.TableName _
                        & " WHERE " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.DEPOSIT _
                        & " AND " & DT_Payment.IdDocumentColumn.Caption & "=0 AND " & DT_Payment.IdFlowColumn.Caption & "=" & Contability.Flow.In _
                        & " " & fromToCondition _
                        & " ORDER By " & DT_Payment.DatePaymentColumn.Caption
                ' A deposit on a bank with flow In matches both this query and the next one, so it
                ' appears twice: once in OutCash and once in InCashOut.
                DT_R = New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                DT_R = cmdSelect(DT_R, cmdText, cmd)
                Utility.FillImage(DT_R, DT_R.ImageColumn.Caption, My.Resources.cash_register)
                DT.Merge(DT_R)

                ' Deposits on a bank with no document go into InCashOut, whatever their flow.
                ' fromToCondition begins with " AND ", so no separator is needed after "=0 ".
                cmdText = "SELECT " & DT_Payment.TableName & "." & DT_Payment.IdColumn.Caption & ", " & DT_Payment.DatePaymentColumn.Caption & " AS " & DT.DocumentDateColumn.Caption & ", " & DT_Payment.IdFlowColumn.Caption & ", " & DT_Payment.DescriptionColumn.Caption _
                        & " AS " & DT.EntityInfoColumn.Caption & ", " _
                        & DT_Payment.EntityNameColumn.Caption & ", " _
                        & DT_Payment.EntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.SubEntityTypeColumn.Caption & ", " _
                        & DT_Payment.SubEntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.ImportColumn.Caption & " AS " & DT.InCashOutColumn.Caption _
                        & " FROM " & DT_Payment.TableName _
                        & " WHERE " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.DEPOSIT _
                        & " AND " & DT_Payment.IdBankColumn.Caption & ">0 AND " & DT_Payment.IdDocumentColumn.Caption & "=0 " _
                        & fromToCondition _
                        & " ORDER By " & DT_Payment.DatePaymentColumn.Caption
                DT_R = New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                DT_R = cmdSelect(DT_R, cmdText, cmd)
                Utility.FillImage(DT_R, DT_R.ImageColumn.Caption, My.Resources.euro)
                DT.Merge(DT_R)

                ' The second half of a giroconto, the one with IdPayment above 0, goes into
                ' InCashOut as the incoming side.
                cmdText = "SELECT " & DT_Payment.TableName & "." & DT_Payment.IdColumn.Caption & ", " & DT_Payment.DatePaymentColumn.Caption & " AS " & DT.DocumentDateColumn.Caption & ", " & DT_Payment.IdFlowColumn.Caption & ", " & DT_Payment.DescriptionColumn.Caption _
                        & " AS " & DT.EntityInfoColumn.Caption & ", " _
                        & DT_Payment.EntityNameColumn.Caption & ", " _
                        & DT_Payment.EntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.SubEntityTypeColumn.Caption & ", " _
                        & DT_Payment.SubEntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.ImportColumn.Caption & " AS " & DT.InCashOutColumn.Caption _
                        & " FROM " & DT_Payment.TableName _
                        & " WHERE " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.GIRO _
                        & " AND " & DT_Payment.IdBankColumn.Caption & ">0 AND " & DT_Payment.IdDocumentColumn.Caption & "=0 AND " & DT_Payment.IdPaymentColumn.Caption & ">0 " _
                        & fromToCondition _
                        & " ORDER By " & DT_Payment.DatePaymentColumn.Caption
                DT_R = New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                DT_R = cmdSelect(DT_R, cmdText, cmd)
                Utility.FillImage(DT_R, DT_R.ImageColumn.Caption, My.Resources.euro)
                DT.Merge(DT_R)


                ' Bank operations with no document and IdPayment 0 go into OutCashOut. This
                ' includes the first half of a giroconto and, since no flow is fixed, incoming
                ' rows of these types too.
                cmdText = "SELECT " & DT_Payment.TableName & "." & DT_Payment.IdColumn.Caption & ", " & DT_Payment.DatePaymentColumn.Caption & " AS " & DT.DocumentDateColumn.Caption & ", " & DT_Payment.IdFlowColumn.Caption & ", " & DT_Payment.DescriptionColumn.Caption _
                        & " AS " & DT.EntityInfoColumn.Caption & ", " _
                        & DT_Payment.EntityNameColumn.Caption & ", " _
                        & DT_Payment.EntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.SubEntityTypeColumn.Caption & ", " _
                        & DT_Payment.SubEntityDescriptionColumn.Caption & ", " _
                        & DT_Payment.ImportColumn.Caption & " AS " & DT.OutCashOutColumn.Caption _
                        & " FROM " & DT_Payment.TableName _
                        & " WHERE " & "(" & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.LEVY _
                        & " OR " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.BANCOMAT _
                        & " OR " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.EMISSION _
                        & " OR " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.DEBIT _
                        & " OR " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.GIRO _
                        & " OR " & DT_Payment.IdPaymentTypeColumn.Caption & "=" & PaymentType.TRANSFER & ")" _
                        & " AND " & DT_Payment.IdBankColumn.Caption & ">0 AND " & DT_Payment.IdDocumentColumn.Caption & "=0 AND " & DT_Payment.IdPaymentColumn.Caption & "=0 " _
                        & fromToCondition _
                        & " ORDER By " & DT_Payment.DatePaymentColumn.Caption
                DT_R = New DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable
                DT_R = cmdSelect(DT_R, cmdText, cmd)
                Utility.FillImage(DT_R, DT_R.ImageColumn.Caption, My.Resources.euro)
                DT.Merge(DT_R)

                ' The sections are merged in the order of the queries above. Each query sorts only
                ' its own rows by payment date.
                GetFirstNote = DT

                ' The connection always belongs to this method, so it always commits, rolls back
                ' and closes without checking InTransaction.
                cmd.Transaction.Commit()

            Catch ex As Exception
                cmd.Transaction.Rollback()
                Throw ex

            Finally
                ' Closes the connection whether the report succeeded or failed.
                cmd.Connection.Close()

            End Try

        End Function

#End Region

#Region " Correlation "

        ''' <summary>
        ''' Restituisce il valore del totale dei pagamenti da specificato IdDocument
        ''' </summary>
        ''' <param name="IdDocument">IdDocument</param>
        Friend Function GetFromDocument(ByVal IdDocument As Integer, ByVal EntityName As String, ByVal SubEntityType As Short, Optional ByVal CommandConnection As CommandConnection = Nothing) As Double

            ' The same read permission as the list methods.
            Security.HavePermission(Setting.Common.EntityName, PermitionType.Read)

            Dim InTransaction As Boolean = False

            Try
                If IsNothing(CommandConnection) Then
                    InTransaction = True
                    CommandConnection = New CommandConnection(Setting.Archive.StringConnection)
                End If

                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                'GET singolo

                Dim DT As New Data.Payment.PaymentDataTable

                ' Document, entity name and sub-entity type together identify the document.
                ' Passing IdDocument 0 still filters, on IdDocument = 0, because "0" is not an
                ' empty string.
                Dim filter As New SearchFilter
                filter.IdDocument = IdDocument
                filter.EntityName = EntityName
                filter.SubEntityType = SubEntityType

                ' Uses the caller's connection when one is given, so rows written earlier in the
                ' same transaction are included.
                DT = GetList(filter, CommandConnection)

                GetFromDocument = 0
                ' Adds every import without looking at IdFlow. Payments of 100 and 50 give 150,
                ' and no rows give 0.
                For Each dr As Data.Payment.PaymentRow In DT.Rows
                    GetFromDocument += dr.Import
                Next

                If InTransaction Then CommandConnection.Transaction.Commit()

            Catch ex As Exception
                If InTransaction Then CommandConnection.Transaction.Rollback()
                Throw ex

            Finally
                If InTransaction Then CommandConnection.Connection.Close()

            End Try

        End Function

#End Region

    End Module


End Namespace
