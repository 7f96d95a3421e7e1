Namespace Forms.Card
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCard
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DGW = New System.Windows.Forms.DataGridView
        Me.DGW_ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnNewContext = New System.Windows.Forms.ToolStripMenuItem
        Me.btnModifyContext = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDeleteContext = New System.Windows.Forms.ToolStripMenuItem
        Me.tsMain = New DataPLAN_SDK.Controls.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.btnModify = New System.Windows.Forms.ToolStripButton
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnList = New System.Windows.Forms.ToolStripButton
        Me.ssMain = New DataPLAN_SDK.Controls.StatusStrip
        Me.lblRowCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.ColumnId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NameComplete = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CardNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BankNameComplete = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DGW_ContextMenu.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.ssMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGW
        '
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGW.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGW.AutoGenerateColumns = False
        Me.DGW.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DGW.BackgroundColor = System.Drawing.Color.White
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnId, Me.NameComplete, Me.CardNumber, Me.BankNameComplete})
        Me.DGW.ContextMenuStrip = Me.DGW_ContextMenu
        Me.DGW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DGW.DataSource = Me.BindingSource
        Me.DGW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGW.GridColor = System.Drawing.SystemColors.Control
        Me.DGW.Location = New System.Drawing.Point(0, 25)
        Me.DGW.MultiSelect = False
        Me.DGW.Name = "DGW"
        Me.DGW.ReadOnly = True
        Me.DGW.RowHeadersVisible = False
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGW.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.ShowCellErrors = False
        Me.DGW.ShowCellToolTips = False
        Me.DGW.ShowEditingIcon = False
        Me.DGW.ShowRowErrors = False
        Me.DGW.Size = New System.Drawing.Size(569, 313)
        Me.DGW.TabIndex = 1
        '
        'DGW_ContextMenu
        '
        Me.DGW_ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNewContext, Me.btnModifyContext, Me.btnDeleteContext})
        Me.DGW_ContextMenu.Name = "DGW_ContextMenu"
        Me.DGW_ContextMenu.Size = New System.Drawing.Size(122, 70)
        '
        'btnNewContext
        '
        Me.btnNewContext.Image = My.Resources.Resources.Add
        Me.btnNewContext.Name = "btnNewContext"
        Me.btnNewContext.Size = New System.Drawing.Size(121, 22)
        Me.btnNewContext.Text = "Nuova"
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
        'tsMain
        '
        Me.tsMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnModify, Me.btnDelete, Me.ToolStripSeparator1, Me.btnList})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(569, 25)
        Me.tsMain.TabIndex = 4
        Me.tsMain.Text = "ToolStrip1"
        '
        'btnNew
        '
        Me.btnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNew.Image = My.Resources.Resources.Add
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(23, 22)
        Me.btnNew.ToolTipText = "Nuova (F3)"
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
        Me.btnDelete.ToolTipText = "Elimina una riga (Canc)"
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
        Me.btnList.ToolTipText = "Aggiorna (F5)"
        '
        'ssMain
        '
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblRowCount})
        Me.ssMain.Location = New System.Drawing.Point(0, 338)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(569, 22)
        Me.ssMain.SizingGrip = False
        Me.ssMain.TabIndex = 5
        Me.ssMain.Text = "StatusStrip1"
        '
        'lblRowCount
        '
        Me.lblRowCount.Name = "lblRowCount"
        Me.lblRowCount.Size = New System.Drawing.Size(554, 17)
        Me.lblRowCount.Spring = True
        Me.lblRowCount.Text = "Trovati: 0"
        Me.lblRowCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ColumnId
        '
        Me.ColumnId.DataPropertyName = "Id"
        Me.ColumnId.HeaderText = "Id"
        Me.ColumnId.Name = "ColumnId"
        Me.ColumnId.ReadOnly = True
        Me.ColumnId.Visible = False
        '
        'NameComplete
        '
        Me.NameComplete.DataPropertyName = "NameComplete"
        Me.NameComplete.HeaderText = "Nome"
        Me.NameComplete.Name = "NameComplete"
        Me.NameComplete.ReadOnly = True
        Me.NameComplete.Width = 200
        '
        'CardNumber
        '
        Me.CardNumber.DataPropertyName = "CardNumber"
        Me.CardNumber.HeaderText = "Numero"
        Me.CardNumber.Name = "CardNumber"
        Me.CardNumber.ReadOnly = True
        Me.CardNumber.Width = 150
        '
        'BankNameComplete
        '
        Me.BankNameComplete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.BankNameComplete.DataPropertyName = "BankNameComplete"
        Me.BankNameComplete.HeaderText = "Banca"
        Me.BankNameComplete.Name = "BankNameComplete"
        Me.BankNameComplete.ReadOnly = True
        '
        'frmCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(569, 360)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.ssMain)
        Me.Controls.Add(Me.tsMain)
        Me.KeyPreview = True
        Me.Name = "frmCard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Carte di credito"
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
    Friend WithEvents DGW_ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnNewContext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnModifyContext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDeleteContext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMain As DataPLAN_SDK.Controls.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnModify As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnList As System.Windows.Forms.ToolStripButton
    Friend WithEvents ssMain As DataPLAN_SDK.Controls.StatusStrip
    Friend WithEvents lblRowCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ColumnId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameComplete As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CardNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankNameComplete As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
