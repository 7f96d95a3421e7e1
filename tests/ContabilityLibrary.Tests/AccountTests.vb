Imports ContabilityLibrary.Rules
Imports ContabilityLibrary.Forms.Account

''' <summary>
''' Drives the account screen as the host's menu opens it, on a fresh archive. Person, Extra and raw
''' SQL write the People, DocumentExtra and Payment rows. The tests then check the people combo, the
''' tree grouped by initial, the document tabs and the summary labels. Names and Summary read these
''' back.
''' </summary>
Public Class AccountTests
    Inherits ArchiveTest

    Private Sub Person(ByVal entity As String, ByVal description As String, ByVal flow As Integer, ByVal name As String)
        Sql("INSERT INTO People (EntityName, EntityDescription, IdFlow, NameComplete, IsTrashed) VALUES ('" & entity & "', '" & description & "', " & flow & ", '" & name & "', 0)")
    End Sub

    ''' <summary>
    ''' Every document gets number 1 and the person Rossi Mario, with its date written as the text
    ''' yyyy-MM-dd 00:00:00.
    ''' </summary>
    Private Sub Extra(ByVal day As Date, ByVal flow As Integer, ByVal total As Integer)
        Sql("INSERT INTO DocumentExtra (DocumentNumber, DocumentDate, PeopleName, IsTrashed, Reference, IdFlow, TotalIva) VALUES (1, '" &
            day.ToString("yyyy-MM-dd") & " 00:00:00', 'Rossi Mario', 0, '', " & flow & ", " & total & ")")
    End Sub

    Private Shared Function Names(ByVal nodes As TreeNodeCollection) As String()
        Return nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
    End Function

    Private Shared Function Summary(ByVal screen As frmAccount) As AccountTabPageTotalField
        ' Single fails the test unless the first tab holds exactly one totals control.
        Return screen.tcDocument.TabPages(0).Controls.OfType(Of AccountTabPageTotalField)().Single()
    End Function

    <Fact>
    Public Sub AccountScreenGroupsPeopleByInitialAndTheNameSearchNarrowsTheTree()
        Person("Customer", "Clienti", 1, "Rossi Mario")
        Person("Customer", "Clienti", 1, "Russo Anna")
        Person("Customer", "Clienti", 1, "Bianchi Carlo")
        Person("Supplier", "Fornitori", 2, "Verdi Srl")

        Dim screen As frmAccount = Open(Document.SubEntityType.Account)
        Assert.Equal({"Clienti", "Fornitori"}, screen.cmbPeopleEntityName.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("EntityDescription"))).ToArray())
        ' The first entity, Clienti, is shown first; its names are grouped by initial in sorted
        ' order, B before R, with both R names under the second node.
        Assert.Equal({"B", "R"}, Names(screen.tvPeople.Nodes))
        Assert.Equal({"Rossi Mario", "Russo Anna"}, Names(screen.tvPeople.Nodes(1).Nodes))

        Dim search As TextBox = screen.srcGrid.Controls.Cast(Of Control)().Single().Controls.OfType(Of TextBox)().Single()
        ' The lowercase ro keeps only Rossi Mario, so the match ignores case, and the B group goes
        ' with its only name.
        search.Text = "ro"
        Assert.Equal({"R"}, Names(screen.tvPeople.Nodes))
        Assert.Equal({"Rossi Mario"}, Names(screen.tvPeople.Nodes(0).Nodes))

        search.Text = ""
        ' The search is cleared first; index 1 is Fornitori, whose one supplier, Verdi Srl, sits
        ' under V.
        screen.cmbPeopleEntityName.SelectedIndex = 1
        Assert.Equal({"V"}, Names(screen.tvPeople.Nodes))
    End Sub

    <Fact>
    Public Sub SelectingAPersonShowsTheYearsTotalsPerDocumentTypeAndTrashRemovesThePerson()
        Person("Customer", "Clienti", 1, "Rossi Mario")
        Person("Customer", "Clienti", 1, "Russo Anna")
        Extra(New Date(Today.Year, 2, 1), 1, 1000)
        Extra(New Date(Today.Year, 3, 1), 2, 400)
        Extra(New Date(Today.Year - 1, 5, 1), 1, 50)
        Sql("INSERT INTO Payment (IdFlow, DatePayment, IdPaymentType, IdDocument, Import, EntityName, SubEntityType, IdPayment) VALUES (1, '" &
            Today.ToString("yyyy-MM-dd") & " 00:00:00', 2, 1, 300, 'ContabilityLibrary', 0, 0)")

        Dim screen As frmAccount = Open(Document.SubEntityType.Account)
        Assert.Equal("Rossi Mario", screen.tvPeople.SelectedNode.Text)
        Assert.Equal({"Riepilogo", Document.GetSubEntityTypeString(Document.SubEntityType.Extra)},
                     screen.tcDocument.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text).ToArray())
        ' Two rows: last year's document of 50 falls outside the selected year.
        Assert.Equal(2, screen.tcDocument.TabPages(1).Controls.OfType(Of AccountDataGrid)().Single().DGW.Rows.Count)
        ' The summary is the tab selected and the page shown.
        Assert.Same(screen.tcDocument.TabPages(0), screen.tcDocument.SelectedTab)
        Assert.True(screen.tcDocument.TabPages(0).Visible)
        Assert.False(screen.tcDocument.TabPages(1).Visible)
        Dim totals As AccountTabPageTotalField = Summary(screen)
        Assert.Equal(FormatNumber(1000, 2), totals.lblIN.Text)
        Assert.Equal(FormatNumber(400, 2), totals.lblOut.Text)
        Assert.Equal(FormatNumber(300, 2), totals.lblPayment.Text)
        ' Expected balance: 1000 in plus 400 out minus the 300 payment gives 1100. The table cell
        ' at column 1, row 0 holds 1000 + 400 = 1400.
        Assert.Equal(FormatNumber(1100, 2), totals.lblBalance.Text)
        Assert.Equal(FormatNumber(1400, 2), totals.table.GetControlFromPosition(1, 0).Text)

        screen.txtYear.Value = Today.Year - 1
        totals = Summary(screen)
        ' Last year only the document of 50 counts, and today's payment is outside it, so the
        ' balance stays 50.
        Assert.Equal(FormatNumber(50, 2), totals.lblIN.Text)
        Assert.Equal(FormatNumber(0, 2), totals.lblOut.Text)
        Assert.Equal(FormatNumber(50, 2), totals.lblBalance.Text)

        ' A person chosen while another's documents load is shown after them, alone.
        screen.BeginInvoke(New MethodInvoker(Sub() screen.tvPeople.SelectedNode = screen.tvPeople.Nodes(0).Nodes(1)))
        ' The year change starts a reload. The selection queued by BeginInvoke runs only once
        ' messages are pumped, at the latest in DoEvents. A count of 2 tabs shows that the pages
        ' were not added twice.
        screen.txtYear.Value = Today.Year
        Application.DoEvents()
        Assert.Equal(2, screen.tcDocument.TabPages.Count)
        Assert.EndsWith("Russo Anna", screen.lblPeople.Text)
        Assert.Equal(FormatNumber(1000, 2), Summary(screen).lblIN.Text)

        screen.tvPeople.SelectedNode = screen.tvPeople.Nodes(0).Nodes(0)
        ' OK is queued before the click. Afterwards the person leaves the tree, but the People row
        ' stays, with IsTrashed set to 1.
        DataPLAN_SDK.Forms.Dialogs.Answers.Enqueue(DialogResult.OK)
        screen.btnTrash.PerformClick()
        Assert.Equal({"Russo Anna"}, Names(screen.tvPeople.Nodes(0).Nodes))
        Assert.Equal(1L, CLng(Query("SELECT IsTrashed FROM People WHERE NameComplete='Rossi Mario'").Rows(0)(0)))
    End Sub
End Class
