' Lists one credit card's payments for a chosen month with their sum, shows whether that month is
' already closed, and opens the dialog that closes it. The constructor sets the month and a year
' list around it, and keeps the card id for frm_Load to select. m_Filter carries the month range:
' Date_SelectedIndexChanged rebuilds it from the combos and Month_Move shifts it. Grid_Fill
' queries the card's movements and closed state, then sets the total, the status label and the
' close button. Load, F5, the list button, a card change, month moves and a finished add, delete
' or close all end in Grid_Fill, but picking a month or year in the combos alone does not.
Imports xPlanToolkit.Windows.Form

Namespace Forms.PaymentCard
''' <summary>
''' A credit card's movements of one month, as negative amounts, with their total, and the
''' closing of the month (shown as closed once done). m_Filter always spans the month of the month
''' and year combos.
''' </summary>
Public Class frmPaymentCard

#Region " Declarations "

    ''' <summary>
    ''' Grid_Fill writes IdCard before each query, and btnCloseMonth_Click takes the month to close
    ''' from DatePaymentFrom.
    ''' </summary>
    Private m_Filter As New Rules.Payment.SearchFilter
    ''' <summary>
    ''' Applied to the card combo only in frm_Load; 0 or less leaves the combo's own selection.
    ''' </summary>
    Private m_IdCard As Integer

#End Region

#Region " Constructors "

    ''' <param name="IdCard">0 opens on the first card of the combo.</param>
    Public Sub New(ByVal IdCard As Integer, ByVal Month As Short, ByVal Year As Short)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        Me.Text = Rules.Setting.Common.EntityDescription & " - " & Rules.Document.GetSubEntityTypeString(Rules.Document.SubEntityType.PaymentCard)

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

        m_IdCard = IdCard
    End Sub

#End Region

#Region " Form "

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo's cards are there once it sits on the form.
        If m_IdCard > 0 Then cmbCard.SelectedValue = m_IdCard
        Grid_Fill()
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
    ''' The month's movements of the selected card, their total and whether the month is closed.
    ''' With no card selected the list stays empty.
    ''' </summary>
    Private Sub Grid_Fill(Optional ByVal RowIndex As Integer = 0)
        Try
            ' Grid and tool strip stay disabled during the queries; Finally enables them again
            ' even after an error.
            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            Dim dt As New Data.Payment.PaymentDataTable
            Dim closed As Boolean = False
            ' Without a card the table stays empty and closed stays False, but the close button
            ' still stays off because it also needs a selected card.
            If Not IsNothing(cmbCard.SelectedValue) Then
                Dim dateFrom As Date = m_Filter.DatePaymentFrom
                ' The filter takes the card id as text, while CheckClosed below takes it as
                ' Integer.
                m_Filter.IdCard = CStr(cmbCard.SelectedValue)
                dt = Rules.Payment.GetListForCard(m_Filter)
                ' Closed state is checked for m_Filter's month and year, the month the list
                ' covers.
                closed = Rules.PaymentCard.CheckClosed(CInt(cmbCard.SelectedValue), dateFrom.Month, dateFrom.Year)
            End If
            Me.DGW.DataSource = dt

            ' Unlike the bank list there is no opening balance; the total is just the month's sum,
            ' e.g. -20.00 and -35.50 give -55.50.
            Dim total As Double = 0
            For Each dr As Data.Payment.PaymentRow In dt
                total += dr.Import
            Next
            lblTotal.Text = FormatNumber(total, 2)
            lblClosed.Text = If(closed, "mese chiuso", "aperto")
            ' A month is closed once.
            btnCloseMonth.Enabled = Not closed AndAlso Not IsNothing(cmbCard.SelectedValue)

            ' The row is selected only if it exists, so an empty list leaves nothing selected.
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
            ' The dialog receives the card name shown in the combo.
            Dim frm As New Forms.Payment.frmPayment_Single(0, _
                                                           DataPLAN_SDK.Rules.Common.Contability.Flow.All, _
                                                           Rules.Setting.Common.EntityName, _
                                                           Rules.Setting.Common.EntityDescription, _
                                                           Rules.Document.SubEntityType.PaymentCard, _
                                                           Rules.Document.GetSubEntityTypeString(Rules.Document.SubEntityType.PaymentCard), _
                                                           cmbCard.SelectedName, _
                                                           0, _
                                                           False)
            ' The new movement starts on the card shown.
            If Not IsNothing(cmbCard.SelectedValue) Then frm.IdCard = CInt(cmbCard.SelectedValue)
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

    ''' <summary>Closes the card's month shown: the closing and its payment on the card's bank.</summary>
    Private Sub btnCloseMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseMonth.Click
        Try
            Dim dateFrom As Date = m_Filter.DatePaymentFrom
            Dim frm As New frmPaymentCardCloseMonth
            ' The button is enabled only with a card selected and the month open, so a card is
            ' selected when this runs. Month and year come from m_Filter, the month shown.
            frm.IdCard = CInt(cmbCard.SelectedValue)
            frm.Month = dateFrom.Month
            frm.Year = dateFrom.Year
            frm.ShowDialog()
            frm.Dispose()

            ' Reloading rereads the closed state, which turns the button off once the dialog has
            ' closed the month.
            Grid_Fill()
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

#End Region

#Region " General "

    Private Sub cmbCard_SelectedIndexChanged(ByVal e As System.EventArgs) Handles cmbCard.SelectedIndexChanged
        ' Setting the card in frm_Load can raise this; the Visible check skips the reload when the
        ' form is not shown, and frm_Load then fills the grid itself.
        If Me.Visible Then Grid_Fill()
    End Sub

    Private Sub Date_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged, cmbYear.SelectedIndexChanged
        ' The guard skips the constructor's month selection made before any year is added. The
        ' year comes from the selected item, and SelectedIndex + 1 turns the 0-based combo index
        ' back into a month number.
        If cmbYear.Items.Count > 0 Then
            m_Filter.DatePaymentFrom = New Date(cmbYear.SelectedItem, cmbMonth.SelectedIndex + 1, 1)
            m_Filter.DatePaymentTo = New Date(cmbYear.SelectedItem, cmbMonth.SelectedIndex + 1, Date.DaysInMonth(cmbYear.SelectedItem, cmbMonth.SelectedIndex + 1))
        End If
    End Sub

    ''' <summary>Shows the month Months away, adding its year to the list when missing.</summary>
    Private Sub Month_Move(ByVal Months As Integer)
        ' DatePaymentFrom is always a 1st, so AddMonths lands on the 1st of the target month and
        ' crosses years: the 1st of December moved by +1 gives the 1st of January of the next
        ' year.
        Dim date_ As Date = m_Filter.DatePaymentFrom
        date_ = date_.AddMonths(Months)
        m_Filter.DatePaymentFrom = date_
        ' This raises Date_SelectedIndexChanged, which rebuilds m_Filter from the combos while the
        ' year combo may still show the old year. The year combo must end on the new year before
        ' Grid_Fill reads m_Filter.
        cmbMonth.SelectedIndex = date_.Month - 1
        Dim dateTo As New Date(date_.Year, date_.Month, Date.DaysInMonth(date_.Year, date_.Month))
        m_Filter.DatePaymentTo = dateTo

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
