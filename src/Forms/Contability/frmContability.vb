' Lists accounting documents whose dates fall in a range, and shows income, expense, payment and
' balance totals for the loaded rows. All searches share one filter object, m_Filter. The
' constructor sets it to the current calendar year, and the year combo, the year buttons and the
' search dialog change it later. Grid_Fill reads the filter, binds the returned table and computes
' the totals. Modify and delete work on the selected rows through generic entity calls and then
' reload the grid. The form can also serve as a picker: it returns OK, and the caller reads Id and
' Code.
Imports DataPLAN_SDK.Forms

Namespace Forms.Contability
Public Class frmContability

#Region "Properties"
    ''' <summary>
    ''' Value of column 0 of the first selected row, converted implicitly to Long, or -1 when no row
    ''' is selected.
    ''' </summary>
    Public ReadOnly Property Id() As Long
        Get
            If Me.DGW.SelectedRows.Count > 0 Then
                Return Me.DGW.SelectedRows(0).Cells(0).Value
            Else
                Return -1
            End If
        End Get
    End Property
    ''' <summary>
    ''' Value of column 3 of the first selected row, or an empty string when no row is selected.
    ''' </summary>
    Public ReadOnly Property Code() As String
        Get
            If Me.DGW.SelectedRows.Count > 0 Then
                Return Me.DGW.SelectedRows(0).Cells(3).Value
            Else
                Return String.Empty
            End If
        End Get
    End Property
#End Region

#Region "Declarations"
    ''' <summary>
    ''' Holds the search criteria that Grid_Fill reads. Requery replaces it, and the year controls
    ''' change its date range in place.
    ''' </summary>
    Private m_Filter As New DataPLAN_SDK.Rules.Common.Contability.SearchFilter
    Private m_ToFilter As Boolean = False
    ''' <summary>
    ''' Built once in the constructor around the default filter, and shown again on each Requery.
    ''' </summary>
    Private m_frmSearch As frmContability_SearchFilter
    ''' <summary>
    ''' When True, a double-click opens the edit. When False, a double-click closes the form with OK
    ''' so a caller can pick a row.
    ''' </summary>
    Public DoubleClickModify As Boolean = True
#End Region

    Public Sub New()
        MyBase.New()

        ' Necessaria per la finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.Text = ContabilityLibrary.Rules.Setting.Common.EntityDescription + " - " + ContabilityLibrary.Rules.Document.GetSubEntityTypeString(ContabilityLibrary.Rules.Document.SubEntityType.Contability)

        'impostazione di default per la ricerca
        m_Filter.DocumentDateFrom = New Date(Today.Year, 1, 1)
        ' The default range is the whole current year: for year Y, 1 January Y to 31 December Y.
        m_Filter.DocumentDateTo = New Date(Today.Year, 12, 31)
        m_Filter.IdFlow = DataPLAN_SDK.Rules.Common.Contability.Flow.All


        ' The combo offers eleven years, from five before to five after the current one.
        ' FindByText then locates the current year among them.
        For i As Short = Today.Year - 5 To Today.Year + 5
            cmbYear.Items.Add(i)
        Next
        xPlanToolkit.Windows.ControlUtility.ComboBox.FindByText(cmbYear, Today.Year)

        ' The search dialog starts from the same default filter.
        m_frmSearch = New frmContability_SearchFilter(m_Filter)

    End Sub

#Region "frm Events"
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Write permission on the entity enables or disables the toolbar and context-menu edit
        ' items. The F2 key, the Delete key and the double-click all check Enabled, so they follow
        ' this permission too.
        Dim canWrite As Boolean = DataPLAN_SDK.Rules.Security.Common.CheckPermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Write)

        Me.btnModify.Enabled = canWrite
        Me.btnDelete.Enabled = canWrite
        btnModifyContext.Enabled = canWrite
        btnDeleteContext.Enabled = canWrite

    End Sub
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Dispose()
            Case Keys.F5
                Grid_Fill()
            Case Keys.F2
                ' The edit keys act only while their button is enabled.
                If btnModify.Enabled Then btnModify_Click(btnModify, EventArgs.Empty)
            Case Keys.Delete
                If btnDelete.Enabled Then btnDelete_Click(btnDelete, EventArgs.Empty)
        End Select

    End Sub
