' Lists the cash desk's payments for a chosen month, with the balance before the month and after
' it. There is no bank or card combo: Grid_Fill queries by m_Filter's month range alone, and the
' row to select on first showing comes from the constructor. m_Filter is rebuilt from the month
' and year combos by Date_SelectedIndexChanged and shifted by Month_Move. Load, F5, the list
' button, month moves and a finished add or delete all end in Grid_Fill, but picking a month or
' year in the combos alone does not.
Imports xPlanToolkit.Windows.Form

Namespace Forms.PaymentCash
''' <summary>
''' The cash desk's movements of one month (cash, checks, deposits), outgoing ones negative,
''' between the balance before the month, opening cash included, and the balance after it. m_Filter
''' always spans the month of the month and year combos.
''' </summary>
Public Class frmPaymentCash

#Region " Declarations "

    ''' <summary>
    ''' Unlike the bank and card lists, no id is ever set on this filter; only its month range
    ''' drives the query.
    ''' </summary>
    Private m_Filter As New Rules.Payment.SearchFilter
    ' The row selected when the list is first shown.
    Private m_RowIndex As Integer

#End Region

#Region " Constructors "

    ''' <param name="RowIndex">The row selected when the list is first shown.</param>
    Public Sub New(ByVal Month As Short, ByVal Year As Short, ByVal RowIndex As Integer)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        Me.Text = Rules.Setting.Common.EntityDescription & " - " & Rules.Document.GetSubEntityTypeString(Rules.Document.SubEntityType.PaymentCash)

        ' DaysInMonth gives the month's last day; a Month outside 1 to 12 makes New Date throw
        ' before the form is shown.
        m_Filter.DatePaymentFrom = New Date(Year, Month, 1)
        m_Filter.DatePaymentTo = New Date(Year, Month, Date.DaysInMonth(Year, Month))

        ' Setting the month raises Date_SelectedIndexChanged, which does nothing yet because the
        ' year list is still empty.
        cmbMonth.SelectedIndex = Month - 1
        ' Five years before and five after the one shown.
        For index As Short = Year - 5 To Year + 5
            cmbYear.Items.Add(index)
        Next
        xPlanToolkit.Windows.ControlUtility.ComboBox.FindByText(cmbYear, Year)

        m_RowIndex = RowIndex
    End Sub

#End Region

#Region " Form "

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' m_RowIndex is used only for this first fill; every later reload selects the first row.
        Grid_Fill(m_RowIndex)
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case (e.KeyCode)
            Case Keys.Escape
                Me.Close()
            Case Keys.F5
                ' F5 reloads with the combos' current month and year, which a change in those
                ' combos alone does not do.
                Grid_Fill()
        End Select
    End Sub

#End Region

#Region " Grid "

    ''' <summary>
    ''' The month's movements of the cash desk, the balance before the month (with the opening
    ''' cash) and, adding the movements it counts (deposits are listed, not counted), after it.
    ''' </summary>
    Private Sub Grid_Fill(Optional ByVal RowIndex As Integer = 0)
        Try
            ' Grid and tool strip stay disabled during the queries; Finally enables them again
            ' even after an error.
            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            Dim dateFrom As Date = m_Filter.DatePaymentFrom
            Dim dt As Data.Payment.PaymentDataTable = Rules.Payment.GetListForCash(m_Filter)
            ' Asked for the month and year of m_Filter's start, the same month the list covers.
            Dim previousBalance As Double = Rules.Payment.GetCashPreviousMonthBalance(dateFrom.Month, dateFrom.Year)
            Me.DGW.DataSource = dt

            Dim balance As Double = previousBalance
            For Each dr As Data.Payment.PaymentRow In dt
                ' Deposits stay in the grid but are left out of the sum: a previous balance of
                ' 300.00 with a cash movement of -50.00 and a deposit of -100.00 ends at 250.00.
                If dr.IdPaymentType <> Rules.Payment.PaymentType.DEPOSIT Then balance += dr.Import
            Next
            lblPreviousBalance.Text = FormatNumber(previousBalance, 2)
            lblBalance.Text = FormatNumber(balance, 2)

            ' A RowIndex beyond the list's rows selects nothing instead of throwing.
            If Me.DGW.RowCount > RowIndex Then Me.DGW.Rows(RowIndex).Selected = True
            lblRowCount.Text = "Trovati: " & DGW.RowCount
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            Me.DGW.Enabled = True
            Me.tsMain.Enabled = True
        End Try
    End Sub

    Private Sub DGW_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGW.CellFormatting
        ' Only the payment type column is rewritten, for display only; null and DBNull cells keep
        ' the grid's default formatting.
        If e.ColumnIndex = DGW_IdPaymentTypeColumn.Index AndAlso Not IsNothing(e.Value) AndAlso Not IsDBNull(e.Value) Then
            e.Value = Rules.Payment.GetPaymentTypeString(CInt(e.Value))
            e.FormattingApplied = True
        End If
    End Sub

