Imports xPlanToolkit.Windows.Form

Namespace Forms.PaymentCard
Public Class frmPaymentCardCloseMonth

#Region " Property "

    Private m_IdCard As Integer
    Private m_Month As Short
    Private m_Year As Short
    Private m_DateClose As Date
    Private m_DatePaymentBank As Date
    Private m_Import As Double
    Private m_IdBank As Integer

#End Region

    Public Sub New()
        InitializeComponent()
        ' Attached after InitializeComponent, so the designer setting Value to 1 does not raise
        ' it.
        AddHandler txtDateCurrentClose.ValueChanged, AddressOf txtDateCurrentClose_ValueChanged
    End Sub

#Region " Event form "

#End Region

#Region " Event button "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Nothing is saved unless the user answers Yes.
            If MessageBox.Dialog.Show("Creare un movimento in banca di € " & lblImport.Text & " giorno " & m_DatePaymentBank.ToShortDateString & "?", "Chiusura carta di credito...", MessageBoxButtons.YesNo, MessageBox.Dialog.Icon.Question) = Windows.Forms.DialogResult.Yes Then
                ' aggiorno le impostazioni
                Rules.Setting.Settings.CardCloseDay = txtDateCurrentClose.Value
                ' Both days are stored before the closure is recorded, so they stay saved even if
                ' AddNew throws.
                Rules.Setting.Settings.CardPaymentBankDay = txtDatePaymentBank.Value

                Dim table As New Data.Payment.PaymentCardDataTable
                Dim row As Data.Payment.PaymentCardRow

                row = DirectCast(table.NewRow, Data.Payment.PaymentCardRow)
                row.DateClosed = m_DateClose
                row.IdCard = m_IdCard
                table.Rows.Add(row)

                ' The one-row table carries only the card and closing date.
                Rules.PaymentCard.AddNew(table, m_DatePaymentBank, Nothing)

                DialogResult = Windows.Forms.DialogResult.OK
                Me.Dispose()
            End If
        Catch ex As Exception
            ' On error the dialog stays open.
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

#End Region

#Region " Function "

#End Region

End Class
End Namespace
