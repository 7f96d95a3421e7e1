Imports ContabilityLibrary.Rules
Imports Flow = DataPLAN_SDK.Rules.Common.Contability.Flow
Imports FirstNoteTable = DataPLAN_SDK.Data.Common.ContabilityFirstNoteDocumentDataTable

Public Class FirstNoteTests
    Inherits ArchiveTest

    ''' <summary>
    ''' First day of the current month, fixed when the test object is built. The screen opens on the
    ''' current month, so the screen test places its rows on this date and one month earlier.
    ''' </summary>
    Private ReadOnly ThisMonth As Date = New Date(Today.Year, Today.Month, 1)

    ''' <summary>
    ''' Writes a Payment row straight into the table with SQL, so none of the Payment rules run: no
    ''' validation, no second giro leg and no document totals. Only the ids passed in are set; the
    ''' rest stay 0.
    ''' </summary>
    Private Sub Movement(ByVal type As Payment.PaymentType, ByVal flow As Flow, ByVal import As Double, ByVal day As Date,
                         Optional ByVal idBank As Integer = 0, Optional ByVal idCard As Integer = 0, Optional ByVal idDocument As Integer = 0, Optional ByVal idPayment As Integer = 0)
        Sql("INSERT INTO Payment (IdFlow, DatePayment, IdPaymentType, Description, IdDocument, IdBank, IdCard, Import, EntityName, SubEntityType, IdPayment) VALUES (" &
            CInt(flow) & ", '" & day.ToString("yyyy-MM-dd") & " 00:00:00', " & CInt(type) & ", 'mov', " & idDocument & ", " & idBank & ", " & idCard & ", " & import & ", 'ContabilityLibrary', 0, " & idPayment & ")")
    End Sub

    ''' <summary>
    ''' Writes a document that is not trashed. `TotalIva` holds the document total that the screen
    ''' splits into taxable amounts.
    ''' </summary>
    Private Sub Document(ByVal number As Integer, ByVal day As Date, ByVal flow As Flow, ByVal total As Double)
        Sql("INSERT INTO DocumentExtra (DocumentNumber, DocumentDate, PeopleName, IsTrashed, IdFlow, TotalIva) VALUES (" & number & ", '" & day.ToString("yyyy-MM-dd") & " 00:00:00', 'Rossi', 0, " & CInt(flow) & ", " & total & ")")
    End Sub

    ''' <summary>
    ''' Returns the values of one column in row order, skipping rows where the column is DBNull. An
    ''' assertion therefore sees only the rows that fill that column, not every row of the first
    ''' note.
    ''' </summary>
    Private Shared Function Column(ByVal DT As FirstNoteTable, ByVal name As String) As Double()
        Return DT.Rows.Cast(Of DataRow)().Where(Function(r) Not IsDBNull(r(name))).Select(Function(r) CDbl(r(name))).ToArray()
    End Function

    <Fact>
    Public Sub EachKindOfPaymentGoesInItsColumn()
        ' The date falls inside the May filter used below, so these movements are counted.
        Dim day As New Date(2026, 5, 10)
        Movement(Payment.PaymentType.CASH, Flow.Out, 11, day, idDocument:=4)
        Movement(Payment.PaymentType.CARD, Flow.Out, 22, day, idCard:=1)
        Movement(Payment.PaymentType.DEPOSIT, Flow.In, 33, day, idBank:=1)
        Movement(Payment.PaymentType.GIRO, Flow.Out, 44, day, idBank:=1)
        ' The incoming leg of the giro, on the other bank, carries a non-zero `IdPayment` as a
        ' linked leg does.
        Movement(Payment.PaymentType.GIRO, Flow.In, 44, day, idBank:=2, idPayment:=4)
        ' Dated one month later, so it falls outside the filter and 55 must appear in no column.
        Movement(Payment.PaymentType.CASH, Flow.Out, 55, day.AddMonths(1), idDocument:=4)

        Dim DT As FirstNoteTable = Payment.GetFirstNote(New DataPLAN_SDK.Rules.Common.Contability.SearchFilter With {.DocumentDateFrom = "2026-05-01", .DocumentDateTo = "2026-05-31"})
        ' A deposit leaves the cash desk and enters the bank.
        Assert.Equal({11.0, 33.0}, Column(DT, "OutCash"))
        ' Only the card movement of 22 fills the card column.
        Assert.Equal({22.0}, Column(DT, "OutCard"))
        ' The bank-in column gets the deposit of 33 and the incoming giro leg of 44. The outgoing
        ' leg is checked in the next line.
        Assert.Equal({33.0, 44.0}, Column(DT, "InCashOut"))
        Assert.Equal({44.0}, Column(DT, "OutCashOut"))
    End Sub

    <Fact>
    Public Sub ScreenShowsTheMonthOfBothPartsAndPreviewsIt()
        ' The assertions expect a total of 120 to show as 100 taxable, and 60 (next line) as 50, a
        ' ratio of 1.2. The values are rounded to two places before comparing, so a fractional
        ' division result still matches.
        Document(1, ThisMonth, Flow.In, 120)
        Document(2, ThisMonth.AddMonths(-1), Flow.Out, 60)
        ' This month then holds two first-note rows: document 1 and this cash payment of 70.
        Movement(Payment.PaymentType.CASH, Flow.In, 70, ThisMonth, idDocument:=1)

        Dim screen As ContabilityLibrary.Forms.FirstNote.frmFirstNote = Open(SubEntityType.FirstNote)
        Dim rows As FirstNoteTable = screen.DGW.DataSource
        ' Document 2, dated last month, is not among this month's rows.
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal({100.0}, Column(rows, "InTaxable").Select(Function(v) Math.Round(v, 2)).ToArray())
        Assert.Equal({70.0}, Column(rows, "InCash"))

        ' The previous month shows only document 2, whose 60 appears as 50 taxable.
        screen.btnMonthPrevious.PerformClick()
        Assert.Equal({50.0}, Column(screen.DGW.DataSource, "OutTaxable").Select(Function(v) Math.Round(v, 2)).ToArray())
        ' Coming back restores this month's two rows.
        screen.btnMonthNext.PerformClick()
        Assert.Equal(2, screen.DGW.RowCount)

        ' The combos choose the month that the list button loads.
        screen.cmbYear.SelectedIndex -= 1
        ' One year back, in the same month, there is no data, so the list is empty. The next lines
        ' restore the year so the preview below covers this month.
        screen.btnList.PerformClick()
        Assert.Equal(0, screen.DGW.RowCount)
        screen.cmbYear.SelectedIndex += 1
        screen.btnList.PerformClick()

        screen.btnPrintPreview.PerformClick()
        ' `Single` fails if no open form, or more than one, has a title starting with "Anteprima".
        ' This checks that the button opened exactly one preview.
        Dim preview As Form = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Text.StartsWith("Anteprima"))
        Dim grid As DataGridView = preview.Controls.OfType(Of DataGridView)().Single()
        Assert.Equal(2, grid.RowCount)
        Assert.Contains("InCash", grid.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.DataPropertyName))
        ' The period label is built from the month combo's text and the current year, which hold
        ' again after the year was restored above.
        Assert.Contains("Period: " & screen.cmbMonth.SelectedItem.ToString() & " - " & Today.Year, preview.Controls.OfType(Of Label)().Single().Text)
    End Sub
End Class
