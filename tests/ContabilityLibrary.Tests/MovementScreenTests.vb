Imports ContabilityLibrary.Rules
Imports Flow = DataPLAN_SDK.Rules.Common.Contability.Flow
Imports Pay = ContabilityLibrary.Data.Payment

Public Class MovementScreenTests
    Inherits ArchiveTest

    ''' <summary>
    ''' First day of the current month. The screens open on this month, and the previous month
    ''' supplies their opening balances.
    ''' </summary>
    Private ReadOnly ThisMonth As Date = New Date(Today.Year, Today.Month, 1)

    ''' <summary>
    ''' Inserts a Payment row with SQL, bypassing the Payment rules, for the screen named by
    ''' `subEntity`. The amount is written with the invariant culture, so 12.5 keeps its dot in the
    ''' SQL text whatever the current culture.
    ''' </summary>
    Private Sub Movement(ByVal type As Payment.PaymentType, ByVal flow As Flow, ByVal import As Double, ByVal day As Date, ByVal subEntity As Document.SubEntityType,
                         Optional ByVal idBank As Integer = 0, Optional ByVal idCard As Integer = 0)
        Sql("INSERT INTO Payment (IdFlow, DatePayment, IdPaymentType, Description, IdDocument, IdBank, IdCard, Import, EntityName, SubEntityType, IdPayment) VALUES (" &
            CInt(flow) & ", '" & day.ToString("yyyy-MM-dd") & " 00:00:00', " & CInt(type) & ", 'mov', 0, " & idBank & ", " & idCard & ", " & import.ToString(Globalization.CultureInfo.InvariantCulture) & ", 'ContabilityLibrary', " & CInt(subEntity) & ", 0)")
    End Sub

    ''' <summary>What the first note shows of the movements, in a column.</summary>
    Private Shared Function FirstNote(ByVal column As String) As Double()
        ' Uses an empty filter, so movements of every date are returned.
        Return Payment.GetFirstNote(New DataPLAN_SDK.Rules.Common.Contability.SearchFilter).Rows.Cast(Of DataRow)().
            Where(Function(r) Not IsDBNull(r(column))).Select(Function(r) CDbl(r(column))).ToArray()
    End Function

    <Fact>
    Public Sub BankScreenShowsTheFirstBankMonthWithItsBalances()
        ' The tests refer to these banks as 1 and 2, in insertion order. Bank 1 starts at 1000.
        Sql("INSERT INTO Common_DataPLAN_Bank (NameComplete, PreviousBalance) VALUES ('A Banca', 1000), ('B Banca', 0)")
        ' Last month's 500 moves this month's opening balance from 1000 to 1500.
        Movement(Payment.PaymentType.TRANSFER, Flow.In, 500, ThisMonth.AddMonths(-1), Document.SubEntityType.PaymentBank, idBank:=1)
        Movement(Payment.PaymentType.TRANSFER, Flow.In, 200, ThisMonth, Document.SubEntityType.PaymentBank, idBank:=1)
        Movement(Payment.PaymentType.DEBIT, Flow.Out, 50, ThisMonth, Document.SubEntityType.PaymentBank, idBank:=1)
        ' This 9 belongs to bank 2, so the bank 1 screen neither lists nor counts it.
        Movement(Payment.PaymentType.TRANSFER, Flow.In, 9, ThisMonth, Document.SubEntityType.PaymentBank, idBank:=2)

        Dim screen As ContabilityLibrary.Forms.PaymentBank.frmPaymentBank = Open(Document.SubEntityType.PaymentBank)
        ' Only bank 1's two movements of this month are listed.
        Assert.Equal(2, screen.DGW.Rows.Count)
        Assert.Equal(FormatNumber(1500, 2), screen.lblPreviousBalance.Text)
        ' Closing balance: 1500 + 200 - 50 = 1650.
        Assert.Equal(FormatNumber(1650, 2), screen.lblBalance.Text)
        ' The outgoing debit is listed with a negative sign.
        Assert.Contains(-50.0, screen.DGW.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDbl(r.Cells(screen.DGW_ImportColumn.Index).Value)))
    End Sub

    <Fact>
    Public Sub AGiroEnteredOnTheBankScreenShowsInBothBanks()
        Sql("INSERT INTO Common_DataPLAN_Bank (NameComplete, PreviousBalance) VALUES ('A Banca', 1000), ('B Banca', 0)")
        ' The entry the bank screen's New button opens.
        Dim entry As New ContabilityLibrary.Forms.Payment.frmPayment_Single(0, Flow.All, "ContabilityLibrary", "Gestione contabilità", Document.SubEntityType.PaymentBank,
                                                                             Document.GetSubEntityTypeString(Document.SubEntityType.PaymentBank), "A Banca", 0, False)
        entry.Show()
        ' Lets the newly shown form finish loading before the combos are set.
        Application.DoEvents()
        ' A transfer goes out, whatever flow a deposit left in the entry.
        entry.cmbPaymentType.SelectedValue = CShort(Payment.PaymentType.DEPOSIT)
        entry.cmbPaymentType.SelectedValue = CShort(Payment.PaymentType.TRANSFER)
        ' With a transfer chosen, the flow combo is disabled and the flow is forced to out.
        Assert.False(entry.cmbFlow.Enabled)
        entry.cmbBank.SelectedValue = 1
        entry.txtImport.Value = 70
        entry.btnAdd.PerformClick()
        ' The outgoing transfer of 70 lands in the first note's bank-out column.
        Assert.Equal({70.0}, FirstNote("OutCashOut"))
        entry.cmbPaymentType.SelectedValue = CShort(Payment.PaymentType.GIRO)
        entry.cmbBank.SelectedValue = 1
        ' A giro also needs a destination bank, here bank 2.
        entry.cmbBankDestination.SelectedValue = 2
        entry.txtImport.Value = 250
        entry.btnAdd.PerformClick()
        Assert.Equal(3, entry.DGW.RowCount) ' the transfer and both legs of the giro

        Dim screen As ContabilityLibrary.Forms.PaymentBank.frmPaymentBank = Open(Document.SubEntityType.PaymentBank)
        ' On bank 1 the giro shows as its outgoing leg of -250.
        Assert.Contains(-250.0, screen.DGW.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDbl(r.Cells(screen.DGW_ImportColumn.Index).Value)))
        ' Bank 1 has no movements before this month, so its balance is 1000 - 70 - 250 = 680.
        Assert.Equal(FormatNumber(680, 2), screen.lblBalance.Text)
        screen.cmbBank.SelectedValue = 2
        ' Listing bank 2 shows the incoming leg as +250.
        screen.btnList.PerformClick()
        Assert.Equal(250.0, CDbl(screen.DGW.Rows(0).Cells(screen.DGW_ImportColumn.Index).Value))
    End Sub

    <Fact>
    Public Sub CashScreenShowsTheMonthWithTheOpeningCash()
        ' The opening cash is a stored setting that outlives the test, so it is saved here and put
        ' back in `Finally`.
        Dim opening As Double = Setting.Settings.CashPreviousBalance
        Try
            ' The opening cash as the options page's window sets it.
            Dim options As New ContabilityLibrary.Forms.PaymentCash.frmCashPreviousBalance
            options.Show()
            options.txtPreviousBalance.Value = 150.75
            ' Pressing OK on the options window is what writes the setting, as the next assertion
            ' checks.
            options.btnOK.PerformClick()
            Assert.Equal(150.75, Setting.Settings.CashPreviousBalance)
            Dim before As Date = ThisMonth.AddMonths(-1)
            Movement(Payment.PaymentType.CASH, Flow.In, 400, before, Document.SubEntityType.PaymentCash)
            Movement(Payment.PaymentType.CASH, Flow.Out, 90, before, Document.SubEntityType.PaymentCash)
            Movement(Payment.PaymentType.CHECK, Flow.In, 250, before, Document.SubEntityType.PaymentCash)
            Movement(Payment.PaymentType.CHECK, Flow.In, 30, before, Document.SubEntityType.PaymentCash, idBank:=1)
            ' A deposit entered on the bank screen is listed on the cash screen but does not
            ' change the cash balance.
            Movement(Payment.PaymentType.DEPOSIT, Flow.In, 100, before, Document.SubEntityType.PaymentBank, idBank:=1)

            ' A check entered through the cash screen's entry comes in, whatever flow cash left there.
            Dim entry As New ContabilityLibrary.Forms.Payment.frmPayment_Single(0, Flow.All, "ContabilityLibrary", "Gestione contabilità", Document.SubEntityType.PaymentCash,
                                                                                 Document.GetSubEntityTypeString(Document.SubEntityType.PaymentCash), "", 0, False)
            entry.Show()
            entry.cmbPaymentType.SelectedValue = CShort(Payment.PaymentType.CASH)
            ' The flow is changed while cash is selected. Choosing a check afterwards must still
            ' force the flow to in.
            entry.cmbFlow.SelectedIndex = 1
            entry.cmbPaymentType.SelectedValue = CShort(Payment.PaymentType.CHECK)
            entry.txtImport.Value = 20
            entry.btnAdd.PerformClick()
            Assert.Contains(20.0, FirstNote("InCash"))

            ' One month's balance after is the next month's balance before, checks on a bank too; the deposit is listed, not counted.
            Dim screen As ContabilityLibrary.Forms.PaymentCash.frmPaymentCash = Open(Document.SubEntityType.PaymentCash)
            ' This month holds only the check of 20 entered above.
            Assert.Equal(1, screen.DGW.Rows.Count)
            ' Opening balance: 150.75 + 400 - 90 + 250 + 30 = 740.75. The 100 deposit is left out.
            Assert.Equal(FormatNumber(740.75, 2), screen.lblPreviousBalance.Text)
            ' Closing balance: 740.75 + 20 = 760.75.
            Assert.Equal(FormatNumber(760.75, 2), screen.lblBalance.Text)
            screen.btnMonthPrevious.PerformClick()
            ' Last month lists the four cash-screen movements plus the deposit.
            Assert.Equal(5, screen.DGW.Rows.Count)
            Assert.Equal(FormatNumber(150.75, 2), screen.lblPreviousBalance.Text)
            Assert.Equal(FormatNumber(740.75, 2), screen.lblBalance.Text)
        Finally
            Setting.Settings.CashPreviousBalance = opening
        End Try
    End Sub

    <Fact>
    Public Sub CardScreenShowsTheMonthTotalAndWhetherItIsClosed()
        ' One bank with a zero balance, and one card tied to it.
        Sql("INSERT INTO Common_DataPLAN_Bank (NameComplete, PreviousBalance) VALUES ('A Banca', 0)")
        Sql("INSERT INTO Card (IdBank, CardNumber, NameComplete, BankNameComplete) VALUES (1, '4444', 'VISA', 'A Banca')")
        Movement(Payment.PaymentType.CARD, Flow.Out, 12.5, ThisMonth, Document.SubEntityType.PaymentCard, idCard:=1)
        Movement(Payment.PaymentType.CARD, Flow.Out, 7.5, ThisMonth.AddDays(1), Document.SubEntityType.PaymentCard, idCard:=1)
        ' Last month's 99 is not part of this month's total.
        Movement(Payment.PaymentType.CARD, Flow.Out, 99, ThisMonth.AddMonths(-1), Document.SubEntityType.PaymentCard, idCard:=1)

        Dim screen As ContabilityLibrary.Forms.PaymentCard.frmPaymentCard = Open(Document.SubEntityType.PaymentCard)
        Assert.Equal(2, screen.DGW.Rows.Count)
        ' This month's card total is 12.5 + 7.5 = 20, shown negative because the movements go out.
        Assert.Equal(FormatNumber(-20, 2), screen.lblTotal.Text)
        Assert.Equal("aperto", screen.lblClosed.Text)
        ' The list is closed here and reopened at the end to read the new closed state.
        screen.Close()

        ' The month closes on the 2nd, and the bank pays on the 5th; the days are remembered.
        Dim days As Integer() = {Setting.Settings.CardCloseDay, Setting.Settings.CardPaymentBankDay}
        Try
            ' The card and the month are set before `Show`, so the form can compute the amount to
            ' close.
            Dim closing As New ContabilityLibrary.Forms.PaymentCard.frmPaymentCardCloseMonth With {.IdCard = 1, .Month = ThisMonth.Month, .Year = ThisMonth.Year}
            closing.Show()
            closing.txtDateCurrentClose.Value = 2
            closing.txtDatePaymentBank.Value = 5
            ' The closing form shows the same 20 as a positive amount.
            Assert.Equal(FormatNumber(20, 2), closing.lblImport.Text)
            ' The queued Yes answers the confirmation box that OK raises.
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Enqueue(DialogResult.Yes)
            closing.btnOK.PerformClick()
            Assert.Equal({2, 5}, {Setting.Settings.CardCloseDay, Setting.Settings.CardPaymentBankDay})
        Finally
            Setting.Settings.CardCloseDay = days(0)
            Setting.Settings.CardPaymentBankDay = days(1)
        End Try
        ' Closing writes a payment of -20 on bank 1, dated on the bank payment day of this month.
        Dim bank As Pay.PaymentRow = Payment.GetListForBank(New Payment.SearchFilter With {.IdBank = "1"}).Rows(0)
        Assert.Equal(-20.0, bank.Import)
        Assert.Equal(New Date(ThisMonth.Year, ThisMonth.Month, 5), bank.DatePayment)
        screen = Open(Document.SubEntityType.PaymentCard)
        ' Once the month is closed, the reopened screen reports it as closed.
        Assert.Equal("mese chiuso", screen.lblClosed.Text)
    End Sub
End Class
