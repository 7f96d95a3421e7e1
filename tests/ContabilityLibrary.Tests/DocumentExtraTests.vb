Imports ContabilityLibrary.Rules
Imports Extra = ContabilityLibrary.Data.DocumentExtra
Imports Features = DataPLAN_SDK.Data.Common.Feature_Entity_DefaultDataTable
Imports Feature = DataPLAN_SDK.Data.Common.Feature_Entity_DefaultRow
Imports Flow = DataPLAN_SDK.Rules.Common.Contability.Flow

Public Class DocumentExtraTests
    Inherits ArchiveTest

    ''' <summary>
    ''' An id of 0 makes a new document, and passing an existing id gives Modify the row to update.
    ''' </summary>
    Private Shared Function Doc(ByVal number As String, ByVal day As Date, ByVal people As String, ByVal flow As Flow, ByVal total As Double, Optional ByVal id As Long = 0) As Extra.DocumentExtraDataTable
        Dim DT As New Extra.DocumentExtraDataTable
        Dim row As Extra.DocumentExtraRow = DT.NewDocumentExtraRow()
        row.Id = id
        row.DocumentNumber = number
        row.DocumentDate = day
        row.PeopleName = people
        row.Reference = "rif"
        row.IdFlow = flow
        row.TotalIva = total
        row.IsTrashed = False
        DT.Rows.Add(row)
        Return DT
    End Function

    ''' <summary>The entity's default features (Colore: text, Codice: exact), with the values given.</summary>
    Private Shared Function Values(ByVal ParamArray given() As String) As Features
        ' Takes the entity's default features in the order GetList returns them and overwrites
        ' their values by position. There must be at least as many defaults as values given.
        Dim DT As Features = DataPLAN_SDK.Rules.Common.Feature_Entity_Default.GetList("ContabilityLibrary", Nothing)
        For i As Integer = 0 To given.Length - 1
            CType(DT.Rows(i), Feature).FeatureValue = given(i)
        Next
        Return DT
    End Function

    Private Sub DefaultFeatures()
        ' Colore has type 5 and Codice type 1. The third row belongs to another entity, so GetList
        ' for ContabilityLibrary should not return it, and the tests that expect two features rely
        ' on this.
        Sql("INSERT INTO Feature_Entity_Default (EntityName, Name, IdType, FeatureValue) VALUES ('ContabilityLibrary', 'Colore', 5, ''), ('ContabilityLibrary', 'Codice', 1, ''), ('DocumentLibrary', 'Altro', 1, '')")
    End Sub

    Private Shared Function Add(ByVal number As String, ByVal day As Date, ByVal people As String, ByVal flow As Flow, ByVal total As Double, ByVal ParamArray given() As String) As Long
        Return DocumentExtra.AddNew(Doc(number, day, people, flow, total), Values(given))
    End Function

    Private Shared Function Ids(ByVal DT As DataTable) As Long()
        ' The ids are sorted so that the comparisons do not depend on the order the query returns
        ' rows in.
        Return DT.Rows.Cast(Of DataRow)().Select(Function(r) CLng(r("Id"))).OrderBy(Function(i) i).ToArray()
    End Function

    <Fact>
    Public Sub AddNewWritesTheDocumentAHistoryRowAndItsFeatures()
        DefaultFeatures()
        Dim id As Long = Add("7", New Date(2026, 3, 5), "ROSSI", Flow.In, 120, "rosso", "A1")

        Dim saved As Extra.DocumentExtraRow = DocumentExtra.GetSingle(id)(0)
        Assert.Equal("7", saved.DocumentNumber)
        Assert.Equal(New Date(2026, 3, 5), saved.DocumentDate)
        Assert.Equal("ROSSI", saved.PeopleName)
        Assert.Equal(120.0, saved.TotalIva)

        Dim history As Extra.DocumentExtra_HistoryDataTable = DocumentExtra.GetHistoryList(id)
        Assert.Equal(1, history.Count)
        Assert.Equal("7", history(0).DocumentNumber)
        ' The insert leaves one history row, stamped with the current user and the action
        ' "Inserimento".
        Assert.Equal(DataPLAN_SDK.Rules.Security.Common.UserName, history(0).HistoryUser)
        Assert.Equal("Inserimento", history(0).HistoryAction)

        Dim stored As Features = DocumentExtra_Feature.GetList(id)
        Assert.Equal({"rosso", "A1"}, stored.Cast(Of Feature)().Select(Function(r) r.FeatureValue).ToArray())
        ' Each stored feature keeps the type of its default, 5 for Colore and 1 for Codice.
        Assert.Equal({5, 1}, stored.Cast(Of Feature)().Select(Function(r) r.IdType).ToArray())
    End Sub

    <Fact>
    Public Sub ModifyReplacesTheFeaturesAndAddsAModifyHistoryRow()
        DefaultFeatures()
        Dim id As Long = Add("7", New Date(2026, 3, 5), "ROSSI", Flow.In, 120, "rosso", "A1")

        ' The empty value for Codice is still stored. A count of 2 feature rows shows that Modify
        ' replaced the two old rows instead of adding two more.
        DocumentExtra.Modify(Doc("8", New Date(2026, 3, 6), "BIANCHI", Flow.Out, 90, id), Values("verde", ""))

        Dim saved As Extra.DocumentExtraRow = DocumentExtra.GetSingle(id)(0)
        Assert.Equal("BIANCHI", saved.PeopleName)
        Assert.Equal(CLng(Flow.Out), saved.IdFlow)
        Assert.Equal({"verde", ""}, DocumentExtra_Feature.GetList(id).Cast(Of Feature)().Select(Function(r) r.FeatureValue).ToArray())
        Assert.Equal(2L, CLng(Query("SELECT COUNT(*) FROM DocumentExtra_Feature").Rows(0)(0)))

        Dim history As Extra.DocumentExtra_HistoryDataTable = DocumentExtra.GetHistoryList(id)
        ' Modify adds a second history row that holds the new values, after the insert row.
        Assert.Equal({"Inserimento", "Modifica"}, history.Cast(Of Extra.DocumentExtra_HistoryRow)().Select(Function(r) r.HistoryAction).ToArray())
        Assert.Equal("BIANCHI", history(1).PeopleName)
    End Sub

    <Fact>
    Public Sub TrashHidesTheDocumentFromTheListAndTheContability()
        Dim kept As Long = Add("1", New Date(2026, 1, 10), "ROSSI", Flow.In, 100)
        Dim trashed As Long = Add("2", New Date(2026, 1, 11), "BIANCHI", Flow.Out, 50)

        ' Trash keeps the row with IsTrashed set and adds a history row. The document then drops
        ' out of both GetList and GetContability when their filters are empty.
        DocumentExtra.Trash(trashed)

        Assert.Equal({kept}, Ids(DocumentExtra.GetList(New DocumentExtra.SearchFilter)))
        Assert.Equal({kept}, Ids(DocumentExtra.GetContability(New DataPLAN_SDK.Rules.Common.Contability.SearchFilter)))
        Assert.True(DocumentExtra.GetSingle(trashed)(0).IsTrashed)
        Assert.Equal("Spostato nel cestino", DocumentExtra.GetHistoryList(trashed)(1).HistoryAction)
    End Sub

    <Fact>
    Public Sub NextNumberIsTheHighestOfTheYearPlusOne()
        ' The numbers are strings but are compared as numbers. "10" is above "9", so 2026 gives 11
        ' rather than 10.
        Add("9", New Date(2026, 2, 1), "A", Flow.In, 1)
        Add("10", New Date(2026, 2, 2), "B", Flow.In, 1)
        Add("2", New Date(2026, 2, 3), "C", Flow.Out, 1)
        Add("40", New Date(2025, 12, 31), "D", Flow.In, 1)
        DocumentExtra.Trash(Add("30", New Date(2026, 2, 4), "E", Flow.In, 1))

        ' The 2025 document counts only for 2025. The trashed "30" is ignored, otherwise 2026
        ' would give 31, and a year with no documents gives 1.
        Assert.Equal(11S, DocumentExtra.GetLastNumber(2026))
        Assert.Equal(41S, DocumentExtra.GetLastNumber(2025))
        Assert.Equal(1S, DocumentExtra.GetLastNumber(2024))
    End Sub

    <Fact>
    Public Sub IsNumberPresentIgnoresTheDocumentItselfAndTrashedOnes()
        Dim id As Long = Add("5", New Date(2026, 4, 1), "A", Flow.In, 1)
        DocumentExtra.Trash(Add("6", New Date(2026, 4, 2), "B", Flow.In, 1))

        ' The third argument is an id to leave out of the check. With 0 nothing is left out, with
        ' the document's own id its number is not found, and the trashed number 6 is never found.
        Assert.True(DocumentExtra.IsNumberPresent(5, 2026, 0))
        Assert.False(DocumentExtra.IsNumberPresent(5, 2026, id))
        Assert.False(DocumentExtra.IsNumberPresent(5, 2025, 0))
        Assert.False(DocumentExtra.IsNumberPresent(6, 2026, 0))
    End Sub

    <Fact>
    Public Sub ListFiltersByNumberPersonFlowAndFeature()
        DefaultFeatures()
        Dim first As Long = Add("12", New Date(2026, 5, 1), "ROSSI MARIO", Flow.In, 10, "rosso scuro", "A1")
        Dim second As Long = Add("3", New Date(2026, 5, 2), "BIANCHI", Flow.Out, 20, "verde", "A1")
        Dim third As Long = Add("4", New Date(2025, 5, 3), "ROSSINI", Flow.Out, 30, "rosa d'oro", "B'2")
        ' A text feature defined after the documents were saved, left empty in every search.
        Sql("INSERT INTO Feature_Entity_Default (EntityName, Name, IdType, FeatureValue) VALUES ('ContabilityLibrary', 'Note', 5, '')")

        Dim list As Func(Of DocumentExtra.SearchFilter, Long()) = Function(f) Ids(DocumentExtra.GetList(f))
        ' The number must match exactly. The person matches any part, ignoring case, so "rossi"
        ' finds "ROSSI MARIO" and "ROSSINI". The flow filter is a string, and given criteria must
        ' all hold.
        Assert.Equal({first}, list(New DocumentExtra.SearchFilter With {.DocumentNumber = "12"}))
        Assert.Equal({first, third}, list(New DocumentExtra.SearchFilter With {.People = "rossi"}))
        Assert.Equal({second, third}, list(New DocumentExtra.SearchFilter With {.IdFlow = CInt(Flow.Out).ToString()}))
        Assert.Equal({third}, list(New DocumentExtra.SearchFilter With {.People = "ROSSI", .IdFlow = "2"}))

        ' Text features match a part of the value, the others the whole value; criteria combine.
        Dim byFeature As New DocumentExtra.SearchFilter
        ' Filter row 0 is Colore, a text feature, and row 1 is Codice, matched exactly. "ross" is
        ' part of "rosso scuro" only, "A" equals no code, and "A1" equals two codes. "verde" on
        ' top of "A1" narrows the result to the second document. An empty value sets no criterion.
        byFeature.Feature.Rows(0)("FeatureValue") = "ross"
        Assert.Equal({first}, list(byFeature))
        byFeature.Feature.Rows(0)("FeatureValue") = ""
        byFeature.Feature.Rows(1)("FeatureValue") = "A"
        Assert.Empty(list(byFeature))
        byFeature.Feature.Rows(1)("FeatureValue") = "A1"
        Assert.Equal({first, second}, list(byFeature))
        byFeature.Feature.Rows(0)("FeatureValue") = "verde"
        Assert.Equal({second}, list(byFeature))
        ' A value with an apostrophe, in either kind of feature.
        byFeature.Feature.Rows(0)("FeatureValue") = "d'oro"
        byFeature.Feature.Rows(1)("FeatureValue") = "B'2"
        Assert.Equal({third}, list(byFeature))
    End Sub

    <Fact>
    Public Sub ValidatedRefusesAnEmptyNumber()
        ' An empty number is refused with a message about "numero del documento", and so is a null
        ' one.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() Add("", Today, "A", Flow.In, 1))
        Assert.Contains("numero del documento", ex.Message)
        Dim noNumber As Extra.DocumentExtraDataTable = Doc("1", Today, "A", Flow.In, 1)
        noNumber(0).SetDocumentNumberNull()
        Assert.ThrowsAny(Of Exception)(Sub() DocumentExtra.AddNew(noNumber, Values()))

        Dim id As Long = Add("1", Today, "A", Flow.In, 1)
        ' A Modify with an empty number also throws. The row, the list and the history all stay as
        ' the insert left them, so nothing of the refused call was written.
        Assert.ThrowsAny(Of Exception)(Sub() DocumentExtra.Modify(Doc("", Today, "B", Flow.In, 1, id), Values()))
        Assert.Equal("A", DocumentExtra.GetSingle(id)(0).PeopleName)
        Assert.Equal(1, DocumentExtra.GetList(New DocumentExtra.SearchFilter).Count)
        Assert.Equal(1, DocumentExtra.GetHistoryList(id).Count)
    End Sub

    <Fact>
    Public Sub ContabilityGivesTotalsAndTheBalanceLessThePaymentsOfEachDocument()
        Dim incoming As Long = Add("1", New Date(2026, 6, 1), "ROSSI", Flow.In, 200)
        Dim outgoing As Long = Add("2", New Date(2026, 6, 2), "BIANCHI", Flow.Out, 100)
        ' Writes payment rows directly, so the test controls the entity name and sub-entity type
        ' of each.
        Dim pay As Action(Of Long, Flow, Double, String, Integer) =
            Sub(idDocument, flow, import, entity, subEntity) Sql("INSERT INTO Payment (IdDocument, IdFlow, Import, EntityName, SubEntityType, DatePayment, IdPaymentType, IdBank, IdCard, IdPayment) VALUES (" &
                                                                 idDocument & ", " & CInt(flow) & ", " & import & ", '" & entity & "', " & subEntity & ", '2026-06-03 00:00:00', 0, 0, 0, 0)")
        pay(incoming, Flow.In, 50, "ContabilityLibrary", 0)
        pay(incoming, Flow.In, 30, "ContabilityLibrary", 0)
        pay(outgoing, Flow.Out, 100, "ContabilityLibrary", 0)
        ' Payments of another kind of document with the same id are not this document's.
        pay(incoming, Flow.In, 7, "DocumentLibrary", 0)
        ' Only ContabilityLibrary payments with sub-entity 0 count. The incoming document has paid
        ' 50 + 30 = 80, so its balance is 200 - 80 = 120. The 7 and the 9 are left out.
        pay(incoming, Flow.In, 9, "ContabilityLibrary", CInt(Document.SubEntityType.PaymentCash))

        Dim DT As DataPLAN_SDK.Data.Common.ContabilityDocumentDataTable = DocumentExtra.GetContability(New DataPLAN_SDK.Rules.Common.Contability.SearchFilter)
        Assert.Equal(2, DT.Count)
        Dim inRow As DataPLAN_SDK.Data.Common.ContabilityDocumentRow = DT.Cast(Of DataPLAN_SDK.Data.Common.ContabilityDocumentRow)().Single(Function(r) r.Id = incoming)
        Assert.Equal(200.0, inRow.InTotalIva)
        Assert.Equal(0.0, inRow.OutTotalIva)
        Assert.Equal(80.0, inRow.PaymentTotalIva)
        Assert.Equal(120.0, inRow.BalanceTotalIva)
        Dim outRow As DataPLAN_SDK.Data.Common.ContabilityDocumentRow = DT.Cast(Of DataPLAN_SDK.Data.Common.ContabilityDocumentRow)().Single(Function(r) r.Id = outgoing)
        Assert.Equal(100.0, outRow.OutTotalIva)
        ' The outgoing document was paid its full 100, so nothing is left open.
        Assert.Equal(0.0, outRow.BalanceTotalIva)

        Assert.Equal({outgoing}, Ids(DocumentExtra.GetContability(New DataPLAN_SDK.Rules.Common.Contability.SearchFilter With {.IdFlow = Flow.Out})))
        ' A DocumentDateTo of 1 June keeps the document dated that day and drops the 2 June one,
        ' so the end date is included.
        Assert.Equal({incoming}, Ids(DocumentExtra.GetContability(New DataPLAN_SDK.Rules.Common.Contability.SearchFilter With {.DocumentDateTo = New Date(2026, 6, 1).ToString()})))
    End Sub

    <Fact>
    Public Sub FirstNoteSplitsATotalIntoTaxableAndTax()
        ' A total of 120 splits into 100 taxable and 20 tax, and 60 splits into 50 and 10. The Out
        ' columns of the In row stay null.
        Add("1", New Date(2026, 7, 1), "ROSSI", Flow.In, 120)
        Add("2", New Date(2026, 7, 2), "BIANCHI", Flow.Out, 60)

        Dim DT As DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable = DocumentExtra.GetFirstNote(New DataPLAN_SDK.Rules.Common.Contability.SearchFilter)
        Assert.Equal(2, DT.Rows.Count)
        Assert.Equal(100.0, CDbl(DT.Rows(0)("InTaxable")), 6)
        Assert.Equal(20.0, CDbl(DT.Rows(0)("InTax")), 6)
        Assert.Equal(50.0, CDbl(DT.Rows(1)("OutTaxable")), 6)
        Assert.Equal(10.0, CDbl(DT.Rows(1)("OutTax")), 6)
        Assert.True(IsDBNull(DT.Rows(0)("OutTaxable")))
    End Sub

    <Fact>
    Public Sub HistoryOfAUserListsItsActionsInTheDates()
        Dim first As Long = Add("1", New Date(2026, 8, 1), "ROSSI", Flow.In, 10)
        Dim second As Long = Add("2", New Date(2026, 8, 2), "BIANCHI", Flow.In, 10)
        DocumentExtra.Trash(first)

        Dim user As String = DataPLAN_SDK.Rules.Security.Common.UserName
        ' The user's actions between yesterday and today come back as two rows for the first
        ' document (insert, then bin) followed by the second document's insert. Each row carries
        ' the document name and the entity name.
        Dim actions As DataPLAN_SDK.Data.Security.Security_UserActionDataTable = DocumentExtra.GetHistoryList(user, Today.AddDays(-1), Today)
        Assert.Equal({first, first, second}, actions.Rows.Cast(Of DataRow)().Select(Function(r) CLng(r("Id"))).ToArray())
        Assert.Equal({"Inserimento", "Spostato nel cestino", "Inserimento"}, actions.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("HistoryAction"))).ToArray())
        Assert.Contains("BIANCHI", CStr(actions.Rows(2)("Name")))
        Assert.Equal("ContabilityLibrary", actions.Rows(0)("EntityName"))

        ' An empty user lists everyone's actions. An unknown user, or a range that ends two days
        ' ago, finds none.
        Assert.Equal(3, DocumentExtra.GetHistoryList("", Today.AddDays(-1), Today).Rows.Count)
        Assert.Equal(0, DocumentExtra.GetHistoryList("nessuno", Today.AddDays(-1), Today).Rows.Count)
        Assert.Equal(0, DocumentExtra.GetHistoryList(user, Today.AddDays(-3), Today.AddDays(-2)).Rows.Count)
    End Sub

    <Fact>
    Public Sub TheScreenFromTheMenuListsTheSavedDocuments()
        DefaultFeatures()
        ' Number 4 exists this year, so a new form proposes 5.
        Dim byRules As Long = Add("4", New Date(Today.Year, 1, 1), "ROSSI", Flow.In, 10)

        ' A document entered through its form: the next number of the year is proposed.
        Dim form As New ContabilityLibrary.Forms.DocumentExtra.frmDocumentExtra_Single(0)
        form.Show()
        Assert.Equal("5", form.txtNumber.Text)
        form.txtPeople.Text = "VERDI"
        form.cmbFlow.SelectedIndex = 1
        ' Flow index 1 is saved as Out, as checked further down. The large total with cents checks
        ' that the amount is kept exactly through saving and listing.
        form.txtTotal.Value = 1234567.89
        ' The first feature row is Colore, so "giallo" is stored as its value.
        form.DGWFeature.Rows(0).Cells(form.ColumnFeatureValue.Index).Value = "giallo"
        xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Enqueue(DialogResult.Yes)
        form.btnOK.PerformClick()
        Assert.Equal(DialogResult.OK, form.DialogResult)

        Dim screen As ContabilityLibrary.Forms.DocumentExtra.frmDocumentExtra = Open(Document.SubEntityType.Extra)
        Dim rows As DataGridViewRow() = screen.DGW.Rows.Cast(Of DataGridViewRow)().ToArray()
        Assert.Equal(2, rows.Length)
        Assert.Equal({"4", "5"}, rows.Select(Function(r) CStr(r.Cells(screen.DocumentNumber.Index).Value)).OrderBy(Function(n) n).ToArray())
        Dim entered As DataGridViewRow = rows.Single(Function(r) CStr(r.Cells(screen.PeopleName.Index).Value) = "VERDI")
        Assert.Equal(1234567.89, CDbl(entered.Cells(screen.TotalIva.Index).Value))
        Assert.Equal("giallo", DocumentExtra_Feature.GetList(CLng(entered.Cells(0).Value)).Rows(0)("FeatureValue"))
        Assert.Equal(CLng(Flow.Out), DocumentExtra.GetSingle(CLng(entered.Cells(0).Value))(0).IdFlow)
        Assert.Equal("Trovati: 2", screen.lblRowCount.Text)

        ' Opened again, the document shows its history.
        Dim again As New ContabilityLibrary.Forms.DocumentExtra.frmDocumentExtra_Single(CLng(entered.Cells(0).Value))
        again.Show()
        Assert.Equal("Inserimento", again.DGWHistory.Rows(0).Cells(again.ColumnHistoryAction.Index).Value)
        ' OK without a change keeps the amount to the cent.
        xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Enqueue(DialogResult.Yes)
        again.btnOK.PerformClick()
        Assert.Equal(1234567.89, DocumentExtra.GetSingle(CLng(entered.Cells(0).Value))(0).TotalIva)
    End Sub

    <Fact>
    Public Sub DefaultFeaturesAreKeptAsSetInTheirWindow()
        DefaultFeatures()
        Dim window As New ContabilityLibrary.Forms.DocumentExtra.frmDocumentExtra_Feature_Default
        window.Show()
        ' Only the entity's two defaults are shown. The added row's type text "Valore esatto" is
        ' saved as IdType 1, and the new row is listed after the existing two.
        Dim shown As DataTable = window.DGW.DataSource
        Assert.Equal(2, shown.Rows.Count)
        shown.Rows(0)("FeatureValue") = "blu"
        Dim added As DataRow = shown.NewRow()
        added("Name") = "Taglia"
        added("TypeText") = "Valore esatto"
        shown.Rows.Add(added)
        window.btnOK.PerformClick()

        Dim saved As Features = DataPLAN_SDK.Rules.Common.Feature_Entity_Default.GetList("ContabilityLibrary", Nothing)
        Assert.Equal({"Colore", "Codice", "Taglia"}, saved.Rows.Cast(Of Feature)().Select(Function(r) r.Name).ToArray())
        Assert.Equal("blu", CType(saved.Rows(0), Feature).FeatureValue)
        Assert.Equal(1, CType(saved.Rows(2), Feature).IdType)
    End Sub

    <Fact>
    Public Sub WithoutEditRightsNoKeyOrDoubleClickOfTheListsOpensOrTrashes()
        Dim id As Long = Add("1", Today, "ROSSI", Flow.In, 10)
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' Reflection calls the protected OnKeyDown and OnMouseDoubleClick handlers directly, as a
        ' real key press or double click would reach them.
        Dim press As Action(Of Control, Keys) = Sub(c, k) GetType(Control).GetMethod("OnKeyDown", flags).Invoke(c, {New KeyEventArgs(k)})
        Dim doubleClick As Action(Of Control) = Sub(c) GetType(Control).GetMethod("OnMouseDoubleClick", flags).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
        Dim opened As Integer = 0
        ' Every 50 ms the timer finds any visible modal form, counts it and cancels it. An editor
        ' opened by mistake therefore neither blocks the test nor goes unnoticed.
        Using watch As New Timer With {.Interval = 50}
            AddHandler watch.Tick, Sub()
                                       For Each editor As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToArray()
                                           opened += 1
                                           editor.DialogResult = DialogResult.Cancel
                                       Next
                                   End Sub
            watch.Start()
            ' Answers held for a question or an error, so that a failure can't wait on a dialog.
            For i As Integer = 1 To 4
                xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Enqueue(DialogResult.Yes)
            Next
            Try
                ' Without Modify, F2, F3, Delete and a double click on the extra list must open
                ' nothing and trash nothing.
                DataPLAN_SDK.Rules.Security.Common.SetPermission("ContabilityLibrary", DataPLAN_SDK.Rules.Security.Common.PermitionType.Modify, False)
                Dim list As ContabilityLibrary.Forms.DocumentExtra.frmDocumentExtra = Open(Document.SubEntityType.Extra)
                For Each key As Keys In {Keys.F2, Keys.F3, Keys.Delete}
                    press(list, key)
                Next
                doubleClick(list.DGW)

                ' Write is removed too before the first note, contability and payment screens are
                ' opened.
                DataPLAN_SDK.Rules.Security.Common.SetPermission("ContabilityLibrary", DataPLAN_SDK.Rules.Security.Common.PermitionType.Write, False)
                Dim note As ContabilityLibrary.Forms.FirstNote.frmFirstNote = Open(Document.SubEntityType.FirstNote)
                Assert.Equal(1, note.DGW.RowCount)
                Dim contability As ContabilityLibrary.Forms.Contability.frmContability = Open(Document.SubEntityType.Contability)
                ' The payment is written after the contability screen is open but before the
                ' payment screen, which lists it.
                Sql("INSERT INTO Payment (IdFlow, DatePayment, IdPaymentType, IdDocument, Import, EntityName, SubEntityType, IdPayment) VALUES (1, '" & Today.ToString("yyyy-MM-dd") & "', 2, " & id & ", 4, 'ContabilityLibrary', 0, 0)")
                Dim payments As ContabilityLibrary.Forms.Payment.frmPayment = Open(Document.SubEntityType.Payment)
                Assert.Equal(1, payments.DGW.RowCount)
                For Each screen As Form In {note, contability, payments}
                    press(screen, Keys.F2)
                    press(screen, Keys.Delete)
                    doubleClick(screen.Controls.Find("DGW", True).Single())
                Next
            Finally
                DataPLAN_SDK.Rules.Security.Common.SetPermission("ContabilityLibrary", DataPLAN_SDK.Rules.Security.Common.PermitionType.Modify, True)
                DataPLAN_SDK.Rules.Security.Common.SetPermission("ContabilityLibrary", DataPLAN_SDK.Rules.Security.Common.PermitionType.Write, True)
            End Try
        End Using
        ' No editor opened, and all four queued answers are still waiting, so no question was
        ' asked. The document is not in the bin, and the payment is still there.
        Assert.Equal(0, opened)
        Assert.Equal(4, xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Count)
        Assert.False(DocumentExtra.GetSingle(id)(0).IsTrashed)
        Assert.Equal(1, Payment.GetList(New Payment.SearchFilter).Count)
    End Sub
End Class
