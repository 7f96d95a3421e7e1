Namespace Forms.Payment
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayment_Single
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
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblEntity = New System.Windows.Forms.Label
        Me.lblEntityInfoCaption = New System.Windows.Forms.Label
        Me.lblEntityInfo = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblImport = New System.Windows.Forms.Label
        Me.lblPaymentCaption = New System.Windows.Forms.Label
        Me.lblPayment = New System.Windows.Forms.Label
        Me.lblBalanceCaption = New System.Windows.Forms.Label
        Me.lblBalance = New System.Windows.Forms.Label
        Me.DGW = New System.Windows.Forms.DataGridView
        Me.DGW_IdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_DatePaymentColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_IdPaymentTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_IdFlowColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_DescriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_PaymentNoteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_ImportColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlInsert = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbPaymentType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbDatePayment = New System.Windows.Forms.DateTimePicker
        Me.cmbBank = New DataPLAN_SDK.Controls.ComboCommonBank
        Me.cmbCard = New ContabilityLibrary.Controls.ComboCard
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbFlow = New System.Windows.Forms.ComboBox
        Me.cmbBankDestination = New DataPLAN_SDK.Controls.ComboCommonBank
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNote = New xPlanToolkit.Windows.Form.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtImport = New xPlanToolkit.Windows.Form.MultiBox
        Me.btnAdd = New DataPLAN_SDK.Controls.Button
        Me.btnModify = New DataPLAN_SDK.Controls.Button
        Me.btnDelete = New DataPLAN_SDK.Controls.Button
        Me.ssMain = New DataPLAN_SDK.Controls.StatusStrip
        Me.lblRowCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.pnlHeader.SuspendLayout()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInsert.SuspendLayout()
        Me.ssMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.White
        Me.pnlHeader.Controls.Add(Me.Label1)
        Me.pnlHeader.Controls.Add(Me.lblEntity)
        Me.pnlHeader.Controls.Add(Me.lblEntityInfoCaption)
        Me.pnlHeader.Controls.Add(Me.lblEntityInfo)
        Me.pnlHeader.Controls.Add(Me.Label5)
        Me.pnlHeader.Controls.Add(Me.lblImport)
        Me.pnlHeader.Controls.Add(Me.lblPaymentCaption)
        Me.pnlHeader.Controls.Add(Me.lblPayment)
        Me.pnlHeader.Controls.Add(Me.lblBalanceCaption)
        Me.pnlHeader.Controls.Add(Me.lblBalance)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(905, 68)
        Me.pnlHeader.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Origine:"
        '
        'lblEntity
        '
        Me.lblEntity.AutoSize = True
        Me.lblEntity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntity.Location = New System.Drawing.Point(83, 9)
        Me.lblEntity.Name = "lblEntity"
        Me.lblEntity.Size = New System.Drawing.Size(45, 13)
        Me.lblEntity.TabIndex = 1
        Me.lblEntity.Text = "lblEntity"
        '
        'lblEntityInfoCaption
        '
        Me.lblEntityInfoCaption.AutoSize = True
        Me.lblEntityInfoCaption.Location = New System.Drawing.Point(12, 28)
        Me.lblEntityInfoCaption.Name = "lblEntityInfoCaption"
        Me.lblEntityInfoCaption.Size = New System.Drawing.Size(65, 13)
        Me.lblEntityInfoCaption.TabIndex = 2
        Me.lblEntityInfoCaption.Text = "Documento:"
        '
        'lblEntityInfo
        '
        Me.lblEntityInfo.AutoSize = True
        Me.lblEntityInfo.Location = New System.Drawing.Point(83, 28)
        Me.lblEntityInfo.Name = "lblEntityInfo"
        Me.lblEntityInfo.Size = New System.Drawing.Size(62, 13)
        Me.lblEntityInfo.TabIndex = 3
        Me.lblEntityInfo.Text = "lblEntityInfo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Importo:"
        '
        'lblImport
        '
        Me.lblImport.AutoSize = True
        Me.lblImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImport.Location = New System.Drawing.Point(83, 47)
        Me.lblImport.Name = "lblImport"
        Me.lblImport.Size = New System.Drawing.Size(32, 13)
        Me.lblImport.TabIndex = 5
        Me.lblImport.Text = "0,00"
        '
        'lblPaymentCaption
        '
        Me.lblPaymentCaption.AutoSize = True
        Me.lblPaymentCaption.Location = New System.Drawing.Point(210, 47)
        Me.lblPaymentCaption.Name = "lblPaymentCaption"
        Me.lblPaymentCaption.Size = New System.Drawing.Size(44, 13)
        Me.lblPaymentCaption.TabIndex = 6
        Me.lblPaymentCaption.Text = "Pagato:"
        '
        'lblPayment
        '
        Me.lblPayment.AutoSize = True
        Me.lblPayment.Location = New System.Drawing.Point(260, 47)
        Me.lblPayment.Name = "lblPayment"
        Me.lblPayment.Size = New System.Drawing.Size(28, 13)
        Me.lblPayment.TabIndex = 7
        Me.lblPayment.Text = "0,00"
        '
        'lblBalanceCaption
        '
        Me.lblBalanceCaption.AutoSize = True
        Me.lblBalanceCaption.Location = New System.Drawing.Point(380, 47)
        Me.lblBalanceCaption.Name = "lblBalanceCaption"
        Me.lblBalanceCaption.Size = New System.Drawing.Size(49, 13)
        Me.lblBalanceCaption.TabIndex = 8
        Me.lblBalanceCaption.Text = "Residuo:"
        '
        'lblBalance
        '
        Me.lblBalance.AutoSize = True
        Me.lblBalance.Location = New System.Drawing.Point(435, 47)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(28, 13)
        Me.lblBalance.TabIndex = 9
        Me.lblBalance.Text = "0,00"
        '
        'DGW
        '
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        Me.DGW.AutoGenerateColumns = False
        Me.DGW.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DGW.BackgroundColor = System.Drawing.Color.White
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGW_IdColumn, Me.DGW_DatePaymentColumn, Me.DGW_IdPaymentTypeColumn, Me.DGW_IdFlowColumn, Me.DGW_DescriptionColumn, Me.DGW_PaymentNoteColumn, Me.DGW_ImportColumn})
        Me.DGW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DGW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGW.GridColor = System.Drawing.SystemColors.Control
        Me.DGW.Location = New System.Drawing.Point(0, 68)
        Me.DGW.Name = "DGW"
        Me.DGW.ReadOnly = True
        Me.DGW.RowHeadersVisible = False
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.Size = New System.Drawing.Size(905, 243)
        Me.DGW.TabIndex = 1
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
        'DGW_IdFlowColumn
        '
        Me.DGW_IdFlowColumn.DataPropertyName = "IdFlow"
        Me.DGW_IdFlowColumn.HeaderText = "Flusso"
        Me.DGW_IdFlowColumn.Name = "DGW_IdFlowColumn"
        Me.DGW_IdFlowColumn.ReadOnly = True
        Me.DGW_IdFlowColumn.Width = 70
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
        'pnlInsert
        '
        Me.pnlInsert.BackColor = System.Drawing.Color.White
        Me.pnlInsert.Controls.Add(Me.Label7)
        Me.pnlInsert.Controls.Add(Me.cmbPaymentType)
        Me.pnlInsert.Controls.Add(Me.Label2)
        Me.pnlInsert.Controls.Add(Me.cmbDatePayment)
        Me.pnlInsert.Controls.Add(Me.cmbBank)
        Me.pnlInsert.Controls.Add(Me.cmbCard)
        Me.pnlInsert.Controls.Add(Me.Label8)
        Me.pnlInsert.Controls.Add(Me.cmbFlow)
        Me.pnlInsert.Controls.Add(Me.cmbBankDestination)
        Me.pnlInsert.Controls.Add(Me.Label3)
        Me.pnlInsert.Controls.Add(Me.txtNote)
        Me.pnlInsert.Controls.Add(Me.Label6)
        Me.pnlInsert.Controls.Add(Me.txtImport)
        Me.pnlInsert.Controls.Add(Me.btnAdd)
        Me.pnlInsert.Controls.Add(Me.btnModify)
        Me.pnlInsert.Controls.Add(Me.btnDelete)
        Me.pnlInsert.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlInsert.Location = New System.Drawing.Point(0, 311)
        Me.pnlInsert.Name = "pnlInsert"
        Me.pnlInsert.Size = New System.Drawing.Size(905, 117)
        Me.pnlInsert.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Operazione:"
        '
        'cmbPaymentType
        '
        Me.cmbPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaymentType.FormattingEnabled = True
        Me.cmbPaymentType.Location = New System.Drawing.Point(83, 6)
        Me.cmbPaymentType.Name = "cmbPaymentType"
        Me.cmbPaymentType.Size = New System.Drawing.Size(121, 21)
        Me.cmbPaymentType.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(210, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data pagamento:"
        '
        'cmbDatePayment
        '
        Me.cmbDatePayment.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmbDatePayment.Location = New System.Drawing.Point(305, 6)
        Me.cmbDatePayment.Name = "cmbDatePayment"
        Me.cmbDatePayment.Size = New System.Drawing.Size(97, 20)
        Me.cmbDatePayment.TabIndex = 3
        '
        'cmbBank
        '
        Me.cmbBank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbBank.BtnPadding = New System.Windows.Forms.Padding(0)
        Me.cmbBank.BtnText = "Banca:"
        Me.cmbBank.BtnTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmbBank.BtnWidth = 81
        Me.cmbBank.Location = New System.Drawing.Point(408, 6)
        Me.cmbBank.Name = "cmbBank"
        Me.cmbBank.SelectedName = ""
        Me.cmbBank.SelectedValue = Nothing
        Me.cmbBank.Size = New System.Drawing.Size(485, 21)
        Me.cmbBank.TabIndex = 4
        '
        'cmbCard
        '
        Me.cmbCard.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCard.BtnPadding = New System.Windows.Forms.Padding(0)
        Me.cmbCard.BtnText = "Carta di credito:"
        Me.cmbCard.BtnTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmbCard.BtnWidth = 81
        Me.cmbCard.Location = New System.Drawing.Point(408, 6)
        Me.cmbCard.Name = "cmbCard"
        Me.cmbCard.SelectedName = ""
        Me.cmbCard.SelectedValue = Nothing
        Me.cmbCard.Size = New System.Drawing.Size(485, 21)
        Me.cmbCard.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(36, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Flusso:"
        '
        'cmbFlow
        '
        Me.cmbFlow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFlow.FormattingEnabled = True
        Me.cmbFlow.Items.AddRange(New Object() {"Entrata", "Uscita"})
        Me.cmbFlow.Location = New System.Drawing.Point(83, 33)
        Me.cmbFlow.Name = "cmbFlow"
        Me.cmbFlow.Size = New System.Drawing.Size(121, 21)
        Me.cmbFlow.TabIndex = 7
        '
        'cmbBankDestination
        '
        Me.cmbBankDestination.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbBankDestination.BtnPadding = New System.Windows.Forms.Padding(0)
        Me.cmbBankDestination.BtnText = "Alla banca:"
        Me.cmbBankDestination.BtnTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmbBankDestination.BtnWidth = 81
        Me.cmbBankDestination.Location = New System.Drawing.Point(408, 33)
        Me.cmbBankDestination.Name = "cmbBankDestination"
        Me.cmbBankDestination.SelectedName = ""
        Me.cmbBankDestination.SelectedValue = Nothing
        Me.cmbBankDestination.Size = New System.Drawing.Size(485, 21)
        Me.cmbBankDestination.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(44, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Note:"
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.BackColor_OnEnter = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.txtNote.BackColor_OnLeave = System.Drawing.SystemColors.Window
        Me.txtNote.ForeColorOnEmpty = System.Drawing.Color.Gainsboro
        Me.txtNote.Location = New System.Drawing.Point(83, 60)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(810, 20)
        Me.txtNote.TabIndex = 10
        Me.txtNote.TextOnEmpty = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(32, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Importo:"
        '
        'txtImport
        '
        Me.txtImport.BackColor_OnEnter = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.txtImport.BackColor_OnLeave = System.Drawing.SystemColors.Window
        Me.txtImport.Caption = ""
        Me.txtImport.ControlBackColor = System.Drawing.SystemColors.Window
        Me.txtImport.ControlForeColor = System.Drawing.SystemColors.ControlText
        Me.txtImport.Format = xPlanToolkit.Drawing.Format.Common.Value.Numeric
        Me.txtImport.Location = New System.Drawing.Point(83, 87)
        Me.txtImport.Name = "txtImport"
        Me.txtImport.NumDigitAfterDecimal = CType(2, Short)
        Me.txtImport.NumericFormat = xPlanToolkit.Drawing.Format.Common.Numeric.Euro
        Me.txtImport.Size = New System.Drawing.Size(121, 20)
        Me.txtImport.TabIndex = 12
        Me.txtImport.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtImport.Value = "0,00"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Image = My.Resources.Resources.Add
        Me.btnAdd.Location = New System.Drawing.Point(587, 85)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(100, 23)
        Me.btnAdd.TabIndex = 13
        Me.btnAdd.Text = "aggiungi"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModify.Image = My.Resources.Resources.Edit
        Me.btnModify.Location = New System.Drawing.Point(690, 85)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(100, 23)
        Me.btnModify.TabIndex = 14
        Me.btnModify.Text = "modifica"
        Me.btnModify.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Image = My.Resources.Resources.delete
        Me.btnDelete.Location = New System.Drawing.Point(793, 85)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(100, 23)
        Me.btnDelete.TabIndex = 15
        Me.btnDelete.Text = "elimina"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'ssMain
        '
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblRowCount})
        Me.ssMain.Location = New System.Drawing.Point(0, 428)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(905, 22)
        Me.ssMain.SizingGrip = False
        Me.ssMain.TabIndex = 3
        Me.ssMain.Text = "StatusStrip1"
        '
        'lblRowCount
        '
        Me.lblRowCount.Name = "lblRowCount"
        Me.lblRowCount.Size = New System.Drawing.Size(890, 17)
        Me.lblRowCount.Spring = True
        Me.lblRowCount.Text = "Trovati: 0"
        Me.lblRowCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPayment_Single
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(905, 450)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlInsert)
        Me.Controls.Add(Me.ssMain)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPayment_Single"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pagamento"
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInsert.ResumeLayout(False)
        Me.pnlInsert.PerformLayout()
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblEntity As System.Windows.Forms.Label
    Friend WithEvents lblEntityInfoCaption As System.Windows.Forms.Label
    Friend WithEvents lblEntityInfo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblImport As System.Windows.Forms.Label
    Friend WithEvents lblPaymentCaption As System.Windows.Forms.Label
    Friend WithEvents lblPayment As System.Windows.Forms.Label
    Friend WithEvents lblBalanceCaption As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents DGW_IdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_DatePaymentColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_IdPaymentTypeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_IdFlowColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_DescriptionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_PaymentNoteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_ImportColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlInsert As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbDatePayment As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbBank As DataPLAN_SDK.Controls.ComboCommonBank
    Friend WithEvents cmbCard As ContabilityLibrary.Controls.ComboCard
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbFlow As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBankDestination As DataPLAN_SDK.Controls.ComboCommonBank
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNote As xPlanToolkit.Windows.Form.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtImport As xPlanToolkit.Windows.Form.MultiBox
    Friend WithEvents btnAdd As DataPLAN_SDK.Controls.Button
    Friend WithEvents btnModify As DataPLAN_SDK.Controls.Button
    Friend WithEvents btnDelete As DataPLAN_SDK.Controls.Button
    Friend WithEvents ssMain As DataPLAN_SDK.Controls.StatusStrip
    Friend WithEvents lblRowCount As System.Windows.Forms.ToolStripStatusLabel

End Class
End Namespace
