Namespace Forms.PaymentCard
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentCardCloseMonth
    Inherits DataPLAN_SDK.Forms.frmBase

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'NOTA: la procedura che segue è obbligatoria per il Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentCardCloseMonth))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New DataPLAN_SDK.Controls.Button
        Me.lblCart = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDateCurrentClose = New System.Windows.Forms.NumericUpDown
        Me.txtDatePaymentBank = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDateCurrentClose = New System.Windows.Forms.Label
        Me.lblDatePaymentBank = New System.Windows.Forms.Label
        Me.lblImport = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.txtDateCurrentClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDatePaymentBank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(158, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Carta:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(460, 20)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblCart
        '
        Me.lblCart.BackColor = System.Drawing.Color.Transparent
        Me.lblCart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCart.Location = New System.Drawing.Point(199, 9)
        Me.lblCart.Name = "lblCart"
        Me.lblCart.Size = New System.Drawing.Size(336, 32)
        Me.lblCart.TabIndex = 2
        Me.lblCart.Text = "lblCart"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(158, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Giorno di chiusura:"
        '
        'txtDateCurrentClose
        '
        Me.txtDateCurrentClose.Location = New System.Drawing.Point(264, 52)
        Me.txtDateCurrentClose.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.txtDateCurrentClose.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDateCurrentClose.Name = "txtDateCurrentClose"
        Me.txtDateCurrentClose.Size = New System.Drawing.Size(44, 20)
        Me.txtDateCurrentClose.TabIndex = 5
        Me.txtDateCurrentClose.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDateCurrentClose.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtDatePaymentBank
        '
        Me.txtDatePaymentBank.Location = New System.Drawing.Point(335, 90)
        Me.txtDatePaymentBank.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.txtDatePaymentBank.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDatePaymentBank.Name = "txtDatePaymentBank"
        Me.txtDatePaymentBank.Size = New System.Drawing.Size(44, 20)
        Me.txtDatePaymentBank.TabIndex = 7
        Me.txtDatePaymentBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDatePaymentBank.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(158, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(177, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Crea un movimento in banca giorno "
        '
        'lblDateCurrentClose
        '
        Me.lblDateCurrentClose.AutoSize = True
        Me.lblDateCurrentClose.BackColor = System.Drawing.Color.Transparent
        Me.lblDateCurrentClose.Location = New System.Drawing.Point(314, 54)
        Me.lblDateCurrentClose.Name = "lblDateCurrentClose"
        Me.lblDateCurrentClose.Size = New System.Drawing.Size(100, 13)
        Me.lblDateCurrentClose.TabIndex = 8
        Me.lblDateCurrentClose.Text = "lblDateCurrentClose"
        '
        'lblDatePaymentBank
        '
        Me.lblDatePaymentBank.AutoSize = True
        Me.lblDatePaymentBank.BackColor = System.Drawing.Color.Transparent
        Me.lblDatePaymentBank.Location = New System.Drawing.Point(385, 92)
        Me.lblDatePaymentBank.Name = "lblDatePaymentBank"
        Me.lblDatePaymentBank.Size = New System.Drawing.Size(106, 13)
        Me.lblDatePaymentBank.TabIndex = 9
        Me.lblDatePaymentBank.Text = "lblDatePaymentBank"
        '
        'lblImport
        '
        Me.lblImport.AutoSize = True
        Me.lblImport.BackColor = System.Drawing.Color.Transparent
        Me.lblImport.Location = New System.Drawing.Point(179, 117)
        Me.lblImport.Name = "lblImport"
        Me.lblImport.Size = New System.Drawing.Size(28, 13)
        Me.lblImport.TabIndex = 10
        Me.lblImport.Text = "0,00"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(158, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "di €"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.lock_128
        Me.PictureBox1.Location = New System.Drawing.Point(12, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 143)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(547, 55)
        Me.Panel1.TabIndex = 13
        '
        'frmPaymentCardCloseMonth
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 198)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblImport)
        Me.Controls.Add(Me.lblDatePaymentBank)
        Me.Controls.Add(Me.lblDateCurrentClose)
        Me.Controls.Add(Me.txtDatePaymentBank)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDateCurrentClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCart)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPaymentCardCloseMonth"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chiusura carta di credito"
        CType(Me.txtDateCurrentClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDatePaymentBank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOK As DataPLAN_SDK.Controls.Button
    Friend WithEvents lblCart As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDateCurrentClose As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtDatePaymentBank As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDateCurrentClose As System.Windows.Forms.Label
    Friend WithEvents lblDatePaymentBank As System.Windows.Forms.Label
    Friend WithEvents lblImport As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
End Namespace
