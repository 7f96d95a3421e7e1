Namespace Forms.Contability
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContability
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContability))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGW = New System.Windows.Forms.DataGridView()
        Me.DGW_ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnModifyContext = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDeleteContext = New System.Windows.Forms.ToolStripMenuItem()
        Me.BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.tsMain = New DataPLAN_SDK.Controls.ToolStrip()
        Me.btnModify = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnList = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnYearPrevious = New System.Windows.Forms.ToolStripButton()
        Me.btnYearNext = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbYear = New System.Windows.Forms.ToolStripComboBox()
        Me.ssMain = New DataPLAN_SDK.Controls.StatusStrip()
        Me.lblRowCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblInTotal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblOutTotal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblPayment = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblBalance = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblFlow = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblState = New System.Windows.Forms.ToolStripStatusLabel()
        Me.IdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DGW_DocumentDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_EntityNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntityDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_SubEntityTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubEntityDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InTotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OutTotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentTotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BalanceTotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DGW_ContextMenu.SuspendLayout()
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsMain.SuspendLayout()
        Me.ssMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGW
        '
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        Me.DGW.AutoGenerateColumns = False
        Me.DGW.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DGW.BackgroundColor = System.Drawing.Color.White
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDataGridViewTextBoxColumn, Me.ColumnImage, Me.DGW_DocumentDateColumn, Me.DGW_EntityNameColumn, Me.EntityDescription, Me.DGW_SubEntityTypeColumn, Me.SubEntityDescription, Me.ColumnName, Me.InTotalIva, Me.OutTotalIva, Me.PaymentTotalIva, Me.BalanceTotalIva})
        Me.DGW.ContextMenuStrip = Me.DGW_ContextMenu
        Me.DGW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DGW.DataSource = Me.BindingSource
        Me.DGW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGW.GridColor = System.Drawing.SystemColors.Control
        Me.DGW.Location = New System.Drawing.Point(0, 25)
        Me.DGW.Name = "DGW"
        Me.DGW.ReadOnly = True
        Me.DGW.RowHeadersVisible = False
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGW.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.ShowCellErrors = False
        Me.DGW.ShowCellToolTips = False
        Me.DGW.ShowEditingIcon = False
        Me.DGW.ShowRowErrors = False
        Me.DGW.Size = New System.Drawing.Size(903, 517)
        Me.DGW.TabIndex = 1
        '
        'DGW_ContextMenu
        '
        Me.DGW_ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnModifyContext, Me.btnDeleteContext})
        Me.DGW_ContextMenu.Name = "DGW_ContextMenu"
        Me.DGW_ContextMenu.Size = New System.Drawing.Size(122, 48)
        '
        'btnModifyContext
        '
        Me.btnModifyContext.Image = My.Resources.Resources.Edit
        Me.btnModifyContext.Name = "btnModifyContext"
        Me.btnModifyContext.Size = New System.Drawing.Size(121, 22)
        Me.btnModifyContext.Text = "Modifica"
        '
        'btnDeleteContext
        '
        Me.btnDeleteContext.Image = My.Resources.Resources.delete
        Me.btnDeleteContext.Name = "btnDeleteContext"
        Me.btnDeleteContext.Size = New System.Drawing.Size(121, 22)
        Me.btnDeleteContext.Text = "Elimina"
        '
        'BindingSource
        '
        Me.BindingSource.DataMember = "ContabilityDocument"
        Me.BindingSource.DataSource = GetType(DataPLAN_SDK.Data.Common)
        '
        'tsMain
        '
        Me.tsMain.BackgroundImage = CType(resources.GetObject("tsMain.BackgroundImage"), System.Drawing.Image)
        Me.tsMain.ForeColor = System.Drawing.Color.White
        Me.tsMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnModify, Me.btnDelete, Me.ToolStripSeparator1, Me.btnList, Me.ToolStripSeparator2, Me.btnYearPrevious, Me.btnYearNext, Me.ToolStripLabel1, Me.cmbYear})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(903, 25)
        Me.tsMain.TabIndex = 4
        Me.tsMain.Text = "ToolStrip1"
        '
        'btnModify
        '
        Me.btnModify.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnModify.Image = My.Resources.Resources.Edit
        Me.btnModify.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(23, 22)
        Me.btnModify.ToolTipText = "Modifica una riga (F2)"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = My.Resources.Resources.delete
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
        Me.btnList.Image = My.Resources.Resources.search
        Me.btnList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnList.Name = "btnList"
        Me.btnList.Size = New System.Drawing.Size(23, 22)
        Me.btnList.Text = "ToolStripButton1"
        Me.btnList.ToolTipText = "Aggiorna (F5)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnYearPrevious
        '
        Me.btnYearPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnYearPrevious.Image = My.Resources.Resources.Previous
        Me.btnYearPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnYearPrevious.Name = "btnYearPrevious"
        Me.btnYearPrevious.Size = New System.Drawing.Size(23, 22)
        Me.btnYearPrevious.Text = "Visiona l'anno precedente"
        '
        'btnYearNext
        '
        Me.btnYearNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnYearNext.Image = My.Resources.Resources._Next
        Me.btnYearNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnYearNext.Name = "btnYearNext"
        Me.btnYearNext.Size = New System.Drawing.Size(23, 22)
        Me.btnYearNext.Text = "Visiona l'anno successivo"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(39, 22)
        Me.ToolStripLabel1.Text = "Anno:"
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(75, 25)
        '
        'ssMain
        '
        Me.ssMain.BackgroundImage = CType(resources.GetObject("ssMain.BackgroundImage"), System.Drawing.Image)
        Me.ssMain.ForeColor = System.Drawing.Color.White
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblRowCount, Me.lblInTotal, Me.lblOutTotal, Me.lblPayment, Me.lblBalance, Me.lblFlow, Me.lblState})
        Me.ssMain.Location = New System.Drawing.Point(0, 542)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(903, 22)
        Me.ssMain.SizingGrip = False
        Me.ssMain.TabIndex = 5
        Me.ssMain.Text = "StatusStrip1"
        '
        'lblRowCount
        '
        Me.lblRowCount.Name = "lblRowCount"
        Me.lblRowCount.Size = New System.Drawing.Size(331, 17)
        Me.lblRowCount.Spring = True
        Me.lblRowCount.Text = "Trovati: 0"
        Me.lblRowCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInTotal
        '
        Me.lblInTotal.ForeColor = System.Drawing.Color.LightGreen
        Me.lblInTotal.Image = My.Resources.Resources.euro
        Me.lblInTotal.Name = "lblInTotal"
        Me.lblInTotal.Size = New System.Drawing.Size(87, 17)
        Me.lblInTotal.Text = "Entrate: 0,00"
        '
        'lblOutTotal
        '
        Me.lblOutTotal.ForeColor = System.Drawing.Color.LightCoral
        Me.lblOutTotal.Image = My.Resources.Resources.euro
        Me.lblOutTotal.Name = "lblOutTotal"
        Me.lblOutTotal.Size = New System.Drawing.Size(82, 17)
        Me.lblOutTotal.Text = "Uscite: 0,00"
        '
        'lblPayment
        '
        Me.lblPayment.Image = CType(resources.GetObject("lblPayment.Image"), System.Drawing.Image)
        Me.lblPayment.Name = "lblPayment"
        Me.lblPayment.Size = New System.Drawing.Size(107, 17)
        Me.lblPayment.Text = "Pagamenti: 0,00"
        '
        'lblBalance
        '
        Me.lblBalance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblBalance.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.lblBalance.Image = CType(resources.GetObject("lblBalance.Image"), System.Drawing.Image)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(83, 17)
        Me.lblBalance.Text = "Saldo: 0,00"
        '
        'lblFlow
        '
        Me.lblFlow.Name = "lblFlow"
        Me.lblFlow.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.lblFlow.Size = New System.Drawing.Size(87, 17)
        Me.lblFlow.Text = "Flusso: 0,00"
        Me.lblFlow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblState
        '
        Me.lblState.Image = My.Resources.Resources.emoticon_1
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(111, 17)
        Me.lblState.Text = "Stato: In positivo"
        '
        'IdDataGridViewTextBoxColumn
        '
        Me.IdDataGridViewTextBoxColumn.DataPropertyName = "Id"
        Me.IdDataGridViewTextBoxColumn.HeaderText = "Id"
        Me.IdDataGridViewTextBoxColumn.Name = "IdDataGridViewTextBoxColumn"
        Me.IdDataGridViewTextBoxColumn.ReadOnly = True
        Me.IdDataGridViewTextBoxColumn.Visible = False
        '
        'ColumnImage
        '
        Me.ColumnImage.DataPropertyName = "Image"
        Me.ColumnImage.HeaderText = ""
        Me.ColumnImage.Name = "ColumnImage"
        Me.ColumnImage.ReadOnly = True
        Me.ColumnImage.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnImage.Width = 20
        '
        'DGW_DocumentDateColumn
        '
        Me.DGW_DocumentDateColumn.DataPropertyName = "DocumentDate"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DGW_DocumentDateColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGW_DocumentDateColumn.HeaderText = "Data"
        Me.DGW_DocumentDateColumn.Name = "DGW_DocumentDateColumn"
        Me.DGW_DocumentDateColumn.ReadOnly = True
        Me.DGW_DocumentDateColumn.Width = 70
        '
        'DGW_EntityNameColumn
        '
        Me.DGW_EntityNameColumn.DataPropertyName = "EntityName"
        Me.DGW_EntityNameColumn.HeaderText = "EntityName"
        Me.DGW_EntityNameColumn.Name = "DGW_EntityNameColumn"
        Me.DGW_EntityNameColumn.ReadOnly = True
        Me.DGW_EntityNameColumn.Visible = False
        '
        'EntityDescription
        '
        Me.EntityDescription.DataPropertyName = "EntityDescription"
        Me.EntityDescription.HeaderText = "Origine"
        Me.EntityDescription.Name = "EntityDescription"
        Me.EntityDescription.ReadOnly = True
        Me.EntityDescription.Width = 110
        '
        'DGW_SubEntityTypeColumn
        '
        Me.DGW_SubEntityTypeColumn.DataPropertyName = "SubEntityType"
        Me.DGW_SubEntityTypeColumn.HeaderText = "SubEntityType"
        Me.DGW_SubEntityTypeColumn.Name = "DGW_SubEntityTypeColumn"
        Me.DGW_SubEntityTypeColumn.ReadOnly = True
        Me.DGW_SubEntityTypeColumn.Visible = False
        '
        'SubEntityDescription
        '
        Me.SubEntityDescription.DataPropertyName = "SubEntityDescription"
        Me.SubEntityDescription.HeaderText = "Tipo"
        Me.SubEntityDescription.Name = "SubEntityDescription"
        Me.SubEntityDescription.ReadOnly = True
        '
        'ColumnName
        '
        Me.ColumnName.DataPropertyName = "EntityInfo"
        Me.ColumnName.HeaderText = "Info"
        Me.ColumnName.Name = "ColumnName"
        Me.ColumnName.ReadOnly = True
        Me.ColumnName.Width = 180
        '
        'InTotalIva
        '
        Me.InTotalIva.DataPropertyName = "InTotalIva"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Green
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = "0,00"
        Me.InTotalIva.DefaultCellStyle = DataGridViewCellStyle2
        Me.InTotalIva.HeaderText = "Entrata"
        Me.InTotalIva.Name = "InTotalIva"
        Me.InTotalIva.ReadOnly = True
        '
        'OutTotalIva
        '
        Me.OutTotalIva.DataPropertyName = "OutTotalIva"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0,00"
        Me.OutTotalIva.DefaultCellStyle = DataGridViewCellStyle3
        Me.OutTotalIva.HeaderText = "Uscita"
        Me.OutTotalIva.Name = "OutTotalIva"
        Me.OutTotalIva.ReadOnly = True
        '
        'PaymentTotalIva
        '
        Me.PaymentTotalIva.DataPropertyName = "PaymentTotalIva"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0,00"
        Me.PaymentTotalIva.DefaultCellStyle = DataGridViewCellStyle4
        Me.PaymentTotalIva.HeaderText = "Pagamenti"
        Me.PaymentTotalIva.Name = "PaymentTotalIva"
        Me.PaymentTotalIva.ReadOnly = True
        '
        'BalanceTotalIva
        '
        Me.BalanceTotalIva.DataPropertyName = "BalanceTotalIva"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0,00"
        Me.BalanceTotalIva.DefaultCellStyle = DataGridViewCellStyle5
        Me.BalanceTotalIva.HeaderText = "Saldo"
        Me.BalanceTotalIva.Name = "BalanceTotalIva"
        Me.BalanceTotalIva.ReadOnly = True
        '
        'frmContability
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 564)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.ssMain)
        Me.Controls.Add(Me.tsMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmContability"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contabilità"
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DGW_ContextMenu.ResumeLayout(False)
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents CCDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CABDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CINDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EBANDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnModify As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnList As System.Windows.Forms.ToolStripButton
    Friend WithEvents ssMain As DataPLAN_SDK.Controls.StatusStrip
    Friend WithEvents lblRowCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContactDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FiscalCodeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PIVADataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceiverNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceiverAddressDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PeopleAddressDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnModifyContext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDeleteContext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocumentNumberDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_IdPeopleColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PeopleNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblInTotal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblOutTotal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblState As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnYearPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnYearNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblPayment As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblBalance As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblFlow As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbYear As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsMain As DataPLAN_SDK.Controls.ToolStrip
    Friend WithEvents IdDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ColumnImage As DataGridViewImageColumn
    Friend WithEvents DGW_DocumentDateColumn As DataGridViewTextBoxColumn
    Friend WithEvents DGW_EntityNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents EntityDescription As DataGridViewTextBoxColumn
    Friend WithEvents DGW_SubEntityTypeColumn As DataGridViewTextBoxColumn
    Friend WithEvents SubEntityDescription As DataGridViewTextBoxColumn
    Friend WithEvents ColumnName As DataGridViewTextBoxColumn
    Friend WithEvents InTotalIva As DataGridViewTextBoxColumn
    Friend WithEvents OutTotalIva As DataGridViewTextBoxColumn
    Friend WithEvents PaymentTotalIva As DataGridViewTextBoxColumn
    Friend WithEvents BalanceTotalIva As DataGridViewTextBoxColumn
End Class
End Namespace
