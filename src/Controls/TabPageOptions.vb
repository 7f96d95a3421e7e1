' Builds an options tab page on a two-column table, with a fixed 150-pixel label column and an
' auto-sized column for buttons. Each row helper adds a 30-pixel row style, places its label and
' "..." button at the current RowCount and then increments it. The call order in the constructor
' therefore sets the row order. Each button opens a modal form and disposes it when it closes.
Namespace Controls
Public Class TabPageOptions
    Inherits TabPage
    Private m_tbl As New TableLayoutPanel
    Private m_lblCard As New Label
    Private WithEvents m_btnCard As New DataPLAN_SDK.Controls.Button
    Private m_lblCash As New Label
    Private WithEvents m_btnCash As New DataPLAN_SDK.Controls.Button

    Public Sub New()
        MyBase.New()
        Text = Rules.Setting.Common.EntityDescription
        UseVisualStyleBackColor = True
        AutoScroll = True

        m_tbl.Dock = DockStyle.Fill
        m_tbl.ColumnCount = 2
        m_tbl.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 150))
        ' A default ColumnStyle sizes the button column automatically.
        m_tbl.ColumnStyles.Add(New ColumnStyle)

        Me.Controls.Add(m_tbl)

        ' RowCount starts at 0, so Card fills row 0 and Cash fills row 1, which leaves RowCount at
        ' 2.
        Card()
        Cash()

        ' Adds a trailing 30-pixel row after the option rows, which brings RowCount to 3.
        m_tbl.RowStyles.Add(New RowStyle(SizeType.Absolute, 30))
        m_tbl.RowCount += 1
    End Sub
#Region "Card"
    Private Sub Card()
        m_tbl.RowStyles.Add(New RowStyle(SizeType.Absolute, 30))
        m_lblCard.Text = "Carte di credito:"
        m_lblCard.Dock = DockStyle.Fill
        m_lblCard.TextAlign = ContentAlignment.MiddleRight
        ' Goes in column 0 at the row index RowCount holds before the increment at the end.
        m_tbl.Controls.Add(m_lblCard, 0, m_tbl.RowCount)

        m_btnCard.Anchor = AnchorStyles.Left
        m_btnCard.Text = "..."
        m_btnCard.Width = 30
        m_btnCard.UseVisualStyleBackColor = True
        m_tbl.Controls.Add(m_btnCard, 1, m_tbl.RowCount)
        m_tbl.RowCount += 1
    End Sub
    Private Sub m_btnCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnCard.Click
        ' The dialog result is ignored, and nothing on this page changes after the form closes.
        With New Forms.Card.frmCard
            .ShowDialog()
            .Dispose()
        End With
    End Sub
#End Region
#Region "Cash"
    Private Sub Cash()
        m_tbl.RowStyles.Add(New RowStyle(SizeType.Absolute, 30))
        m_lblCash.Text = "Fondo cassa:"
        m_lblCash.Dock = DockStyle.Fill
        m_lblCash.TextAlign = ContentAlignment.MiddleRight
        m_tbl.Controls.Add(m_lblCash, 0, m_tbl.RowCount)

        m_btnCash.Anchor = AnchorStyles.Left
        m_btnCash.Text = "..."
        m_btnCash.Width = 30
        m_btnCash.UseVisualStyleBackColor = True
        m_tbl.Controls.Add(m_btnCash, 1, m_tbl.RowCount)
        m_tbl.RowCount += 1
    End Sub
    Private Sub m_btnCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnCash.Click
        ' Opened modally like the card form and disposed explicitly once it closes.
        With New Forms.PaymentCash.frmCashPreviousBalance

            .ShowDialog()
            .Dispose()
        End With
    End Sub
#End Region

End Class
End Namespace
