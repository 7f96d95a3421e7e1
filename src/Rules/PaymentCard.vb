' Records the monthly closing of a payment card. AddNew turns the card's payments since the
' previous closing into one outgoing card payment, saves it through Payment.AddNew, and then
' inserts the closing row that points at that payment. Every method calls HavePermission first.
' Each method either joins the CommandConnection it is given or opens its own; it commits, rolls
' back and closes only a connection it opened. Because the connection is passed down, nested calls
' such as AddNew to GetCloseImport to GetList run in one transaction. CheckClosed and
' GetCloseImport find closings by the year and month of DateClosed.
Imports ContabilityLibrary.Rules.Setting

Namespace Rules

    Public Module PaymentCard
#Region "Methods"

#Region "CreateNewEntityList"
        ''' <summary>
        ''' Reads only row 0 of DT, so DT must hold at least one row with IdCard and DateClosed set.
        ''' Row 0's IdPayment is overwritten with the new payment's id, and that id is the return
        ''' value.
        ''' </summary>
        Friend Function AddNew(ByVal DT As ContabilityLibrary.Data.Payment.PaymentCardDataTable, ByVal DatePaymentBank As Date, Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Long
            DataPLAN_SDK.Rules.Security.Common.HavePermission(EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.WriteList)
            ' True only when this call created the connection, so only then does it commit, roll
            ' back or close. A caller that passes its own connection keeps control of the
            ' transaction.
            Dim IsStartingTansaction As Boolean = False
            Try
                If IsNothing(CommandConnection) Then
                    IsStartingTansaction = True
                    ' The later Commit and Rollback on its Transaction show that a new connection
                    ' carries a transaction for everything done through it.
                    CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Archive.StringConnection)
                End If
                Dim DTCard As ContabilityLibrary.Data.Payment.CardDataTable
                ' Only the card's first row is used below, for the payment text and the bank.
                DTCard = Card.GetSingle(CLng(DT.Rows.Item(0).Item(DT.IdCardColumn)), CommandConnection)
                'Chiudi saldo
                Dim DTPayment As New ContabilityLibrary.Data.Payment.PaymentDataTable
                Dim Row As ContabilityLibrary.Data.Payment.PaymentRow
                Row = DTPayment.NewRow
                Row.DateInsert = Now
                Row.DatePayment = DatePaymentBank
                Row.Description = "Chiusura carta di credito: " & DTCard.Rows.Item(0).Item(DTCard.NameCompleteColumn) & " n. " & DTCard.Rows.Item(0).Item(DTCard.CardNumberColumn) & " " & DTCard.Rows.Item(0).Item(DTCard.BankNameCompleteColumn)
                Row.EntityDescription = EntityDescription
                Row.EntityInfo = Row.Description
                Row.EntityName = EntityName
                ' Looks the bank id up by the column's caption string, while the neighbouring
                ' lines index by column object.
                Row.IdBank = CInt(DTCard.Rows.Item(0).Item(DTCard.IdBankColumn.Caption))
                ' IdCard stays 0 on the closing payment. RelationShip.CheckCard filters payments
                ' on IdCard, so it does not list this closing payment under the card.
                Row.IdCard = 0
                Row.IdDocument = 0
                Row.IdFlow = DataPLAN_SDK.Rules.Common.Contability.Flow.Out
                Row.IdPayment = 0
                Row.IdPaymentType = Payment.PaymentType.CARD
                ' Uses the same connection, so GetCloseImport sees rows already written in this
                ' transaction. For example, if payments of -40 and 25 fall in the period, the
                ' closing amount is 65, booked as an outgoing flow.
                Row.Import = GetCloseImport(CInt(DT.Rows.Item(0).Item(DT.IdCardColumn)), CDate(DT.Rows.Item(0).Item(DT.DateClosedColumn)), CommandConnection)
                Row.SubEntityDescription = Document.GetSubEntityTypeString(Document.SubEntityType.Card)
                Row.SubEntityType = Document.SubEntityType.Card
                DTPayment.Rows.Add(Row)
                ' The id must be written into DT before cmdInsert, so the stored closing row
                ' refers to the payment it created.
                DT.Rows.Item(0).Item(DT.IdPaymentColumn) = Payment.AddNew(DTPayment, 0, CommandConnection)
                DataPLAN_SDK.Rules.DataAccess.cmdInsert(DT, CommandConnection, False)
                ' The closing payment's id is what the caller gets back.
                AddNew = DT.Rows.Item(0).Item(DT.IdPaymentColumn)
                ' A failure in Payment.AddNew or cmdInsert jumps to the Catch block, so neither
                ' write is committed on its own.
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
                    ' Runs in Finally, so a connection this call opened is closed whether the
                    ' commit ran or an exception is being rethrown.
                    CommandConnection.Connection.Close()
                End If
            End Try
        End Function
#End Region

#Region "DeleteCurrentEntityList"
        ''' <summary>
        ''' Deletes only the closing rows whose IdPayment matches. The payment row created by AddNew
        ''' is left untouched here.
        ''' </summary>
        Friend Sub Delete(ByVal IdPayment As Integer, Optional ByVal _
        CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing)
            DataPLAN_SDK.Rules.Security.Common.HavePermission(EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.WriteList)
            Dim IsStartingTansaction As Boolean = False
            Try
                If IsNothing(CommandConnection) Then
                    IsStartingTansaction = True
                    CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Archive.StringConnection)
                End If
                Dim DT As New ContabilityLibrary.Data.Payment.PaymentCardDataTable
                ' The id is an Integer turned into text, so the WHERE clause holds only a number.
                DataPLAN_SDK.Rules.DataAccess.cmdDelete(DT.TableName, " WHERE " & DT.IdPaymentColumn.Caption & " = " & CStr(IdPayment), CommandConnection)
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
        End Sub
#End Region

        ''' <summary>
        ''' Condition is appended after a single space with no check, so it must be empty (which
        ''' returns every row) or start with WHERE. Every caller in this module passes " WHERE ...".
        ''' </summary>
        Friend Function GetList(ByVal Condition As String, Optional ByVal _
        CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As ContabilityLibrary.Data.Payment.PaymentCardDataTable
            DataPLAN_SDK.Rules.Security.Common.HavePermission(EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.ReadList)
            Dim IsStartingTansaction As Boolean = False
            Try
                If IsNothing(CommandConnection) Then
                    IsStartingTansaction = True
                    CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Archive.StringConnection)
                End If
                Dim DT As New ContabilityLibrary.Data.Payment.PaymentCardDataTable
                Dim SQL As String
                SQL = "SELECT * FROM " & DT.TableName
                SQL += " " & Condition
                ' When called from another method in this module, the caller's connection is
                ' passed in, so this select joins that transaction instead of opening a new one.
                GetList = DataPLAN_SDK.Rules.DataAccess.cmdSelect(DT, SQL, CommandConnection)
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

#Region "ReadSingle"
        ''' <summary>
        ''' Matches the exact DateClosed value formatted by QueryFormat.DateTime, so a time part
        ''' must also match. The returned table may be empty.
        ''' </summary>
        Public Function GetSingle(ByVal IdCard As Long, _
                                    ByVal DateClosed As Date, _
                                    Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As ContabilityLibrary.Data.Payment.PaymentCardDataTable
            DataPLAN_SDK.Rules.Security.Common.HavePermission(EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.ReadList)
            Dim IsStartingTansaction As Boolean = False
            Try
                If IsNothing(CommandConnection) Then
                    IsStartingTansaction = True
                    CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Archive.StringConnection)
                End If
                Dim DT As New ContabilityLibrary.Data.Payment.PaymentCardDataTable
                GetSingle = GetList(" WHERE " & DT.TableName & "." & DT.IdCardColumn.Caption & " = " & CStr(IdCard) _
                & " AND " & DT.DateClosedColumn.Caption & "=" & xPlanToolkit.SQL.QueryFormat.DateTime(DateClosed), CommandConnection)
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
#End Region
        ''' <summary>
        ''' True when the card has any closing whose date falls in the given month, whatever the
        ''' day.
        ''' </summary>
        Public Function CheckClosed(ByVal IdCard As Integer, _
                                    ByVal Month As Short, _
                                    ByVal Year As Short, _
                                    Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Boolean
            DataPLAN_SDK.Rules.Security.Common.HavePermission(EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.ReadList)
            Dim IsStartingTansaction As Boolean = False
            Try
                If IsNothing(CommandConnection) Then
                    IsStartingTansaction = True
                    CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Archive.StringConnection)
                End If
                Dim DT As New ContabilityLibrary.Data.Payment.PaymentCardDataTable
                Dim SQL As String
                ' Building a real date makes the Date constructor reject a Month outside 1 to 12
                ' before any SQL is built. The year and month in the query are read back from this
                ' value.
                Dim Date0 As Date = New Date(Year, Month, 1)
                SQL = " WHERE " & DT.IdCardColumn.Caption & "=" & CStr(IdCard) & " AND " & _
                " Year(" & DT.DateClosedColumn.Caption & ")=" & Date0.Year & _
                " AND " & " Month(" & DT.DateClosedColumn.Caption & ")=" & Date0.Month
                CheckClosed = GetList(SQL, CommandConnection).Rows.Count > 0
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
        ''' Adds up the card's payments from the day after the previous month's closing through
        ''' DateClose. If the previous month has no closing, it starts from the first of DateClose's
        ''' month. For example, with a close on the 20th and last month's close on the 18th, the
        ''' period runs from last month's 19th to the 20th. Without last month's close it runs from
        ''' this month's 1st to the 20th.
        ''' </summary>
        Public Function GetCloseImport(ByVal IdCard As Integer, _
         ByVal DateClose As Date, _
         Optional ByVal CommandConnection As DataPLAN_SDK.Rules.DataAccess.CommandConnection = Nothing) As Double
            DataPLAN_SDK.Rules.Security.Common.HavePermission(EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.ReadList)
            Dim IsStartingTansaction As Boolean = False
            Try
                If IsNothing(CommandConnection) Then
                    IsStartingTansaction = True
                    CommandConnection = New DataPLAN_SDK.Rules.DataAccess.CommandConnection(Archive.StringConnection)
                End If
                Dim SQL As String
                ' Only the year and month of this value are used. AddMonths clamps the day (a 31st
                ' becomes the 30th) and rolls January back into December of the previous year.
                Dim Date0 As Date = DateClose.AddMonths(-1)
                Dim DTPaymentCard As ContabilityLibrary.Data.Payment.PaymentCardDataTable
                DTPaymentCard = New ContabilityLibrary.Data.Payment.PaymentCardDataTable
                SQL = " WHERE " & DTPaymentCard.IdCardColumn.Caption & "=" & CStr(IdCard) & " AND " & _
                " Year(" & DTPaymentCard.DateClosedColumn.Caption & ")=" & Date0.Year & _
                " AND " & " Month(" & DTPaymentCard.DateClosedColumn.Caption & ")=" & Date0.Month
                DTPaymentCard = GetList(SQL, CommandConnection)
                If DTPaymentCard.Rows.Count = 0 Then
                    Date0 = New Date(DateClose.Year, DateClose.Month, 1)
                Else
                    ' If last month has more than one closing, the first row returned is used, and
                    ' the select sets no order.
                    Date0 = DTPaymentCard.Rows.Item(0).Item(DTPaymentCard.DateClosedColumn)
                    Date0 = Date0.AddDays(1)
                End If
                Dim Search As New Rules.Payment.SearchFilter
                ' The filter takes text, so the dates are passed as CStr output in the current
                ' culture's format.
                Search.IdCard = CStr(IdCard)
                Search.DatePaymentFrom = CStr(Date0)
                Search.DatePaymentTo = CStr(DateClose)
                Dim DTPayment As ContabilityLibrary.Data.Payment.PaymentDataTable
                DTPayment = Rules.Payment.GetListForCard(Search, CommandConnection)
                Dim RowPayment As ContabilityLibrary.Data.Payment.PaymentRow
                Dim Import As Double = 0
                For Each RowPayment In DTPayment
                    ' Absolute values are summed, so payments stored with either sign all add to
                    ' the amount due.
                    Import += Math.Abs(RowPayment.Import)
                Next
                GetCloseImport = Import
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

#End Region

    End Module
End Namespace
