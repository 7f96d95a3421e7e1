Namespace Forms.Payment
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayment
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPayment))
        Me.BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DGW = New System.Windows.Forms.DataGridView()
        Me.IdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DGW_DocumentDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_IdFlowColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_EntityNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_EntityDescriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_SubEntityTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_SubEntityDescriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_InTotalIvaColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_OutTotalIvaColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentTotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BalanceTotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnPaymentContext = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnModifyContext = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDeleteContext = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ssMain = New DataPLAN_SDK.Controls.StatusStrip()
        Me.lblRowCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnPayment = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnSmear = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSmearContext = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DGW_ContextMenu.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.ssMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'BindingSource
        '
        Me.BindingSource.DataMember = "ContabilityDocument"
        Me.BindingSource.DataSource = GetType(DataPLAN_SDK.Data.Common)
        '
        'DGW
        '
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        Me.DGW.AutoGenerateColumns = False
        Me.DGW.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DGW.BackgroundColor = System.Drawing.Color.White
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDataGridViewTextBoxColumn, Me.ColumnImage, Me.DGW_DocumentDateColumn, Me.DGW_IdFlowColumn, Me.DGW_EntityNameColumn, Me.DGW_EntityDescriptionColumn, Me.DGW_SubEntityTypeColumn, Me.DGW_SubEntityDescriptionColumn, Me.DGW_NameColumn, Me.DGW_InTotalIvaColumn, Me.DGW_OutTotalIvaColumn, Me.PaymentTotalIva, Me.BalanceTotalIva})
        Me.DGW.ContextMenuStrip = Me.DGW_ContextMenu
        Me.DGW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DGW.DataSource = Me.BindingSource
        Me.DGW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGW.GridColor = System.Drawing.SystemColors.Control
        Me.DGW.Location = New System.Drawing.Point(0, 25)
        Me.DGW.Name = "DGW"
        Me.DGW.ReadOnly = True
        Me.DGW.RowHeadersVisible = False
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGW.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.ShowCellErrors = False
        Me.DGW.ShowCellToolTips = False
        Me.DGW.ShowEditingIcon = False
        Me.DGW.ShowRowErrors = False
        Me.DGW.Size = New System.Drawing.Size(903, 313)
        Me.DGW.TabIndex = 1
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "d"
        Me.DGW_DocumentDateColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGW_DocumentDateColumn.HeaderText = "Data"
        Me.DGW_DocumentDateColumn.Name = "DGW_DocumentDateColumn"
        Me.DGW_DocumentDateColumn.ReadOnly = True
        Me.DGW_DocumentDateColumn.Width = 70
        '
        'DGW_IdFlowColumn
        '
        Me.DGW_IdFlowColumn.DataPropertyName = "IdFlow"
        Me.DGW_IdFlowColumn.HeaderText = "IdFlow"
        Me.DGW_IdFlowColumn.Name = "DGW_IdFlowColumn"
        Me.DGW_IdFlowColumn.ReadOnly = True
        Me.DGW_IdFlowColumn.Visible = False
        '
        'DGW_EntityNameColumn
        '
        Me.DGW_EntityNameColumn.DataPropertyName = "EntityName"
        Me.DGW_EntityNameColumn.HeaderText = "EntityName"
        Me.DGW_EntityNameColumn.Name = "DGW_EntityNameColumn"
        Me.DGW_EntityNameColumn.ReadOnly = True
        Me.DGW_EntityNameColumn.Visible = False
        '
        'DGW_EntityDescriptionColumn
        '
        Me.DGW_EntityDescriptionColumn.DataPropertyName = "EntityDescription"
        Me.DGW_EntityDescriptionColumn.HeaderText = "Origine"
        Me.DGW_EntityDescriptionColumn.Name = "DGW_EntityDescriptionColumn"
        Me.DGW_EntityDescriptionColumn.ReadOnly = True
        Me.DGW_EntityDescriptionColumn.Width = 110
        '
        'DGW_SubEntityTypeColumn
        '
        Me.DGW_SubEntityTypeColumn.DataPropertyName = "SubEntityType"
        Me.DGW_SubEntityTypeColumn.HeaderText = "SubEntityType"
        Me.DGW_SubEntityTypeColumn.Name = "DGW_SubEntityTypeColumn"
        Me.DGW_SubEntityTypeColumn.ReadOnly = True
        Me.DGW_SubEntityTypeColumn.Visible = False
        '
        'DGW_SubEntityDescriptionColumn
        '
        Me.DGW_SubEntityDescriptionColumn.DataPropertyName = "SubEntityDescription"
        Me.DGW_SubEntityDescriptionColumn.HeaderText = "Tipo"
        Me.DGW_SubEntityDescriptionColumn.Name = "DGW_SubEntityDescriptionColumn"
        Me.DGW_SubEntityDescriptionColumn.ReadOnly = True
        '
        'DGW_NameColumn
        '
        Me.DGW_NameColumn.DataPropertyName = "EntityInfo"
        Me.DGW_NameColumn.HeaderText = "Info"
        Me.DGW_NameColumn.Name = "DGW_NameColumn"
        Me.DGW_NameColumn.ReadOnly = True
        Me.DGW_NameColumn.Width = 180
        '
        'DGW_InTotalIvaColumn
        '
        Me.DGW_InTotalIvaColumn.DataPropertyName = "InTotalIva"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Green
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0,00"
        Me.DGW_InTotalIvaColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGW_InTotalIvaColumn.HeaderText = "Entrata"
        Me.DGW_InTotalIvaColumn.Name = "DGW_InTotalIvaColumn"
        Me.DGW_InTotalIvaColumn.ReadOnly = True
        '
        'DGW_OutTotalIvaColumn
        '
        Me.DGW_OutTotalIvaColumn.DataPropertyName = "OutTotalIva"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0,00"
        Me.DGW_OutTotalIvaColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGW_OutTotalIvaColumn.HeaderText = "Uscita"
        Me.DGW_OutTotalIvaColumn.Name = "DGW_OutTotalIvaColumn"
        Me.DGW_OutTotalIvaColumn.ReadOnly = True
        '
        'PaymentTotalIva
        '
        Me.PaymentTotalIva.DataPropertyName = "PaymentTotalIva"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0,00"
        Me.PaymentTotalIva.DefaultCellStyle = DataGridViewCellStyle5
        Me.PaymentTotalIva.HeaderText = "Pagamenti"
        Me.PaymentTotalIva.Name = "PaymentTotalIva"
        Me.PaymentTotalIva.ReadOnly = True
        '
        'BalanceTotalIva
        '
        Me.BalanceTotalIva.DataPropertyName = "BalanceTotalIva"
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0,00"
        Me.BalanceTotalIva.DefaultCellStyle = DataGridViewCellStyle6
        Me.BalanceTotalIva.HeaderText = "Saldo"
        Me.BalanceTotalIva.Name = "BalanceTotalIva"
        Me.BalanceTotalIva.ReadOnly = True
        '
        'DGW_ContextMenu
        '
        Me.DGW_ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPaymentContext, Me.ToolStripMenuItem1, Me.btnModifyContext, Me.btnDeleteContext})
        Me.DGW_ContextMenu.Name = "DGW_ContextMenu"
        Me.DGW_ContextMenu.Size = New System.Drawing.Size(177, 76)
        '
        'btnPaymentContext
        '
        Me.btnPaymentContext.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSmearContext})
        Me.btnPaymentContext.Image = My.Resources.Resources.money
        Me.btnPaymentContext.Name = "btnPaymentContext"
        Me.btnPaymentContext.Size = New System.Drawing.Size(176, 22)
        Me.btnPaymentContext.Text = "Inserisci pagamenti"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(173, 6)
        '
        'btnModifyContext
        '
        Me.btnModifyContext.Image = My.Resources.Resources.Edit
        Me.btnModifyContext.Name = "btnModifyContext"
        Me.btnModifyContext.Size = New System.Drawing.Size(176, 22)
        Me.btnModifyContext.Text = "Modifica"
        '
        'btnDeleteContext
        '
        Me.btnDeleteContext.Image = My.Resources.Resources.delete
        Me.btnDeleteContext.Name = "btnDeleteContext"
        Me.btnDeleteContext.Size = New System.Drawing.Size(176, 22)
        Me.btnDeleteContext.Text = "Elimina"
        '
        'tsMain
        '
        Me.tsMain.BackgroundImage = CType(resources.GetObject("tsMain.BackgroundImage"), System.Drawing.Image)
        Me.tsMain.ForeColor = System.Drawing.Color.White
        Me.tsMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnModify, Me.btnDelete, Me.ToolStripSeparator1, Me.btnList, Me.ToolStripSeparator2, Me.btnYearPrevious, Me.btnYearNext, Me.ToolStripLabel1, Me.cmbYear, Me.ToolStripSeparator3, Me.btnPayment})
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
        Me.cmbYear.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ssMain
        '
        Me.ssMain.BackgroundImage = CType(resources.GetObject("ssMain.BackgroundImage"), System.Drawing.Image)
        Me.ssMain.ForeColor = System.Drawing.Color.White
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblRowCount})
        Me.ssMain.Location = New System.Drawing.Point(0, 338)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(903, 22)
        Me.ssMain.SizingGrip = False
        Me.ssMain.TabIndex = 5
        Me.ssMain.Text = "StatusStrip1"
        '
        'lblRowCount
        '
        Me.lblRowCount.Name = "lblRowCount"
        Me.lblRowCount.Size = New System.Drawing.Size(888, 17)
        Me.lblRowCount.Spring = True
        Me.lblRowCount.Text = "Trovati: 0"
        Me.lblRowCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPayment
        '
        Me.btnPayment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPayment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSmear})
        Me.btnPayment.Image = My.Resources.Resources.money
        Me.btnPayment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPayment.Name = "btnPayment"
        Me.btnPayment.Size = New System.Drawing.Size(32, 22)
        Me.btnPayment.Text = "Inserisci pagamento"
        '
        'btnSmear
        '
        Me.btnSmear.Name = "btnSmear"
        Me.btnSmear.Size = New System.Drawing.Size(177, 22)
        Me.btnSmear.Text = "Spalma pagamento"
        '
        'btnSmearContext
        '
        Me.btnSmearContext.Name = "btnSmearContext"
        Me.btnSmearContext.Size = New System.Drawing.Size(177, 22)
        Me.btnSmearContext.Text = "Spalma pagamento"
        '
        'frmPayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 360)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.ssMain)
        Me.Controls.Add(Me.tsMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPayment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pagamenti"
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DGW_ContextMenu.ResumeLayout(False)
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
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnYearPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnYearNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPaymentContext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbYear As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents IdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnImage As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DGW_DocumentDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_IdFlowColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_EntityNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_EntityDescriptionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_SubEntityTypeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_SubEntityDescriptionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_InTotalIvaColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_OutTotalIvaColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentTotalIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalanceTotalIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tsMain As DataPLAN_SDK.Controls.ToolStrip
    Friend WithEvents btnSmearContext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPayment As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents btnSmear As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
