Imports ContabilityLibrary.Rules
Imports Pay = ContabilityLibrary.Data.Payment
Imports Flow = DataPLAN_SDK.Rules.Common.Contability.Flow

Public Class ContabilityTests
    Inherits ArchiveTest

    ''' <summary>
    ''' The invariant culture writes totals such as 10.1 with a dot, as the SQL text needs, whatever
    ''' culture the test runs under.
    ''' </summary>
    Private Shared ReadOnly Invariant As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    ''' <summary>
    ''' Writes an extra document straight to the table, with the date as "yyyy-MM-dd 00:00:00". It
    ''' then reads MAX(Id) at once and returns that as the new row's id.
    ''' </summary>
    Private Function Extra(ByVal number As Integer, ByVal day As Date, ByVal flow As Flow, ByVal total As Double) As Long
        Sql("INSERT INTO DocumentExtra (DocumentNumber, DocumentDate, PeopleName, IsTrashed, Reference, IdFlow, TotalIva) VALUES (" &
            number & ", '" & day.ToString("yyyy-MM-dd") & " 00:00:00', 'Rossi Mario', 0, '', " & CInt(flow) & ", " & total.ToString(Invariant) & ")")
        Return CLng(Query("SELECT MAX(Id) FROM DocumentExtra").Rows(0)(0))
    End Function

    ''' <summary>A payment of an extra document, written as the payment rules write it.</summary>
    Private Function Pays(ByVal idDocument As Long, ByVal flow As Flow, ByVal import As Double) As Long
        ' Bank and card are 0, and the sub-entity is Extra, so the payment is tied only to the
        ' extra document idDocument. It is written through Payment.AddNew, which returns the new
        ' id.
        Dim DT As New Pay.PaymentDataTable
        Dim row As Pay.PaymentRow = DT.NewPaymentRow()
        row.IdFlow = flow
        row.DateInsert = Now
        row.DatePayment = Today
        row.IdPaymentType = Payment.PaymentType.CASH
        row.Description = "Contanti"
        row.PaymentNote = ""
        row.IdDocument = idDocument
        row.IdBank = 0
        row.IdCard = 0
        row.Import = import
        row.IdPayment = 0
        row.EntityName = "ContabilityLibrary"
        row.EntityDescription = "Gestione contabilità"
        row.SubEntityType = Document.SubEntityType.Extra
        row.SubEntityDescription = Document.GetSubEntityTypeString(Document.SubEntityType.Extra)
        row.EntityInfo = "doc"
        DT.Rows.Add(row)
        Return Payment.AddNew(DT)
    End Function

    <Fact>
    Public Sub ContabilityScreenShowsTheYearsDocumentsWithTotalsAndTheYearButtonsMove()
        ' This year has a sale of 1000 and a cost of 400. A third document of 999 is moved to the
        ' bin and must not count, and last year has a single cost of 50. Payments of 300 and 100
        ' go to the two live documents.
        Dim sale As Long = Extra(1, New Date(Today.Year, 2, 1), Flow.In, 1000)
        Dim cost As Long = Extra(2, New Date(Today.Year, 3, 1), Flow.Out, 400)
        Extra(3, New Date(Today.Year, 4, 1), Flow.In, 999)
        Sql("UPDATE DocumentExtra SET IsTrashed=1 WHERE DocumentNumber=3")
        Extra(1, New Date(Today.Year - 1, 6, 1), Flow.Out, 50)
        Pays(sale, Flow.In, 300)
        Pays(cost, Flow.Out, 100)

        Dim screen As ContabilityLibrary.Forms.Contability.frmContability = Open(Document.SubEntityType.Contability)
        ' Only the two live documents of this year are listed. The flow of 600 is 1000 in less 400
        ' out, and the payments of 200 match 300 in less 100 out.
        Assert.Equal(2, screen.DGW.Rows.Count)
        Assert.Equal("Entrate: " & FormatNumber(1000, 2), screen.lblInTotal.Text)
        Assert.Equal("Uscite: " & FormatNumber(400, 2), screen.lblOutTotal.Text)
        Assert.Equal("Pagamenti: " & FormatNumber(200, 2), screen.lblPayment.Text)
        Assert.Equal("Saldo: " & FormatNumber(400, 2), screen.lblBalance.Text)
        Assert.Equal("Flusso: " & FormatNumber(600, 2), screen.lblFlow.Text)
        Assert.Equal("Stato: in positivo", screen.lblState.Text)

        ' Last year holds only the cost of 50. The flow is therefore -50, the state turns
        ' negative, and the year combo follows.
        screen.btnYearPrevious.PerformClick()
        Assert.Equal(1, screen.DGW.Rows.Count)
        Assert.Equal("Uscite: " & FormatNumber(50, 2), screen.lblOutTotal.Text)
        Assert.Equal("Flusso: " & FormatNumber(-50, 2), screen.lblFlow.Text)
        Assert.Equal("Stato: in negativo", screen.lblState.Text)
        Assert.Equal(CStr(Today.Year - 1), screen.cmbYear.Text)

        screen.btnYearNext.PerformClick()
        Assert.Equal(2, screen.DGW.Rows.Count)
        Assert.Equal("Entrate: " & FormatNumber(1000, 2), screen.lblInTotal.Text)

        ' F2 on the sale, saved with a new total: the list and the totals show it at once.
        screen.DGW.ClearSelection()
        ' The sale row is found by the id in its first cell. The handler given to WhenShown is
        ' expected to fill and confirm the editor that the Modify click opens, setting the total
        ' to 1200.
        screen.DGW.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CLng(r.Cells(0).Value) = sale).Selected = True
        WhenShown(Of ContabilityLibrary.Forms.DocumentExtra.frmDocumentExtra_Single)(Sub(f)
                                                                                      f.txtTotal.Value = 1200
                                                                                      xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Enqueue(DialogResult.Yes)
                                                                                      f.btnOK.PerformClick()
                                                                                  End Sub)
        screen.btnModify.PerformClick()
        ' The In total shows the new 1200 without the screen being opened again.
        Assert.Equal("Entrate: " & FormatNumber(1200, 2), screen.lblInTotal.Text)
    End Sub

    <Fact>
    Public Sub PaymentScreenShowsWhatADocumentPaidInTwoPartsHasPaidAndHasOpen()
        ' A sale of 500 with 200 paid should show 200 paid and 300 open. The screen is closed and
        ' opened again after a second payment of 300, so it reloads and shows 500 paid and 0 open.
        Dim sale As Long = Extra(1, New Date(Today.Year, 2, 1), Flow.In, 500)
        Pays(sale, Flow.In, 200)

        Dim screen As ContabilityLibrary.Forms.Payment.frmPayment = Open(Document.SubEntityType.Payment)
        Dim row As DataGridViewRow = screen.DGW.Rows.Cast(Of DataGridViewRow)().Single()
        Assert.Equal(200.0, CDbl(row.Cells(screen.PaymentTotalIva.Index).Value))
        Assert.Equal(300.0, CDbl(row.Cells(screen.BalanceTotalIva.Index).Value))
        screen.Close()

        Pays(sale, Flow.In, 300)
        screen = Open(Document.SubEntityType.Payment)
        row = screen.DGW.Rows.Cast(Of DataGridViewRow)().Single()
        Assert.Equal(500.0, CDbl(row.Cells(screen.PaymentTotalIva.Index).Value))
        Assert.Equal(0.0, CDbl(row.Cells(screen.BalanceTotalIva.Index).Value))
    End Sub

    <Fact>
    Public Sub SmearPaysTheOpenDocumentsInOrderAndRefusesMoreThanTheyOwe()
        ' A customer with flow 1 has the same name as the documents. Two In documents of 40 and 60
        ' are open, and the Out document of 70 belongs to the other flow.
        Sql("INSERT INTO People (EntityName, EntityDescription, IdFlow, NameComplete, IsTrashed) VALUES ('Customer', 'Clienti', 1, 'Rossi Mario', 0)")
        Dim first As Long = Extra(1, New Date(Today.Year, 1, 10), Flow.In, 40)
        Dim second As Long = Extra(2, New Date(Today.Year, 2, 10), Flow.In, 60)
        Extra(3, New Date(Today.Year, 1, 5), Flow.Out, 70)

        Dim smear As New ContabilityLibrary.Forms.Payment.frmPaymentSmear()
        smear.Show()
        ' No person chosen yet: nothing is loaded.
        xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Enqueue(DialogResult.OK)
        smear.btnLoad.PerformClick()
        Assert.Equal("Selezionare un people.", xPlanToolkit.Windows.Form.MessageBox.Dialog.LastText)
        Assert.Equal(0, smear.DGW.Rows.Count)

        ' Choosing the first flow fills the person combo with the customer.
        smear.cmbFlow.SelectedIndex = 0
        Assert.Equal("Rossi Mario", smear.cmbIdPeople.Text)
        smear.btnLoad.PerformClick()
        ' The other flow's document is left out.
        Assert.Equal(2, smear.DGW.Rows.Count)
        ' The balance is the sum of the two open In documents, 40 + 60 = 100.
        Assert.Equal(FormatNumber(100, 2), smear.lblBalance.Text)

        xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Enqueue(DialogResult.OK)
        ' 200 is more than the 100 owed. It is refused with a message containing "superiore", and
        ' no payment row is written.
        smear.txtImport.Value = 200
        smear.btnOK.PerformClick()
        Assert.Contains("superiore", xPlanToolkit.Windows.Form.MessageBox.Dialog.LastText)
        Assert.Equal(0, Query("SELECT COUNT(*) FROM Payment").Rows(0)(0))

        ' The archive's first payments. An answer held for an error, so that a failure can't wait on a dialog.
        xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Enqueue(DialogResult.OK)
        ' 70 is spread over the documents by date. The 10 January document takes its full 40, and
        ' the 10 February one takes the remaining 30. After this the form closes and is disposed.
        smear.txtImport.Value = 70
        smear.btnOK.PerformClick()
        Dim written As DataTable = Query("SELECT IdDocument, Import FROM Payment ORDER BY Id")
        Assert.Equal({CDbl(first), CDbl(second)}, written.Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r(0))).ToArray())
        Assert.Equal({40.0, 30.0}, written.Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r(1))).ToArray())
        Assert.True(smear.IsDisposed)

        ' A paid document is left out of the next load.
        smear = New ContabilityLibrary.Forms.Payment.frmPaymentSmear()
        smear.Show()
        smear.cmbFlow.SelectedIndex = 0
        smear.btnLoad.PerformClick()
        Assert.Equal(second, CLng(smear.DGW.Rows.Cast(Of DataGridViewRow)().Single().Cells(0).Value))
        Assert.Equal(FormatNumber(30, 2), smear.lblBalance.Text)

        ' Amounts in cents that add up to the first balances leave nothing for the next document.
        Sql("INSERT INTO People (EntityName, EntityDescription, IdFlow, NameComplete, IsTrashed) VALUES ('Supplier', 'Fornitori', 2, 'Verdi Srl', 0)")
        Extra(4, New Date(Today.Year, 1, 1), Flow.Out, 10.1)
        Extra(5, New Date(Today.Year, 1, 2), Flow.Out, 20.7)
        smear.cmbFlow.SelectedIndex = 1
        smear.btnLoad.PerformClick()
        Assert.Equal(FormatNumber(100.8, 2), smear.lblBalance.Text)
        xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Enqueue(DialogResult.OK)
        ' 30.8 covers 10.1 and 20.7 exactly, in date order. Exactly two payments are expected, so
        ' no rounding remainder may spill onto the 70 document.
        smear.txtImport.Value = 30.8
        smear.btnOK.PerformClick()
        Assert.Equal({10.1, 20.7}, Query("SELECT Import FROM Payment WHERE IdFlow=2 ORDER BY Id").Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub DeleteOfARowMovesADocumentToTheBinAndDeletesAPayment()
        Dim sale As Long = Extra(1, New Date(Today.Year, 2, 1), Flow.In, 100)
        Dim cost As Long = Extra(2, New Date(Today.Year, 3, 1), Flow.Out, 40)

        ' From the contability list, as a person deletes a row there.
        Dim screen As ContabilityLibrary.Forms.Contability.frmContability = Open(Document.SubEntityType.Contability)
        ' The cost row is found by its id and selected, and Yes answers the delete question. The
        ' document is expected to move to the bin, kept with IsTrashed set, and to leave the list.
        Dim row As DataGridViewRow = screen.DGW.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CLng(r.Cells(0).Value) = cost)
        screen.DGW.ClearSelection()
        row.Selected = True
        xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Enqueue(DialogResult.Yes)
        screen.btnDelete.PerformClick()
        Assert.Equal(1, screen.DGW.Rows.Count)
        Assert.Equal({CDbl(cost)}, Query("SELECT Id FROM DocumentExtra WHERE IsTrashed<>0").Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r(0))).ToArray())

        ' A document payment handed to the plug-in through the host.
        Dim payment As Long = Pays(sale, Flow.In, 60)
        ' Deleting through the host by entity name, Payment sub-entity and id removes the payment
        ' row. The sale's total in ContabilityTotalPayment then reads 0.
        DataPLAN_SDK.Rules.Common.Entity.EntityDelete("ContabilityLibrary", Document.SubEntityType.Payment, payment)
        Assert.Equal(0, Query("SELECT COUNT(*) FROM Payment").Rows(0)(0))
        Assert.Equal(0.0, Query("SELECT TotalPayment FROM ContabilityTotalPayment WHERE IdDocument=" & sale).Rows(0)(0))
    End Sub
End Class