#End Region

    ''' <summary>
    ''' Only an OK from the search dialog replaces the filter and reloads the grid. Cancel leaves
    ''' both untouched.
    ''' </summary>
    Public Overloads Sub Requery()
        If m_frmSearch.ShowDialog() = Windows.Forms.DialogResult.OK Then
            m_Filter = m_frmSearch.Filter
        Else
            Exit Sub
        End If
        Grid_Fill()
    End Sub
    ''' <summary>
    ''' The grid and toolbar stay disabled during loading, and the Finally block always turns them
    ''' back on, even when an error occurs. RowIndex picks the row to select when the grid has rows.
    ''' </summary>
    Private Sub Grid_Fill(Optional ByVal RowIndex As Integer = 0)
        Try

            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            Dim dt As DataPLAN_SDK.Data.Common.ContabilityDocumentDataTable = ContabilityLibrary.Rules.Document.ContabilityDocumentGetList(m_Filter)
            Me.DGW.DataSource = dt
            If Me.DGW.RowCount > 0 Then Me.DGW.Rows(RowIndex).Selected = True
            ' Sorting happens after binding, so the grid shows rows in ascending document date
            ' order whatever order the query returned.
            DGW.Sort(DGW_DocumentDateColumn, System.ComponentModel.ListSortDirection.Ascending)

            ' In rows add to the income total, payments and balance. Out rows add to the expense
            ' total but subtract from payments and balance. Null columns are skipped, and rows
            ' with any other flow are ignored. Example: an In row of 100 paid 60 and an Out row of
            ' 40 paid 40 give income 100, expense 40, payments 20 and flow 60.
            Dim inTotal, outTotal, balanceTotal, pay As Double
            inTotal = 0
            outTotal = 0
            balanceTotal = 0
            pay = 0

            For Each documentRow As DataPLAN_SDK.Data.Common.ContabilityDocumentRow In dt
                Select Case documentRow.IdFlow
                    Case DataPLAN_SDK.Rules.Common.Contability.Flow.In
                        If Not documentRow.IsInTotalIvaNull Then
                            inTotal += documentRow.InTotalIva
                        End If
                        If Not documentRow.IsPaymentTotalIvaNull Then
                            pay += documentRow.PaymentTotalIva
                        End If
                        If Not documentRow.IsBalanceTotalIvaNull Then
                            balanceTotal += documentRow.BalanceTotalIva
                        End If
                    Case DataPLAN_SDK.Rules.Common.Contability.Flow.Out
                        If Not documentRow.IsOutTotalIvaNull Then
                            outTotal += documentRow.OutTotalIva
                        End If
                        If Not documentRow.IsPaymentTotalIvaNull Then
                            pay -= documentRow.PaymentTotalIva
                        End If
                        If Not documentRow.IsBalanceTotalIvaNull Then
                            balanceTotal -= documentRow.BalanceTotalIva
                        End If
                End Select
            Next

            lblInTotal.Text = "Entrate: " + FormatNumber(inTotal, 2)
            lblOutTotal.Text = "Uscite: " + FormatNumber(outTotal, 2)
            lblPayment.Text = "Pagamenti: " + FormatNumber(pay, 2)
            lblBalance.Text = "Saldo: " + FormatNumber(balanceTotal, 2)

            ' Flow is income minus expense. The state counts as positive when income is at least
            ' expense, so an empty list shows positive.
            lblFlow.Text = "Flusso: " + FormatNumber(inTotal - outTotal, 2)
            If inTotal >= outTotal Then
                lblState.Text = "Stato: in positivo"
                lblState.Image = My.Resources.emoticon_1
                lblState.ForeColor = Color.LightGreen
                lblFlow.ForeColor = Color.LightGreen
            Else
                lblState.Text = "Stato: in negativo"
                lblState.Image = My.Resources.emoticon_3
                lblState.ForeColor = Color.LightSalmon
                lblFlow.ForeColor = Color.LightSalmon
            End If

            Dim dateFrom As Date = CType(m_Filter.DocumentDateFrom, Date)
            Dim dateTo As Date = CType(m_Filter.DocumentDateTo, Date)

            ' The summary shows the filter's date range, not the dates of the rows returned.
            Me.lblRowCount.Text = "Dal: " & dateFrom & " al: " & dateTo & " - Trovati: " & Me.DGW.RowCount

        Catch ex As Exception
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            Me.DGW.Enabled = True
            Me.tsMain.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Each selected row is edited through EntityModify, keyed by the entity name, the sub-entity
    ''' type and the Id taken from the grid columns. The grid reloads at row 0 only when res, from
    ''' the final call, is OK.
    ''' </summary>
    Private Sub btnModify_Click(sender As Object, e As EventArgs) Handles btnModifyContext.Click, btnModify.Click

        Try

            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            Dim res As DialogResult

            If Me.DGW.SelectedRows.Count = 0 Then
                xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Nessuna riga selezionata",
                                          "Si sono verificati i seguenti errori:",
                                          Windows.Forms.MessageBoxButtons.OK,
                                          xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Error)
            Else

                Dim indexRow As Integer = 0
                res = DialogResult.None
                Dim row As Windows.Forms.DataGridViewRow
                For Each row In Me.DGW.SelectedRows
                    Dim Id As Long = CLng(row.Cells(0).Value)
                    Dim entityName As String = CStr(row.Cells(Me.DGW_EntityNameColumn.Name).Value)
                    Dim subEntityType As Integer = CInt(row.Cells(Me.DGW_SubEntityTypeColumn.Name).Value)
                    ' CInt narrows the Long Id to Integer. A value out of range throws, and the
                    ' Catch below reports it.
                    res = DataPLAN_SDK.Rules.Common.Entity.EntityModify(entityName, subEntityType, CInt(Id))
                Next


                If res = DialogResult.OK Then
                    Grid_Fill(indexRow)
                End If

            End If

        Catch ex As Exception
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            Me.DGW.Enabled = True
            Me.tsMain.Enabled = True
        End Try
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDeleteContext.Click, btnDelete.Click
        Try
            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            If Me.DGW.SelectedRows.Count = 0 Then
                xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Nessuna riga selezionata",
                                          "Si sono verificati i seguenti errori:",
                                          Windows.Forms.MessageBoxButtons.OK,
                                          xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Error)
            Else

                ' One confirmation covers the whole selection. The dialog title speaks of moving
                ' the items to the bin.
                If xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Sei sicuro?",
                                         "Spostamento nel cestino...",
                                         Windows.Forms.MessageBoxButtons.YesNo,
                                         xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Question) = Windows.Forms.DialogResult.Yes Then

                    Me.Cursor = Cursors.WaitCursor

                    Dim row As Windows.Forms.DataGridViewRow
                    For Each row In Me.DGW.SelectedRows
                        Dim Id As Long = CLng(row.Cells(0).Value)
                        Dim entityName As String = CStr(row.Cells(Me.DGW_EntityNameColumn.Name).Value)
                        Dim subEntityType As Integer = CInt(row.Cells(Me.DGW_SubEntityTypeColumn.Name).Value)
                        DataPLAN_SDK.Rules.Common.Entity.EntityDelete(entityName, subEntityType, CInt(Id))
                    Next


                    ' The grid reloads once, after every row is processed. An exception during the
                    ' loop skips this reload and shows the error instead.
                    Grid_Fill()

                End If

            End If

        Catch ex As Exception
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            Me.DGW.Enabled = True
            Me.tsMain.Enabled = True
        End Try
    End Sub
    Private Sub btnList_Click(sender As Object, e As EventArgs) Handles btnList.Click
        Requery()
    End Sub
    ''' <summary>
    ''' Moves the range to the full calendar year before the From year, whatever the current To date
    ''' is. A year missing from the combo is inserted at the top and selected, and selecting it
    ''' raises cmbYear_SelectedIndexChanged.
    ''' </summary>
    Private Sub btnYearPrevious_Click(sender As Object, e As EventArgs) Handles btnYearPrevious.Click
        Dim dateCurrent As Date = m_Filter.DocumentDateFrom
        Dim dateTo As Date

        m_Filter.DocumentDateFrom = New Date(dateCurrent.AddYears(-1).Year, 1, 1)
        dateTo = New Date(dateCurrent.AddYears(-1).Year, 12, 31)
        m_Filter.DocumentDateTo = dateTo

        If Not xPlanToolkit.Windows.ControlUtility.ComboBox.FindByText(cmbYear, dateTo.Year) Then
            cmbYear.Items.Insert(0, dateTo.Year)
            cmbYear.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the previous-year button: moves the range to the year after the From year and
    ''' appends a missing year at the end of the combo.
    ''' </summary>
    Private Sub btnYearNext_Click(sender As Object, e As EventArgs) Handles btnYearNext.Click
        Dim dateCurrent As Date = m_Filter.DocumentDateFrom
        Dim dateTo As Date

        m_Filter.DocumentDateFrom = New Date(dateCurrent.AddYears(1).Year, 1, 1)
        dateTo = New Date(dateCurrent.AddYears(1).Year, 12, 31)
        m_Filter.DocumentDateTo = dateTo

        If Not xPlanToolkit.Windows.ControlUtility.ComboBox.FindByText(cmbYear, dateTo.Year) Then
            cmbYear.Items.Add(dateTo.Year)
            cmbYear.SelectedIndex = cmbYear.Items.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' Pressing Space in the grid sets DialogResult to OK, which ends a modal display so the caller
    ''' can read Id and Code.
    ''' </summary>
    Private Sub DGW_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown
        Select Case e.KeyCode
            Case Keys.Space
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End Select
    End Sub
    Private Sub DGW_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGW.MouseDoubleClick
        If DoubleClickModify Then
            If btnModify.Enabled Then btnModify_Click(btnModify, EventArgs.Empty)
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Choosing a year resets the range to that whole year and reloads the grid from the first row.
    ''' The Items.Count guard skips this when the combo is empty.
    ''' </summary>
    Private Sub cmbYear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbYear.SelectedIndexChanged
        If cmbYear.Items.Count > 0 Then
            m_Filter.DocumentDateFrom = New Date(CInt(cmbYear.SelectedItem), 1, 1)
            m_Filter.DocumentDateTo = New Date(CInt(cmbYear.SelectedItem), 12, 31)
            Grid_Fill(0)
        End If
    End Sub
End Class
End Namespace
