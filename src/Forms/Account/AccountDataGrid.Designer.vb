Namespace Forms.Account
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccountDataGrid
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DGW = New System.Windows.Forms.DataGridView()
        Me.IdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DGW_DocumentDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_EntityNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_SubEntityTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InTotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OutTotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentTotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BalanceTotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGW_ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnModifyContext = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDeleteContext = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DGW_ContextMenu.SuspendLayout()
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
        Me.DGW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDataGridViewTextBoxColumn, Me.ColumnImage, Me.DGW_DocumentDateColumn, Me.DGW_EntityNameColumn, Me.DGW_SubEntityTypeColumn, Me.ColumnName, Me.InTotalIva, Me.OutTotalIva, Me.PaymentTotalIva, Me.BalanceTotalIva})
        Me.DGW.ContextMenuStrip = Me.DGW_ContextMenu
        Me.DGW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DGW.DataSource = Me.BindingSource
        Me.DGW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGW.GridColor = System.Drawing.SystemColors.Control
        Me.DGW.Location = New System.Drawing.Point(0, 0)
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
        Me.DGW.Size = New System.Drawing.Size(672, 402)
        Me.DGW.TabIndex = 2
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
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DGW_DocumentDateColumn.DefaultCellStyle = DataGridViewCellStyle2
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
        'DGW_SubEntityTypeColumn
        '
        Me.DGW_SubEntityTypeColumn.DataPropertyName = "SubEntityType"
        Me.DGW_SubEntityTypeColumn.HeaderText = "SubEntityType"
        Me.DGW_SubEntityTypeColumn.Name = "DGW_SubEntityTypeColumn"
        Me.DGW_SubEntityTypeColumn.ReadOnly = True
        Me.DGW_SubEntityTypeColumn.Visible = False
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Green
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.InTotalIva.DefaultCellStyle = DataGridViewCellStyle3
        Me.InTotalIva.HeaderText = "Entrata"
        Me.InTotalIva.Name = "InTotalIva"
        Me.InTotalIva.ReadOnly = True
        '
        'OutTotalIva
        '
        Me.OutTotalIva.DataPropertyName = "OutTotalIva"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.OutTotalIva.DefaultCellStyle = DataGridViewCellStyle4
        Me.OutTotalIva.HeaderText = "Uscita"
        Me.OutTotalIva.Name = "OutTotalIva"
        Me.OutTotalIva.ReadOnly = True
        '
        'PaymentTotalIva
        '
        Me.PaymentTotalIva.DataPropertyName = "PaymentTotalIva"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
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
        DataGridViewCellStyle6.NullValue = "0"
        Me.BalanceTotalIva.DefaultCellStyle = DataGridViewCellStyle6
        Me.BalanceTotalIva.HeaderText = "Saldo"
        Me.BalanceTotalIva.Name = "BalanceTotalIva"
        Me.BalanceTotalIva.ReadOnly = True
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
        'AccountDataGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGW)
        Me.Name = "AccountDataGrid"
        Me.Size = New System.Drawing.Size(672, 402)
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DGW_ContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents IdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnImage As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DGW_DocumentDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_EntityNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_SubEntityTypeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InTotalIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutTotalIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentTotalIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalanceTotalIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGW_ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnModifyContext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDeleteContext As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
