Imports xPlanToolkit.Windows.Form

Namespace Forms.PaymentCash
''' <summary>
''' The opening cash, which the cash desk's balance before any month starts from.
''' </summary>
Public Class frmCashPreviousBalance

#Region " Event form "

    ''' <summary>
    ''' Each time the form opens, the stored opening cash is put into the box. A read failure is
    ''' shown, not thrown, and the box keeps its designer value.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtPreviousBalance.Value = Rules.Setting.Settings.CashPreviousBalance
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

#End Region

#Region " Event button "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The Settings setter also calls My.Settings.Save, so the value is kept at once. If
            ' CDbl fails on the box's Value, the error is shown and DialogResult is not set here.
            Rules.Setting.Settings.CashPreviousBalance = CDbl(txtPreviousBalance.Value)
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

#End Region

End Class
End Namespace
