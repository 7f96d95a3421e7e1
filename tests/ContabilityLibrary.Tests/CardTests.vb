Imports ContabilityLibrary.Rules
Imports Pay = ContabilityLibrary.Data.Payment
Imports Security = DataPLAN_SDK.Rules.Security.Common

Public Class CardTests
    Inherits ArchiveTest

    ''' <summary>
    ''' Builds the one-row card table that the Card rules take. The bank name comes from the id, so
    ''' an idBank of 2 gives "Banca 2", and the listing test reads that name back.
    ''' </summary>
    Private Function NewCard(ByVal name As String, ByVal number As String, ByVal idBank As Integer) As Pay.CardDataTable
        Dim DT As New Pay.CardDataTable
        Dim row As Pay.CardRow = DT.NewCardRow()
        row.NameComplete = name
        row.CardNumber = number
        row.IdBank = idBank
        row.BankNameComplete = "Banca " & idBank
        DT.Rows.Add(row)
        Return DT
    End Function

    <Fact>
    Public Sub CardIsAddedModifiedAndListed()
        ' AddNew returns the new id. The second table is given that id, so Modify updates the same
        ' card instead of adding another, and the list then holds exactly one row with the second
        ' set of values.
        Dim id As Long = Card.AddNew(NewCard("VISA ORO", "1111", 1))
        Dim changed As Pay.CardDataTable = NewCard("VISA ARGENTO", "2222", 2)
        changed(0).Id = id
        Card.Modify(changed)

        Dim list As Pay.CardDataTable = Card.GetList("")
        Assert.Equal(1, list.Count)
        Assert.Equal("VISA ARGENTO", list(0).NameComplete)
        Assert.Equal("2222", list(0).CardNumber)
        Assert.Equal(2, list(0).IdBank)
        Assert.Equal("Banca 2", list(0).BankNameComplete)
        ' No card was written with id + 1, so GetSingle is expected to return an empty table
        ' rather than throw.
        Assert.Equal(0, Card.GetSingle(id + 1).Count)
    End Sub

    <Fact>
    Public Sub CardScreenListsACardEnteredThroughItsForm()
        ' Two banks are written so that the combo value 2 picks the second one. The saved
        ' BankNameComplete of "B Banca" shows that the selected value is carried to the card.
        Sql("INSERT INTO Common_DataPLAN_Bank (NameComplete, PreviousBalance) VALUES ('A Banca', 0), ('B Banca', 0)")
        ' On an empty archive the card screen opens with no rows in its grid.
        Dim screen As ContabilityLibrary.Forms.Card.frmCard = Open(Document.SubEntityType.Card)
        Assert.Equal(0, screen.DGW.RowCount)

        Dim entry As New ContabilityLibrary.Forms.Card.frmCard_Single(0)
        entry.Show()
        Application.DoEvents()
        entry.txtNameComplete.Text = "VISA"
        entry.txtNumber.Text = "4321"
        entry.cmbBank.SelectedValue = 2
        ' The entry form asks a question when OK is clicked. Yes is queued beforehand so the click
        ' goes through without waiting on a dialog.
        xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Enqueue(DialogResult.Yes)
        entry.btnOK.PerformClick()

        screen.btnList.PerformClick()
        Dim saved As Pay.CardRow = Card.GetList("")(0)
        Assert.Equal({"VISA", "4321", "B Banca"}, {saved.NameComplete, saved.CardNumber, saved.BankNameComplete})
        ' After the screen lists, its Id is expected to match the card just saved through the
        ' form.
        Assert.Equal(CLng(saved.Id), screen.Id)
    End Sub

    <Fact>
    Public Sub CardWithPaymentsIsKeptWhenTheRelationshipIsCancelled()
        Dim used As Long = Card.AddNew(NewCard("VISA", "1111", 1))
        Dim free As Long = Card.AddNew(NewCard("MASTERCARD", "2222", 1))
        ' Only the first card gets a payment that points at it. This lets the test compare a
        ' delete that asks a question with one that does not.
        Sql("INSERT INTO Payment (IdCard, Description, PaymentNote, Import) VALUES (" & used & ", 'Benzina', 'agosto', 50)")

        ' With a payment on the card, Delete asks first. Cancel leaves the card in place, and OK
        ' removes it.
        DataPLAN_SDK.Forms.Dialogs.Answers.Enqueue(DialogResult.Cancel)
        Card.Delete(used)
        Assert.Equal(1, Card.GetSingle(used).Count)

        DataPLAN_SDK.Forms.Dialogs.Answers.Enqueue(DialogResult.OK)
        Card.Delete(used)
        Assert.Equal(0, Card.GetSingle(used).Count)

        ' Without payments no question is asked.
        Card.Delete(free)
        ' Both cards are gone here, and no answer was queued for the second delete.
        Assert.Equal(0, Card.GetList("").Count)
    End Sub

    <Fact>
    Public Sub RelationshipsOfABankADocumentAndACardListThePaymentsThatPointAtThem()
        Dim idCard As Long = Card.AddNew(NewCard("VISA", "1111", 7))
        ' One payment sits on bank 7 for document 12, written with SubEntityType 3. The other
        ' payment points only at the card, whose own bank is also 7.
        Sql("INSERT INTO Payment (IdBank, IdCard, IdDocument, EntityName, SubEntityType, Description, PaymentNote, Import) VALUES (7, 0, 12, 'DocumentLibrary', 3, 'Bonifico', 'fattura 12', 100)")
        Sql("INSERT INTO Payment (IdBank, IdCard, IdDocument, EntityName, SubEntityType, Description, PaymentNote, Import) VALUES (0, " & idCard & ", 0, 'ContabilityLibrary', 6, 'Carta', 'pranzo', 30)")

        ' Checking bank 7 is expected to list the payment on that bank and also the card on that
        ' bank. A payment's EntityInfo reads as "Description Note: PaymentNote", and a card's
        ' reads as "Name - Number".
        Dim bank As DataPLAN_SDK.Data.Common.RelationShipDataTable = DataPLAN_SDK.Rules.Common.RelationShip.Check("DataPLAN_SDK", -1, 7)
        Assert.Equal(2, bank.Rows.Count)
        Assert.Equal("Bonifico Note: fattura 12", bank.Rows(0)("EntityInfo"))
        Assert.Equal(Document.GetSubEntityTypeString(Document.SubEntityType.Payment), bank.Rows(0)("SubEntityDescription"))
        Assert.Equal("VISA - 1111", bank.Rows(1)("EntityInfo"))
        Assert.Equal(CInt(Document.SubEntityType.Card), bank.Rows(1)("SubEntityType"))
        Assert.False(bank.Rows(1)("IsTrashed"))

        ' For a document the sub-entity type must match as well. Type 3 finds the payment written
        ' with 3, while type 4 with the same id finds nothing.
        Dim doc As DataPLAN_SDK.Data.Common.RelationShipDataTable = DataPLAN_SDK.Rules.Common.RelationShip.Check("DocumentLibrary", 3, 12)
        Assert.Equal(1, doc.Rows.Count)
        Assert.Equal(0, DataPLAN_SDK.Rules.Common.RelationShip.Check("DocumentLibrary", 4, 12).Rows.Count)

        Dim ofCard As DataPLAN_SDK.Data.Common.RelationShipDataTable = DataPLAN_SDK.Rules.Common.RelationShip.Check("ContabilityLibrary", -1, idCard)
        Assert.Equal("Carta Note: pranzo", ofCard.Rows(0)("EntityInfo"))
        Assert.Equal("ContabilityLibrary", ofCard.Rows(0)("EntityName"))
    End Sub

    <Fact>
    Public Sub APermissionTakenAwayStopsTheRulesBeforeAnyWrite()
        Try
            ' Without Create, AddNew throws, and without Read, GetList throws. The Finally block
            ' gives both rights back, so the last GetList runs, and its zero count shows that the
            ' refused AddNew wrote nothing.
            Security.SetPermission("ContabilityLibrary", Security.PermitionType.Create, False)
            Assert.Throws(Of UnauthorizedAccessException)(Sub() Card.AddNew(NewCard("VISA", "1111", 1)))
            Security.SetPermission("ContabilityLibrary", Security.PermitionType.Read, False)
            Assert.Throws(Of UnauthorizedAccessException)(Sub() Card.GetList(""))
        Finally
            Security.SetPermission("ContabilityLibrary", Security.PermitionType.Create, True)
            Security.SetPermission("ContabilityLibrary", Security.PermitionType.Read, True)
        End Try
        Assert.Equal(0, Card.GetList("").Count)
    End Sub
End Class
