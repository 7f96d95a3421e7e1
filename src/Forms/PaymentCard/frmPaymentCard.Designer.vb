Namespace Forms.PaymentCard
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentCard
    Inherits DataPLAN_SDK.Forms.frmBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.tsMain = New DataPLAN_SDK.Controls.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnList = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnMonthPrevious = New System.Windows.Forms.ToolStripButton
        Me.btnMonthNext = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.cmbMonth = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.cmbYear = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnCloseMonth = New System.Windows.Forms.ToolStripButton
        Me.pnlCard = New System.Windows.Forms.Panel
        Me.cmbCard = New ContabilityLibrary.Controls.ComboCard
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblClosed = New System.Windows.Forms.Label
        Me.DGW = New System.Windows.Forms.DataGridView
        Me.DGW_IdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_DatePaymentColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_IdPaymentTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_DescriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_PaymentNoteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_ImportColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ssMain = New DataPLAN_SDK.Controls.StatusStrip
        Me.lblRowCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsMain.SuspendLayout()
        Me.pnlCard.SuspendLayout()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMain
        '
        Me.tsMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnDelete, Me.ToolStripSeparator1, Me.btnList, Me.ToolStripSeparator2, Me.btnMonthPrevious, Me.btnMonthNext, Me.ToolStripLabel1, Me.cmbMonth, Me.ToolStripLabel2, Me.cmbYear, Me.ToolStripSeparator3, Me.btnCloseMonth})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(900, 25)
        Me.tsMain.TabIndex = 0
        Me.tsMain.Text = "ToolStrip1"
        '
        'btnNew
        '
        Me.btnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNew.Image = Global.ContabilityLibrary.My.Resources.Resources.Add
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(23, 22)
        Me.btnNew.ToolTipText = "Nuovo movimento"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = Global.ContabilityLibrary.My.Resources.Resources.delete
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.ToolTipText = "Elimina una riga"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnList
        '
        Me.btnList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnList.Image = Global.ContabilityLibrary.My.Resources.Resources.search
        Me.btnList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnList.Name = "btnList"
        Me.btnList.Size = New System.Drawing.Size(23, 22)
        Me.btnList.ToolTipText = "Aggiorna (F5)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnMonthPrevious
        '
        Me.btnMonthPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMonthPrevious.Image = Global.ContabilityLibrary.My.Resources.Resources.Previous
        Me.btnMonthPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMonthPrevious.Name = "btnMonthPrevious"
        Me.btnMonthPrevious.Size = New System.Drawing.Size(23, 22)
        Me.btnMonthPrevious.Text = "Visualizza il mese precedente"
        '
        'btnMonthNext
        '
        Me.btnMonthNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMonthNext.Image = Global.ContabilityLibrary.My.Resources.Resources._Next
        Me.btnMonthNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMonthNext.Name = "btnMonthNext"
        Me.btnMonthNext.Size = New System.Drawing.Size(23, 22)
        Me.btnMonthNext.Text = "Visualizza il mese successivo"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel1.Text = "Periodo:"
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Items.AddRange(New Object() {"Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"})
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(39, 22)
        Me.ToolStripLabel2.Text = "Anno:"
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(75, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnCloseMonth
        '
        Me.btnCloseMonth.Image = Global.ContabilityLibrary.My.Resources.Resources.lock_128
        Me.btnCloseMonth.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCloseMonth.Name = "btnCloseMonth"
        Me.btnCloseMonth.Size = New System.Drawing.Size(95, 22)
        Me.btnCloseMonth.Text = "Chiudi mese"
        Me.btnCloseMonth.ToolTipText = "Chiusura della carta di credito per il mese"
        '
        'pnlCard
        '
        Me.pnlCard.BackColor = System.Drawing.Color.White
        Me.pnlCard.Controls.Add(Me.cmbCard)
        Me.pnlCard.Controls.Add(Me.Label1)
        Me.pnlCard.Controls.Add(Me.lblTotal)
        Me.pnlCard.Controls.Add(Me.Label2)
        Me.pnlCard.Controls.Add(Me.lblClosed)
        Me.pnlCard.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCard.Location = New System.Drawing.Point(0, 25)
        Me.pnlCard.Name = "pnlCard"
        Me.pnlCard.Size = New System.Drawing.Size(900, 34)
        Me.pnlCard.TabIndex = 1
        '
        'cmbCard
        '
        Me.cmbCard.BtnPadding = New System.Windows.Forms.Padding(0)
        Me.cmbCard.BtnText = "Carta:"
        Me.cmbCard.BtnTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmbCard.BtnWidth = 50
        Me.cmbCard.Location = New System.Drawing.Point(12, 7)
        Me.cmbCard.Name = "cmbCard"
        Me.cmbCard.SelectedName = ""
        Me.cmbCard.SelectedValue = Nothing
        Me.cmbCard.Size = New System.Drawing.Size(360, 21)
        Me.cmbCard.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(400, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Totale del mese:"
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(495, 11)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(110, 13)
        Me.lblTotal.TabIndex = 2
        Me.lblTotal.Text = "0,00"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(660, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Stato:"
        '
        'lblClosed
        '
        Me.lblClosed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClosed.Location = New System.Drawing.Point(705, 11)
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Size = New System.Drawing.Size(110, 13)
        Me.lblClosed.TabIndex = 4
        Me.lblClosed.Text = "aperto"
        Me.lblClosed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGW
        '
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        Me.DGW.AutoGenerateColumns = False
        Me.DGW.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DGW.BackgroundColor = System.Drawing.Color.White
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGW_IdColumn, Me.DGW_DatePaymentColumn, Me.DGW_IdPaymentTypeColumn, Me.DGW_DescriptionColumn, Me.DGW_PaymentNoteColumn, Me.DGW_ImportColumn})
        Me.DGW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DGW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGW.GridColor = System.Drawing.SystemColors.Control
        Me.DGW.Location = New System.Drawing.Point(0, 59)
        Me.DGW.Name = "DGW"
        Me.DGW.ReadOnly = True
        Me.DGW.RowHeadersVisible = False
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.Size = New System.Drawing.Size(900, 419)
        Me.DGW.TabIndex = 2
        '
        'DGW_IdColumn
        '
        Me.DGW_IdColumn.DataPropertyName = "Id"
        Me.DGW_IdColumn.HeaderText = "Id"
        Me.DGW_IdColumn.Name = "DGW_IdColumn"
        Me.DGW_IdColumn.ReadOnly = True
        Me.DGW_IdColumn.Visible = False
        '
        'DGW_DatePaymentColumn
        '
        Me.DGW_DatePaymentColumn.DataPropertyName = "DatePayment"
        DataGridViewCellStyle1.Format = "d"
        Me.DGW_DatePaymentColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGW_DatePaymentColumn.HeaderText = "Data"
        Me.DGW_DatePaymentColumn.Name = "DGW_DatePaymentColumn"
        Me.DGW_DatePaymentColumn.ReadOnly = True
        Me.DGW_DatePaymentColumn.Width = 80
        '
        'DGW_IdPaymentTypeColumn
        '
        Me.DGW_IdPaymentTypeColumn.DataPropertyName = "IdPaymentType"
        Me.DGW_IdPaymentTypeColumn.HeaderText = "Operazione"
        Me.DGW_IdPaymentTypeColumn.Name = "DGW_IdPaymentTypeColumn"
        Me.DGW_IdPaymentTypeColumn.ReadOnly = True
        '
        'DGW_DescriptionColumn
        '
        Me.DGW_DescriptionColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGW_DescriptionColumn.DataPropertyName = "Description"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGW_DescriptionColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGW_DescriptionColumn.HeaderText = "Descrizione"
        Me.DGW_DescriptionColumn.Name = "DGW_DescriptionColumn"
        Me.DGW_DescriptionColumn.ReadOnly = True
        '
        'DGW_PaymentNoteColumn
        '
        Me.DGW_PaymentNoteColumn.DataPropertyName = "PaymentNote"
        Me.DGW_PaymentNoteColumn.HeaderText = "Note"
        Me.DGW_PaymentNoteColumn.Name = "DGW_PaymentNoteColumn"
        Me.DGW_PaymentNoteColumn.ReadOnly = True
        Me.DGW_PaymentNoteColumn.Width = 150
        '
        'DGW_ImportColumn
        '
        Me.DGW_ImportColumn.DataPropertyName = "Import"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.DGW_ImportColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGW_ImportColumn.HeaderText = "Importo"
        Me.DGW_ImportColumn.Name = "DGW_ImportColumn"
        Me.DGW_ImportColumn.ReadOnly = True
        '
        'ssMain
        '
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblRowCount})
        Me.ssMain.Location = New System.Drawing.Point(0, 478)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(900, 22)
        Me.ssMain.SizingGrip = False
        Me.ssMain.TabIndex = 3
        Me.ssMain.Text = "StatusStrip1"
        '
        'lblRowCount
        '
        Me.lblRowCount.Name = "lblRowCount"
        Me.lblRowCount.Size = New System.Drawing.Size(885, 17)
        Me.lblRowCount.Spring = True
        Me.lblRowCount.Text = "Trovati: 0"
        Me.lblRowCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPaymentCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.pnlCard)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.ssMain)
        Me.KeyPreview = True
        Me.Name = "frmPaymentCard"
        Me.Text = "Movimenti carta di credito"
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.pnlCard.ResumeLayout(False)
        Me.pnlCard.PerformLayout()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMain As DataPLAN_SDK.Controls.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnList As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMonthPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMonthNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbMonth As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbYear As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCloseMonth As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlCard As System.Windows.Forms.Panel
    Friend WithEvents cmbCard As ContabilityLibrary.Controls.ComboCard
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblClosed As System.Windows.Forms.Label
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents DGW_IdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_DatePaymentColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_IdPaymentTypeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_DescriptionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_PaymentNoteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_ImportColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ssMain As DataPLAN_SDK.Controls.StatusStrip
    Friend WithEvents lblRowCount As System.Windows.Forms.ToolStripStatusLabel

End Class
End Namespace
