Namespace Forms.Account
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccountTabPageTotalField
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.table = New System.Windows.Forms.TableLayoutPanel
        Me.pnlTotal = New System.Windows.Forms.TableLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblIN = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblOut = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblPayment = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblBalance = New System.Windows.Forms.Label
        Me.pnlTotal.SuspendLayout()
        Me.SuspendLayout()
        '
        'table
        '
        Me.table.AutoSize = True
        Me.table.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.table.BackColor = System.Drawing.Color.White
        Me.table.ColumnCount = 2
        Me.table.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.table.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.table.Dock = System.Windows.Forms.DockStyle.Top
        Me.table.Location = New System.Drawing.Point(0, 0)
        Me.table.Name = "table"
        Me.table.RowCount = 0
        Me.table.Size = New System.Drawing.Size(400, 0)
        Me.table.TabIndex = 0
        '
        'pnlTotal
        '
        Me.pnlTotal.BackColor = System.Drawing.Color.Lavender
        Me.pnlTotal.ColumnCount = 2
        Me.pnlTotal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlTotal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlTotal.Controls.Add(Me.Label1, 0, 0)
        Me.pnlTotal.Controls.Add(Me.lblIN, 1, 0)
        Me.pnlTotal.Controls.Add(Me.Label2, 0, 1)
        Me.pnlTotal.Controls.Add(Me.lblOut, 1, 1)
        Me.pnlTotal.Controls.Add(Me.Label3, 0, 2)
        Me.pnlTotal.Controls.Add(Me.lblPayment, 1, 2)
        Me.pnlTotal.Controls.Add(Me.Label4, 0, 3)
        Me.pnlTotal.Controls.Add(Me.lblBalance, 1, 3)
        Me.pnlTotal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotal.Location = New System.Drawing.Point(0, 170)
        Me.pnlTotal.Name = "pnlTotal"
        Me.pnlTotal.RowCount = 4
        Me.pnlTotal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.pnlTotal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.pnlTotal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.pnlTotal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.pnlTotal.Size = New System.Drawing.Size(400, 120)
        Me.pnlTotal.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Entrate:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIN
        '
        Me.lblIN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIN.Name = "lblIN"
        Me.lblIN.Text = "0"
        Me.lblIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Uscite:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOut
        '
        Me.lblOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOut.Name = "lblOut"
        Me.lblOut.Text = "0"
        Me.lblOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Pagamenti:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPayment
        '
        Me.lblPayment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPayment.Name = "lblPayment"
        Me.lblPayment.Text = "0"
        Me.lblPayment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Saldo:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBalance
        '
        Me.lblBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Text = "0"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AccountTabPageTotalField
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.table)
        Me.Controls.Add(Me.pnlTotal)
        Me.Name = "AccountTabPageTotalField"
        Me.Size = New System.Drawing.Size(400, 290)
        Me.pnlTotal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents table As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlTotal As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblIN As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblOut As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPayment As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label

End Class
End Namespace
