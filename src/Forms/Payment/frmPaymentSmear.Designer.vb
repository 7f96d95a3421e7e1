Namespace Forms.Payment
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentSmear
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentSmear))
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbPeopleEntityName = New System.Windows.Forms.ComboBox
        Me.cmbIdPeople = New System.Windows.Forms.ComboBox
        Me.BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DGW = New System.Windows.Forms.DataGridView
        Me.IdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnImage = New System.Windows.Forms.DataGridViewImageColumn
        Me.DGW_DocumentDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_IdFlowColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_EntityNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_EntityDescriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_SubEntityTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_SubEntityDescriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_InTotalIvaColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGW_OutTotalIvaColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PaymentTotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BalanceTotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbFlow = New System.Windows.Forms.ComboBox
        Me.btnLoad = New DataPLAN_SDK.Controls.Button
        Me.pnlInsert = New System.Windows.Forms.Panel
        Me.cmbCard = New ContabilityLibrary.Controls.ComboCard
        Me.lblBalance = New System.Windows.Forms.Label
        Me.btnOK = New DataPLAN_SDK.Controls.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtImport = New xPlanToolkit.Windows.Form.MultiBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbBank = New DataPLAN_SDK.Controls.ComboCommonBank
        Me.txtNote = New xPlanToolkit.Windows.Form.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbDatePayment = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbPaymentType = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ssMain = New DataPLAN_SDK.Controls.StatusStrip
        Me.lblRowCount = New System.Windows.Forms.ToolStripStatusLabel
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlInsert.SuspendLayout()
        Me.ssMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(170, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "People:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPeopleEntityName
        '
        Me.cmbPeopleEntityName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPeopleEntityName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeopleEntityName.Enabled = False
        Me.cmbPeopleEntityName.FormattingEnabled = True
        Me.cmbPeopleEntityName.Location = New System.Drawing.Point(224, 9)
        Me.cmbPeopleEntityName.Name = "cmbPeopleEntityName"
        Me.cmbPeopleEntityName.Size = New System.Drawing.Size(140, 21)
        Me.cmbPeopleEntityName.TabIndex = 2
        '
        'cmbIdPeople
        '
        Me.cmbIdPeople.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIdPeople.Enabled = False
        Me.cmbIdPeople.FormattingEnabled = True
        Me.cmbIdPeople.Location = New System.Drawing.Point(370, 9)
        Me.cmbIdPeople.Name = "cmbIdPeople"
        Me.cmbIdPeople.Size = New System.Drawing.Size(346, 21)
        Me.cmbIdPeople.TabIndex = 46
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
        Me.DGW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DGW.DataSource = Me.BindingSource
        Me.DGW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGW.GridColor = System.Drawing.SystemColors.Control
        Me.DGW.Location = New System.Drawing.Point(0, 36)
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
        Me.DGW.Size = New System.Drawing.Size(905, 301)
        Me.DGW.TabIndex = 47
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.cmbFlow)
        Me.Panel1.Controls.Add(Me.btnLoad)
        Me.Panel1.Controls.Add(Me.cmbPeopleEntityName)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmbIdPeople)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(905, 36)
        Me.Panel1.TabIndex = 48
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Tipo:"
        '
        'cmbFlow
        '
        Me.cmbFlow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFlow.FormattingEnabled = True
        Me.cmbFlow.Items.AddRange(New Object() {"Entrata", "Uscita"})
        Me.cmbFlow.Location = New System.Drawing.Point(43, 9)
        Me.cmbFlow.Name = "cmbFlow"
        Me.cmbFlow.Size = New System.Drawing.Size(121, 21)
        Me.cmbFlow.TabIndex = 49
        '
        'btnLoad
        '
        Me.btnLoad.BackgroundImage = CType(resources.GetObject("btnLoad.BackgroundImage"), System.Drawing.Image)
        Me.btnLoad.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLoad.ForeColor = System.Drawing.Color.White
        Me.btnLoad.Image = My.Resources.Resources.search
        Me.btnLoad.Location = New System.Drawing.Point(722, 7)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(100, 23)
        Me.btnLoad.TabIndex = 47
        Me.btnLoad.Text = "carica"
        Me.btnLoad.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'pnlInsert
        '
        Me.pnlInsert.BackColor = System.Drawing.Color.White
        Me.pnlInsert.Controls.Add(Me.cmbCard)
        Me.pnlInsert.Controls.Add(Me.lblBalance)
        Me.pnlInsert.Controls.Add(Me.btnOK)
        Me.pnlInsert.Controls.Add(Me.Label6)
        Me.pnlInsert.Controls.Add(Me.txtImport)
        Me.pnlInsert.Controls.Add(Me.Label4)
        Me.pnlInsert.Controls.Add(Me.cmbBank)
        Me.pnlInsert.Controls.Add(Me.txtNote)
        Me.pnlInsert.Controls.Add(Me.Label3)
        Me.pnlInsert.Controls.Add(Me.cmbDatePayment)
        Me.pnlInsert.Controls.Add(Me.Label2)
        Me.pnlInsert.Controls.Add(Me.cmbPaymentType)
        Me.pnlInsert.Controls.Add(Me.Label7)
        Me.pnlInsert.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlInsert.Location = New System.Drawing.Point(0, 337)
        Me.pnlInsert.Name = "pnlInsert"
        Me.pnlInsert.Size = New System.Drawing.Size(905, 86)
        Me.pnlInsert.TabIndex = 49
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
        Me.cmbCard.TabIndex = 14
        '
        'lblBalance
        '
        Me.lblBalance.AutoSize = True
        Me.lblBalance.Location = New System.Drawing.Point(83, 62)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(28, 13)
        Me.lblBalance.TabIndex = 7
        Me.lblBalance.Text = "0,00"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackgroundImage = CType(resources.GetObject("btnOK.BackgroundImage"), System.Drawing.Image)
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Image = My.Resources.Resources.Add
        Me.btnOK.Location = New System.Drawing.Point(793, 57)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 23)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "spalma"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(617, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Pagamento:"
        '
        'txtImport
        '
        Me.txtImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImport.AutoSize = True
        Me.txtImport.BackColor_OnEnter = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.txtImport.BackColor_OnLeave = System.Drawing.SystemColors.Window
        Me.txtImport.Caption = ""
        Me.txtImport.ControlBackColor = System.Drawing.SystemColors.Window
        Me.txtImport.ControlForeColor = System.Drawing.SystemColors.ControlText
        Me.txtImport.DateFormat = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtImport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtImport.Format = xPlanToolkit.Drawing.Format.Common.Value.Numeric
        Me.txtImport.ListValueEmpty = "[Seleziona]"
        Me.txtImport.Location = New System.Drawing.Point(687, 59)
        Me.txtImport.Multiline = False
        Me.txtImport.Name = "txtImport"
        Me.txtImport.NumDigitAfterDecimal = CType(2, Short)
        Me.txtImport.NumericFormat = xPlanToolkit.Drawing.Format.Common.Numeric.Euro
        Me.txtImport.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtImport.Size = New System.Drawing.Size(100, 20)
        Me.txtImport.TabIndex = 11
        Me.txtImport.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtImport.Value = "0,00"
        Me.txtImport.ValueOnError = "True"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Saldo:"
        '
        'cmbBank
        '
        Me.cmbBank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbBank.BtnPadding = New System.Windows.Forms.Padding(0)
        Me.cmbBank.BtnText = "Banca:"
        Me.cmbBank.BtnTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmbBank.BtnWidth = 69
        Me.cmbBank.Location = New System.Drawing.Point(408, 6)
        Me.cmbBank.Name = "cmbBank"
        Me.cmbBank.SelectedName = ""
        Me.cmbBank.SelectedValue = Nothing
        Me.cmbBank.Size = New System.Drawing.Size(485, 21)
        Me.cmbBank.TabIndex = 3
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.BackColor_OnEnter = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.txtNote.BackColor_OnLeave = System.Drawing.SystemColors.Window
        Me.txtNote.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNote.ForeColorOnEmpty = System.Drawing.Color.Gainsboro
        Me.txtNote.Location = New System.Drawing.Point(83, 33)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(810, 20)
        Me.txtNote.TabIndex = 5
        Me.txtNote.TextOnEmpty = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(44, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Note:"
        '
        'cmbDatePayment
        '
        Me.cmbDatePayment.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmbDatePayment.Location = New System.Drawing.Point(305, 6)
        Me.cmbDatePayment.Name = "cmbDatePayment"
        Me.cmbDatePayment.Size = New System.Drawing.Size(97, 20)
        Me.cmbDatePayment.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(210, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Data pagamento:"
        '
        'cmbPaymentType
        '
        Me.cmbPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaymentType.FormattingEnabled = True
        Me.cmbPaymentType.Location = New System.Drawing.Point(83, 6)
        Me.cmbPaymentType.Name = "cmbPaymentType"
        Me.cmbPaymentType.Size = New System.Drawing.Size(121, 21)
        Me.cmbPaymentType.TabIndex = 0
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
        'ssMain
        '
        Me.ssMain.BackgroundImage = CType(resources.GetObject("ssMain.BackgroundImage"), System.Drawing.Image)
        Me.ssMain.ForeColor = System.Drawing.Color.White
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblRowCount})
        Me.ssMain.Location = New System.Drawing.Point(0, 423)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(905, 22)
        Me.ssMain.SizingGrip = False
        Me.ssMain.TabIndex = 50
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
        'frmPaymentSmear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(905, 445)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.pnlInsert)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ssMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPaymentSmear"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Spalma pagamento"
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlInsert.ResumeLayout(False)
        Me.pnlInsert.PerformLayout()
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPeopleEntityName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbIdPeople As System.Windows.Forms.ComboBox
    Friend WithEvents BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnLoad As DataPLAN_SDK.Controls.Button
    Friend WithEvents pnlInsert As System.Windows.Forms.Panel
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents btnOK As DataPLAN_SDK.Controls.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtImport As xPlanToolkit.Windows.Form.MultiBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbBank As DataPLAN_SDK.Controls.ComboCommonBank
    Friend WithEvents txtNote As xPlanToolkit.Windows.Form.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbDatePayment As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ssMain As DataPLAN_SDK.Controls.StatusStrip
    Friend WithEvents lblRowCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbFlow As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCard As ContabilityLibrary.Controls.ComboCard

End Class
End Namespace
