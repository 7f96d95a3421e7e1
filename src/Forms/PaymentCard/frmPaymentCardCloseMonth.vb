' Closes one month of a payment card: the caller sets IdCard, Month and Year before showing the
' form, and Load reads the card and the two remembered days. The shared change handler turns those
' days into a closing date, a bank payment date and a closing amount, and keeps them in fields. OK
' asks for confirmation, saves both days back to the settings and adds a card payment row for the
' closing date.
Imports xPlanToolkit.Windows.Form

Namespace Forms.PaymentCard
Public Class frmPaymentCardCloseMonth

#Region " Property "

    Private m_IdCard As Integer
    ''' <summary>
    ''' Month and Year must be set before Load, since every closing date is built from them.
    ''' </summary>
    Private m_Month As Short
    Private m_Year As Short
    Private m_DateClose As Date
    Private m_DatePaymentBank As Date
    Private m_Import As Double
    Private m_IdBank As Integer

    ''' <summary>The card to close.</summary>
    Public Property IdCard() As Integer
        Get
            Return m_IdCard
        End Get
        Set(ByVal value As Integer)
            m_IdCard = value
        End Set
    End Property

    ''' <summary>The month to close.</summary>
    Public Property Month() As Short
        Get
            Return m_Month
        End Get
        Set(ByVal value As Short)
            m_Month = value
        End Set
    End Property

    ''' <summary>The year of the month to close.</summary>
    Public Property Year() As Short
        Get
            Return m_Year
        End Get
        Set(ByVal value As Short)
            m_Year = value
        End Set
    End Property

#End Region

    Public Sub New()
        InitializeComponent()
        AddHandler txtDateCurrentClose.ValueChanged, AddressOf txtDateCurrentClose_ValueChanged
    End Sub

#Region " Event form "

    Private Sub frmPaymentCardCloseMonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim card As Data.Payment.CardDataTable = Rules.Card.GetSingle(m_IdCard)
            ' With no row for the card, Rows(0) throws and the Catch below shows the error.
            Dim row As Data.Payment.CardRow = card.Rows(0)
            lblCart.Text = row.NameComplete & " n. " & row.CardNumber & vbNewLine & row.BankNameComplete
            m_IdBank = row.IdBank

            ' The days of the last closing.
            txtDatePaymentBank.Value = Rules.Setting.Settings.CardPaymentBankDay
            txtDateCurrentClose.Value = Rules.Setting.Settings.CardCloseDay
            ' The payment-day handler is attached only after both days are loaded. The explicit
            ' call below fills the labels even if no change event fires.
            AddHandler txtDatePaymentBank.ValueChanged, AddressOf txtDateCurrentClose_ValueChanged
            txtDateCurrentClose_ValueChanged(txtDateCurrentClose, EventArgs.Empty)
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs for either day: the closing date in the month closed, the bank payment's date and
    ''' the amount the closing pays.
    ''' </summary>
    Private Sub txtDateCurrentClose_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' A day past the month's end is clamped. For example, day 31 in a 30-day month closes
            ' on the 30th.
            m_DateClose = GetDate(m_Year, m_Month, CInt(txtDateCurrentClose.Value))
            m_DatePaymentBank = GetDatePaymentBank(m_DateClose, CInt(txtDatePaymentBank.Value))
            ' The amount is recomputed on every change of either day, because it depends on the
            ' closing date.
            m_Import = Rules.PaymentCard.GetCloseImport(m_IdCard, m_DateClose)

            lblDateCurrentClose.Text = m_DateClose.ToShortDateString
            lblDatePaymentBank.Text = m_DatePaymentBank.ToShortDateString
            lblImport.Text = FormatNumber(m_Import, 2)
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

#End Region

#Region " Event button "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The prompt shows the label text, so the amount confirmed is the one displayed with
            ' two decimals.
            If MessageBox.Dialog.Show("Creare un movimento in banca di € " & lblImport.Text & " giorno " & m_DatePaymentBank.ToShortDateString & "?", "Chiusura carta di credito...", MessageBoxButtons.YesNo, MessageBox.Dialog.Icon.Question) = Windows.Forms.DialogResult.Yes Then
                ' aggiorno le impostazioni
                Rules.Setting.Settings.CardCloseDay = txtDateCurrentClose.Value
                Rules.Setting.Settings.CardPaymentBankDay = txtDatePaymentBank.Value

                Dim table As New Data.Payment.PaymentCardDataTable
                Dim row As Data.Payment.PaymentCardRow

                row = DirectCast(table.NewRow, Data.Payment.PaymentCardRow)
                ' The row carries only the closing date and the card. The bank payment date goes
                ' to AddNew separately.
                row.DateClosed = m_DateClose
                row.IdCard = m_IdCard
                table.Rows.Add(row)

                Rules.PaymentCard.AddNew(table, m_DatePaymentBank, Nothing)

                ' DialogResult is OK only on this path, so the caller can tell that a closing was
                ' created.
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

#End Region

#Region " Function "

    ''' <summary>The given day of the month; a day past the month's end is its last day.</summary>
    Private Function GetDate(ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer) As Date
        Return New Date(Year, Month, Math.Min(Day, Date.DaysInMonth(Year, Month)))
    End Function

    ''' <summary>
    ''' The first date on the given day after the closing: in the closing's month when the day
    ''' comes later, else in the next month.
    ''' </summary>
    Private Function GetDatePaymentBank(ByVal DateClose As Date, ByVal Day As Integer) As Date
        ' Example: closing on the 25th with payment day 28 gives the 28th of the same month. With
        ' payment day 10, the 10th is not after the 25th, so the next month's 10th is used.
        GetDatePaymentBank = GetDate(DateClose.Year, DateClose.Month, Day)
        ' Because the test is <=, a payment day equal to the closing day also moves to the next
        ' month.
        If GetDatePaymentBank <= DateClose Then
            ' AddMonths rolls the year over, so a December closing is paid in January of the next
            ' year.
            Dim nextMonth As Date = DateClose.AddMonths(1)
            GetDatePaymentBank = GetDate(nextMonth.Year, nextMonth.Month, Day)
        End If
    End Function

#End Region

End Class
End Namespace
