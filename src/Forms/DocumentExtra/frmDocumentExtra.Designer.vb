Namespace Forms.DocumentExtra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentExtra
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentExtra))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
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
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnFeatureDefault = New System.Windows.Forms.ToolStripButton
        Me.ssMain = New DataPLAN_SDK.Controls.StatusStrip
        Me.lblRowCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnImage = New System.Windows.Forms.DataGridViewImageColumn
        Me.DocumentDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DocumentNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PeopleName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalIva = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DGW_ContextMenu.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.ssMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'BindingSource
        '
        Me.BindingSource.DataMember = "DocumentExtra"
        Me.BindingSource.DataSource = GetType(ContabilityLibrary.Data.DocumentExtra)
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
        Me.DGW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.ColumnImage, Me.DocumentDate, Me.DocumentNumber, Me.PeopleName, Me.TotalIva})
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
        Me.btnDeleteContext.Image = My.Resources.Resources.trash__empty_
        Me.btnDeleteContext.Name = "btnDeleteContext"
        Me.btnDeleteContext.Size = New System.Drawing.Size(121, 22)
        Me.btnDeleteContext.Text = "Cestina"
        '
        'tsMain
        '
        Me.tsMain.BackgroundImage = CType(resources.GetObject("tsMain.BackgroundImage"), System.Drawing.Image)
        Me.tsMain.ForeColor = System.Drawing.Color.White
        Me.tsMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnModify, Me.btnDelete, Me.ToolStripSeparator1, Me.btnList, Me.ToolStripSeparator2, Me.btnFeatureDefault})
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
        Me.btnNew.Text = "ToolStripButton1"
        Me.btnNew.ToolTipText = "Nuovo (F3)"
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
        Me.btnDelete.ToolTipText = "Cestina una riga"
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
        'btnFeatureDefault
        '
        Me.btnFeatureDefault.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFeatureDefault.Image = My.Resources.Resources.objects
        Me.btnFeatureDefault.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFeatureDefault.Name = "btnFeatureDefault"
        Me.btnFeatureDefault.Size = New System.Drawing.Size(23, 22)
        Me.btnFeatureDefault.Text = "Caratteristiche (F9)"
        '
        'ssMain
        '
        Me.ssMain.BackgroundImage = CType(resources.GetObject("ssMain.BackgroundImage"), System.Drawing.Image)
        Me.ssMain.ForeColor = System.Drawing.Color.White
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
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'ColumnImage
        '
        Me.ColumnImage.HeaderText = ""
        Me.ColumnImage.Image = My.Resources.Resources.Document
        Me.ColumnImage.Name = "ColumnImage"
        Me.ColumnImage.ReadOnly = True
        Me.ColumnImage.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnImage.Width = 20
        '
        'DocumentDate
        '
        Me.DocumentDate.DataPropertyName = "DocumentDate"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "d"
        Me.DocumentDate.DefaultCellStyle = DataGridViewCellStyle3
        Me.DocumentDate.HeaderText = "Data"
        Me.DocumentDate.Name = "DocumentDate"
        Me.DocumentDate.ReadOnly = True
        Me.DocumentDate.Width = 70
        '
        'DocumentNumber
        '
        Me.DocumentNumber.DataPropertyName = "DocumentNumber"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DocumentNumber.DefaultCellStyle = DataGridViewCellStyle4
        Me.DocumentNumber.HeaderText = "Numero"
        Me.DocumentNumber.Name = "DocumentNumber"
        Me.DocumentNumber.ReadOnly = True
        Me.DocumentNumber.Width = 50
        '
        'PeopleName
        '
        Me.PeopleName.DataPropertyName = "PeopleName"
        Me.PeopleName.HeaderText = "Nome"
        Me.PeopleName.Name = "PeopleName"
        Me.PeopleName.ReadOnly = True
        Me.PeopleName.Width = 300
        '
        'TotalIva
        '
        Me.TotalIva.DataPropertyName = "TotalIva"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0,00"
        Me.TotalIva.DefaultCellStyle = DataGridViewCellStyle5
        Me.TotalIva.HeaderText = "Totale €"
        Me.TotalIva.Name = "TotalIva"
        Me.TotalIva.ReadOnly = True
        '
        'frmDocumentExtra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(569, 360)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.ssMain)
        Me.Controls.Add(Me.tsMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmDocumentExtra"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Riepilogo"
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
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnModify As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnList As System.Windows.Forms.ToolStripButton
    Friend WithEvents ssMain As DataPLAN_SDK.Controls.StatusStrip
    Friend WithEvents lblRowCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DGW_ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnModifyContext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDeleteContext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFeatureDefault As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNewContext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnImage As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DocumentDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocumentNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PeopleName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tsMain As DataPLAN_SDK.Controls.ToolStrip
End Class
End Namespace
