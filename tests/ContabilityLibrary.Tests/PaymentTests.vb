Imports ContabilityLibrary.Rules
Imports Pay = ContabilityLibrary.Data.Payment
Imports Flow = DataPLAN_SDK.Rules.Common.Contability.Flow

Public Class PaymentTests
    Inherits ArchiveTest

    ''' <summary>
    ''' Builds an unsaved one-row payment table for the Payment rules to process. A row with a
    ''' document gets the Extra sub-entity; any other row gets `subEntity`. The description is the
    ''' payment type's name.
    ''' </summary>
    Private Shared Function Movement(ByVal type As Payment.PaymentType, ByVal flow As Flow, ByVal import As Double, ByVal day As Date,
                                     Optional ByVal idBank As Integer = 0, Optional ByVal idCard As Integer = 0, Optional ByVal idDocument As Integer = 0,
                                     Optional ByVal subEntity As Document.SubEntityType = Document.SubEntityType.PaymentBank) As Pay.PaymentDataTable
        Dim DT As New Pay.PaymentDataTable
        Dim row As Pay.PaymentRow = DT.NewPaymentRow()
        row.IdFlow = flow
        row.DateInsert = Now
        row.DatePayment = day
        row.IdPaymentType = type
        row.Description = Payment.GetPaymentTypeString(type)
        row.PaymentNote = "nota"
        row.IdDocument = idDocument
        row.IdBank = idBank
        row.IdCard = idCard
        row.Import = import
        row.IdPayment = 0
        row.EntityName = IIf(idDocument > 0, "ContabilityLibrary", "ContabilityLibrary")
        row.EntityDescription = "Gestione contabilità"
        row.SubEntityType = IIf(idDocument > 0, Document.SubEntityType.Extra, subEntity)
        row.SubEntityDescription = Document.GetSubEntityTypeString(row.SubEntityType)
        row.EntityInfo = "info"
        DT.Rows.Add(row)
        Return DT
    End Function

    ''' <summary>
    ''' Two banks: the first opens at 1000, the second at 0. The returned ids assume they get 1 and
    ''' 2 in insertion order.
    ''' </summary>
    Private Function Banks() As Integer()
        Sql("INSERT INTO Common_DataPLAN_Bank (NameComplete, PreviousBalance) VALUES ('Banca Uno', 1000), ('Banca Due', 0)")
        Return {1, 2}
    End Function

    <Fact>
    Public Sub ValidatedRefusesAZeroAmountAndAGiroToItsOwnBank()
        Banks()
        ' An amount of zero is refused, with a message saying the amount must be non-zero.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() Payment.AddNew(Movement(Payment.PaymentType.TRANSFER, Flow.Out, 0, Today, 1)))
        Assert.Contains("importo diverso da zero", ex.Message)
        ' The second argument of `AddNew` is the destination bank. A giro from bank 1 to bank 1 is
        ' refused.
        ex = Assert.ThrowsAny(Of Exception)(Sub() Payment.AddNew(Movement(Payment.PaymentType.GIRO, Flow.Out, 10, Today, 1), 1))
        Assert.Contains("giroconto", ex.Message)
        ' Neither refusal leaves a row behind.
        Assert.Equal(0, Payment.GetList(New Payment.SearchFilter).Count)
    End Sub

    <Fact>
    Public Sub AGiroWritesTwoLegsThatChangeAndGoTogether()
        Banks()
        ' `AddNew` returns the Id of the outgoing leg and writes the incoming leg on bank 2 as
        ' well.
        Dim outgoing As Long = Payment.AddNew(Movement(Payment.PaymentType.GIRO, Flow.Out, 250, New Date(2026, 3, 10), 1), 2)
        Dim all As Pay.PaymentDataTable = Payment.GetList(New Payment.SearchFilter)
        Assert.Equal(2, all.Count)
        Dim incoming As Pay.PaymentRow = all.Cast(Of Pay.PaymentRow)().First(Function(r) r.Id <> outgoing)
        Assert.Equal(2, incoming.IdBank)
        Assert.Equal(CInt(Flow.In), CInt(incoming.IdFlow))
        ' The incoming leg points to the outgoing one through `IdPayment`.
        Assert.Equal(outgoing, CLng(incoming.IdPayment))
        Assert.Contains("Banca Due", incoming.Description)

        ' A change of the incoming leg is mirrored onto the outgoing one.
        Dim changed As Pay.PaymentDataTable = Movement(Payment.PaymentType.GIRO, Flow.In, 300, New Date(2026, 3, 12), 2)
        ' The changed row takes the incoming leg's Id. Amount, note and date are copied onto the
        ' other leg, while the outgoing leg keeps its own bank 1.
        changed(0).Id = incoming.Id
        changed(0).PaymentNote = "spostato"
        Payment.Modify(changed)
        Dim other As Pay.PaymentRow = Payment.GetSingle(outgoing)(0)
        Assert.Equal(300, other.Import)
        Assert.Equal("spostato", other.PaymentNote)
        Assert.Equal(New Date(2026, 3, 12), other.DatePayment)
        Assert.Equal(1, other.IdBank)

        ' Deleting either leg removes both.
        Payment.Delete(incoming.Id)
        Assert.Equal(0, Payment.GetList(New Payment.SearchFilter).Count)
        outgoing = Payment.AddNew(Movement(Payment.PaymentType.GIRO, Flow.Out, 250, New Date(2026, 3, 10), 1), 2)
        Payment.Delete(outgoing)
        Assert.Equal(0, Payment.GetList(New Payment.SearchFilter).Count)
    End Sub

    <Fact>
    Public Sub TheDocumentTotalReportedToTheHostFollowsAddModifyAndDelete()
        ' Reads the stored payment total for document 5, which the Payment rules keep up to date
        ' on each change.
        Dim reported As Func(Of Double) = Function() Query("SELECT TotalPayment FROM ContabilityTotalPayment WHERE IdDocument=5").Rows(0)(0)
        Dim first As Long = Payment.AddNew(Movement(Payment.PaymentType.CASH, Flow.In, 40, Today, idDocument:=5))
        Payment.AddNew(Movement(Payment.PaymentType.CASH, Flow.In, 60, Today, idDocument:=5))
        ' Two payments: 40 + 60 = 100.
        Assert.Equal(100.0, reported())
        Dim changed As Pay.PaymentDataTable = Movement(Payment.PaymentType.CASH, Flow.In, 10, Today, idDocument:=5)
        changed(0).Id = first
        Payment.Modify(changed)
        ' Changing the first payment to 10 gives 10 + 60 = 70.
        Assert.Equal(70.0, reported())
        Payment.Delete(first)
        ' Deleting the first payment leaves 60.
        Assert.Equal(60.0, reported())
    End Sub

    <Fact>
    Public Sub BankAndCashListsSignTheirMovements()
        Banks()
        Payment.AddNew(Movement(Payment.PaymentType.TRANSFER, Flow.In, 100, Today, 1))
        Payment.AddNew(Movement(Payment.PaymentType.DEBIT, Flow.Out, 30, Today, 1))
        Payment.AddNew(Movement(Payment.PaymentType.TRANSFER, Flow.In, 5, Today, 2))
        ' A bank list needs a bank; without an `IdBank` the call throws.
        Assert.ThrowsAny(Of Exception)(Sub() Payment.GetListForBank(New Payment.SearchFilter))
        Dim bank As Pay.PaymentDataTable = Payment.GetListForBank(New Payment.SearchFilter With {.IdBank = "1"})
        ' Bank 1 holds +100 in and -30 out; bank 2's 5 is left out. The values are sorted because
        ' the list's order is not asserted.
        Assert.Equal({100.0, -30.0}, bank.Cast(Of Pay.PaymentRow)().Select(Function(r) r.Import).OrderByDescending(Function(i) i).ToArray())

        Payment.AddNew(Movement(Payment.PaymentType.CASH, Flow.Out, 20, Today, subEntity:=Document.SubEntityType.PaymentCash))
        Payment.AddNew(Movement(Payment.PaymentType.CHECK, Flow.In, 50, Today, subEntity:=Document.SubEntityType.PaymentCash))
        Payment.AddNew(Movement(Payment.PaymentType.DEPOSIT, Flow.In, 70, Today, subEntity:=Document.SubEntityType.PaymentCash))
        Dim cash As Pay.PaymentDataTable = Payment.GetListForCash(New Payment.SearchFilter)
        ' The cash list signs the outgoing cash -20 and keeps the incoming check and deposit
        ' positive. The values are compared in insertion order.
        Assert.Equal({-20.0, 50.0, 70.0}, cash.Cast(Of Pay.PaymentRow)().Select(Function(r) r.Import).ToArray())
    End Sub

    <Fact>
    Public Sub BalancesBeforeTheMonthCountEarlierMovementsAndTheOpening()
        Banks()
        Payment.AddNew(Movement(Payment.PaymentType.TRANSFER, Flow.In, 1500, New Date(2026, 1, 15), 1))
        Payment.AddNew(Movement(Payment.PaymentType.DEBIT, Flow.Out, 400, New Date(2026, 2, 28), 1))
        Payment.AddNew(Movement(Payment.PaymentType.TRANSFER, Flow.In, 999, New Date(2026, 3, 1), 1))
        Payment.AddNew(Movement(Payment.PaymentType.TRANSFER, Flow.In, 77, New Date(2026, 1, 15), 2))
        ' For March, bank 1 counts its opening 1000 + 1500 - 400 = 2100. The 999 dated 1 March
        ' lies in the month itself, and the 77 belongs to bank 2.
        Assert.Equal(2100.0, Payment.GetBankPreviousMonthBalance(1, 3, 2026))

        Dim opening As Double = Setting.Settings.CashPreviousBalance
        Try
            Setting.Settings.CashPreviousBalance = 200
            Payment.AddNew(Movement(Payment.PaymentType.CASH, Flow.In, 800, New Date(2026, 2, 1), subEntity:=Document.SubEntityType.PaymentCash))
            Payment.AddNew(Movement(Payment.PaymentType.CHECK, Flow.Out, 300, New Date(2026, 2, 2), subEntity:=Document.SubEntityType.PaymentCash))
            Payment.AddNew(Movement(Payment.PaymentType.CASH, Flow.In, 55, New Date(2026, 3, 2), subEntity:=Document.SubEntityType.PaymentCash))
            ' For March: 200 opening + 800 - 300 = 700. The 55 dated in March is not counted.
            Assert.Equal(700.0, Payment.GetCashPreviousMonthBalance(3, 2026))
        Finally
            Setting.Settings.CashPreviousBalance = opening
        End Try
    End Sub

    <Fact>
    Public Sub PaymentTypesFollowTheProfile()
        ' Returns the Ids of the payment types a profile offers, in the order they are returned.
        Dim ids As Func(Of Payment.PaymentProfileType, Integer()) = Function(p) Payment.GetPaymentType(p).Cast(Of Pay.PaymentTypeRow)().Select(Function(r) CInt(r.Id)).ToArray()
        Assert.Equal({0, 1, 2, 4}, ids(Payment.PaymentProfileType.IN))
        Assert.Equal({1, 2, 3, 4, 7}, ids(Payment.PaymentProfileType.OUT))
        Assert.Equal({1, 5, 6, 7, 8, 9}, ids(Payment.PaymentProfileType.BANK))
        Assert.Equal({0, 2}, ids(Payment.PaymentProfileType.CASH))
        Assert.Equal(10, ids(Payment.PaymentProfileType.ALL).Length)
        ' For the bank profile the giro, Id 9, comes last.
        Assert.Equal("Giroconto", Payment.GetPaymentType(Payment.PaymentProfileType.BANK).Cast(Of Pay.PaymentTypeRow)().Last().Name)
    End Sub

    <Fact>
    Public Sub ClosingACardMonthStoresTheClosingAndTheBankPayment()
        Banks()
        ' The card is on bank 2 and was last closed on 2026-02-18.
        Sql("INSERT INTO Card (Id, IdBank, CardNumber, NameComplete, BankNameComplete) VALUES (1, 2, '4444', 'VISA', 'Banca Due')")
        Sql("INSERT INTO PaymentCard (IdCard, DateClosed, IdPayment) VALUES (1, '2026-02-18 00:00:00', 0)")
        ' The 10 falls on the previous closing day, so it belongs to the earlier period. The 99 of
        ' 21 March falls after the new closing day.
        Payment.AddNew(Movement(Payment.PaymentType.CARD, Flow.Out, 10, New Date(2026, 2, 18), idCard:=1, subEntity:=Document.SubEntityType.PaymentCard))
        Payment.AddNew(Movement(Payment.PaymentType.CARD, Flow.Out, 25, New Date(2026, 2, 19), idCard:=1, subEntity:=Document.SubEntityType.PaymentCard))
        Payment.AddNew(Movement(Payment.PaymentType.CARD, Flow.Out, 15, New Date(2026, 3, 20), idCard:=1, subEntity:=Document.SubEntityType.PaymentCard))
        Payment.AddNew(Movement(Payment.PaymentType.CARD, Flow.Out, 99, New Date(2026, 3, 21), idCard:=1, subEntity:=Document.SubEntityType.PaymentCard))
        ' From the day after the previous closing to the closing day.
        Assert.Equal(40.0, PaymentCard.GetCloseImport(1, New Date(2026, 3, 20)))
        ' March is not closed until the closing below is stored.
        Assert.False(PaymentCard.CheckClosed(1, 3, 2026))

        Dim closing As New Pay.PaymentCardDataTable
        Dim row As Pay.PaymentCardRow = closing.NewPaymentCardRow()
        row.IdCard = 1
        row.DateClosed = New Date(2026, 3, 20)
        closing.Rows.Add(row)
        ' The second argument is the date of the bank payment. The returned value is that
        ' payment's Id.
        Dim idPayment As Long = PaymentCard.AddNew(closing, New Date(2026, 4, 5))

        Assert.True(PaymentCard.CheckClosed(1, 3, 2026))
        Dim bank As Pay.PaymentRow = Payment.GetListForBank(New Payment.SearchFilter With {.IdBank = "2"}).Cast(Of Pay.PaymentRow)().Single()
        ' The closed amount leaves bank 2 as -40 on the given payment date.
        Assert.Equal(-40.0, bank.Import)
        Assert.Equal(CLng(bank.Id), idPayment)
        Assert.Equal(New Date(2026, 4, 5), bank.DatePayment)
        ' The stored closing points to the bank payment. The date is matched with `LIKE` because
        ' it is stored with a time part.
        Assert.Equal(CLng(bank.Id), CLng(Query("SELECT IdPayment FROM PaymentCard WHERE DateClosed LIKE '2026-03-20%'").Rows(0)(0)))
    End Sub
End Class