#End Region

#Region " Tool Strip "

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' The bank and card lists pass the selected bank's or card's name here; this list
            ' passes its own type description in that place instead.
            Dim frm As New Forms.Payment.frmPayment_Single(0, _
                                                           DataPLAN_SDK.Rules.Common.Contability.Flow.All, _
                                                           Rules.Setting.Common.EntityName, _
                                                           Rules.Setting.Common.EntityDescription, _
                                                           Rules.Document.SubEntityType.PaymentCash, _
                                                           Rules.Document.GetSubEntityTypeString(Rules.Document.SubEntityType.PaymentCash), _
                                                           Rules.Document.GetSubEntityTypeString(Rules.Document.SubEntityType.PaymentCash), _
                                                           0, _
                                                           False)
            frm.ShowDialog()
            ' ShowDialog leaves the form undisposed, so it is disposed here; the list then reloads
            ' whatever the dialog's outcome.
            frm.Dispose()

            Grid_Fill()
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If DGW.SelectedRows.Count = 0 Then
                MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", MessageBoxButtons.OK, MessageBox.Dialog.Icon.Warning)
            ElseIf MessageBox.Dialog.Show("Sei sicuro?", "Eliminazione...", MessageBoxButtons.YesNo, MessageBox.Dialog.Icon.Question) = DialogResult.Yes Then
                For Each r As DataGridViewRow In DGW.SelectedRows
                    ' One confirmation covers all selected rows. If a delete throws, the earlier
                    ' rows stay deleted and the Catch skips the reload.
                    Rules.Payment.Delete(CInt(r.Cells(DGW_IdColumn.Index).Value))
                Next
                Grid_Fill()
            End If
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Grid_Fill()
    End Sub

    Private Sub btnMonthPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonthPrevious.Click
        Month_Move(-1)
    End Sub

    Private Sub btnMonthNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonthNext.Click
        Month_Move(+1)
    End Sub

#End Region

#Region " General "

    Private Sub Date_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged, cmbYear.SelectedIndexChanged
        ' The guard skips the constructor's month selection made before any year is added;
        ' SelectedIndex + 1 turns the combo index back into a month number.
        If cmbYear.Items.Count > 0 Then
            m_Filter.DatePaymentFrom = New Date(cmbYear.SelectedItem, cmbMonth.SelectedIndex + 1, 1)
            m_Filter.DatePaymentTo = New Date(cmbYear.SelectedItem, cmbMonth.SelectedIndex + 1, Date.DaysInMonth(cmbYear.SelectedItem, cmbMonth.SelectedIndex + 1))
        End If
    End Sub

    ''' <summary>Shows the month Months away, adding its year to the list when missing.</summary>
    Private Sub Month_Move(ByVal Months As Integer)
        ' DatePaymentFrom is always a 1st, so AddMonths lands on the 1st of the target month,
        ' crossing into the previous or next year as needed.
        Dim date_ As Date = m_Filter.DatePaymentFrom
        date_ = date_.AddMonths(Months)
        m_Filter.DatePaymentFrom = date_
        ' This raises Date_SelectedIndexChanged while the year combo may still show the old year.
        ' The year combo must end on dateTo.Year before Grid_Fill reads m_Filter.
        cmbMonth.SelectedIndex = date_.Month - 1
        Dim dateTo As New Date(date_.Year, date_.Month, Date.DaysInMonth(date_.Year, date_.Month))
        m_Filter.DatePaymentTo = dateTo

        ' When the year is missing, the branch below inserts it and sets SelectedIndex, which
        ' rebuilds m_Filter with the right year.
        If Not xPlanToolkit.Windows.ControlUtility.ComboBox.FindByText(cmbYear, dateTo.Year) Then
            ' Earlier years go first and later ones last, which keeps the list ascending.
            If Months < 0 Then
                cmbYear.Items.Insert(0, dateTo.Year)
                cmbYear.SelectedIndex = 0
            Else
                cmbYear.Items.Add(dateTo.Year)
                cmbYear.SelectedIndex = cmbYear.Items.Count - 1
            End If
        End If

        Grid_Fill()
    End Sub

#End Region

End Class
End Namespace
