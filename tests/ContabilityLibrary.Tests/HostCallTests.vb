Imports ContabilityLibrary.Rules

''' <summary>The calls the host makes on the plug-in's start, on documents entered as rows.</summary>
Public Class HostCallTests
    Inherits ArchiveTest

    ''' <summary>
    ''' Inserts a document with a reference and returns the highest Id in the table. Right after the
    ''' insert, that is the new row's Id.
    ''' </summary>
    Private Function Doc(ByVal number As Integer, ByVal day As String, ByVal flow As Integer, ByVal total As Double, Optional ByVal trashed As Boolean = False) As Long
        Sql("INSERT INTO DocumentExtra (DocumentNumber, DocumentDate, PeopleName, IsTrashed, Reference, IdFlow, TotalIva) VALUES (" &
            number & ", '" & day & " 00:00:00', 'ROSSI', " & If(trashed, 1, 0) & ", 'rif', " & flow & ", " & total & ")")
        Return CLng(Query("SELECT MAX(Id) FROM DocumentExtra").Rows(0)(0))
    End Function

    ''' <summary>
    ''' Inserts a payment of type 0 for a document, with a fixed date and no bank, card or linked
    ''' payment.
    ''' </summary>
    Private Sub Pay(ByVal idDocument As Long, ByVal flow As Integer, ByVal import As Double)
        Sql("INSERT INTO Payment (IdDocument, IdFlow, Import, EntityName, SubEntityType, DatePayment, IdPaymentType, IdBank, IdCard, IdPayment) VALUES (" &
            idDocument & ", " & flow & ", " & import & ", 'ContabilityLibrary', 0, '2026-01-20 00:00:00', 0, 0, 0, 0)")
    End Sub

    <Fact>
    Public Sub DeadlinesListOnlyOpenDocuments()
        ' Documents 1 and 2 have flow 1 and document 3 has flow 2. Document 4 is trashed and must
        ' never be listed.
        Dim paid As Long = Doc(1, "2026-01-10", 1, 100)
        Dim partly As Long = Doc(2, "2026-01-11", 1, 80)
        Dim open As Long = Doc(3, "2026-01-12", 2, 50)
        Doc(4, "2026-01-13", 1, 70, trashed:=True)
        ' Document 1 is paid in full (100 of 100). Document 2 is paid 30 of 80, and document 3
        ' gets nothing.
        Pay(paid, 1, 100)
        Pay(partly, 1, 30)

        Dim deadlines As DataPLAN_SDK.Data.Common.DeadlineDataTable = Library.DeadlineGetList()
        ' Rows are sorted by Id because the deadline list's own order is not asserted.
        Dim rows As DataPLAN_SDK.Data.Common.DeadlineRow() = deadlines.Cast(Of DataPLAN_SDK.Data.Common.DeadlineRow)().OrderBy(Function(r) r.Id).ToArray()
        ' Only the partly paid and the unpaid documents remain. The fully paid one and the trashed
        ' one drop out.
        Assert.Equal({CInt(partly), CInt(open)}, rows.Select(Function(r) r.Id).ToArray())
        ' The deadline date is the document date, 2026-01-11 for document 2.
        Assert.Equal(New Date(2026, 1, 11), rows(0).DeadlineDate)
        Assert.Equal("Da saldare", rows(0).Reason)
        Assert.Equal("ContabilityLibrary", rows(1).EntityName)
        Assert.Equal(Document.GetSubEntityTypeString(Document.SubEntityType.Extra), rows(1).SubEntityDescription)
        Assert.NotEmpty(rows(1).Image)

        ' Without the right to read, the host is told so, not handed an empty list.
        Try
            ' The `Finally` below gives the read right back even if the assertion fails, so later
            ' tests still see the library as readable.
            DataPLAN_SDK.Rules.Security.Common.SetPermission("ContabilityLibrary", DataPLAN_SDK.Rules.Security.Common.PermitionType.Read, False)
            Assert.Throws(Of UnauthorizedAccessException)(Sub() Library.DeadlineGetList())
        Finally
            DataPLAN_SDK.Rules.Security.Common.SetPermission("ContabilityLibrary", DataPLAN_SDK.Rules.Security.Common.PermitionType.Read, True)
        End Try
    End Sub

    <Fact>
    Public Sub TheBinRestoresADocumentWithAHistoryRowAndRemovesItForGood()
        ' A trashed document is left out of the document list.
        Dim id As Long = Doc(1, "2026-02-01", 1, 10, trashed:=True)
        Assert.Empty(DocumentExtra.GetList(New DocumentExtra.SearchFilter).Rows)

        ' Restoring clears the trash flag and writes one history row whose action is the untrash
        ' action.
        Library.EntityUnTrash(Document.SubEntityType.Extra, id)
        Assert.Equal(id, DocumentExtra.GetList(New DocumentExtra.SearchFilter)(0).Id)
        Dim history As ContabilityLibrary.Data.DocumentExtra.DocumentExtra_HistoryDataTable = DocumentExtra.GetHistoryList(id)
        Assert.Equal(1, history.Count)
        Assert.Equal(CShort(DataPLAN_SDK.Rules.Common.Trash.ActionType.UnTrash), history(0).HistoryIdAction)
        Assert.Equal("Ripristinato dal cestino", history(0).HistoryAction)
        Assert.False(history(0).IsTrashed)

        ' Removal deletes the row outright, so the table, which held only this document, ends up
        ' empty.
        Library.EntityRemove(Document.SubEntityType.Extra, id)
        Assert.Equal(0L, CLng(Query("SELECT COUNT(*) FROM DocumentExtra").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub SubEntityTypesAreNineRowsWithTheirLabels()
        Dim DT As DocumentLibrary.Data.Common.DocumentTypeDetailsDataTable = Document.GetSubEntityType()
        Dim rows As DocumentLibrary.Data.Common.DocumentTypeDetailsRow() = DT.Cast(Of DocumentLibrary.Data.Common.DocumentTypeDetailsRow)().ToArray()
        ' The sub-entity types come back as values 0 to 8, in order.
        Assert.Equal(Enumerable.Range(0, 9).ToArray(), rows.Select(Function(r) r.SubEntityType).ToArray())
        Assert.Equal({"Documento extra", "Contabilità", "Prima nota", "Pagamenti documenti", "Movimenti cassa", "Movimenti banca",
                      "Movimenti carta di credito", "Estratto conto", "Carta di credito"}, rows.Select(Function(r) CStr(r("SubEntityDescription"))).ToArray())
        Assert.All(rows, Sub(r) Assert.Equal("ContabilityLibrary", r.EntityName))
        ' A value past the last type, here 9, gives the fallback label "Errore!!!".
        Assert.Equal("Errore!!!", Document.GetSubEntityTypeString(CType(9, Document.SubEntityType)))
    End Sub
End Class
