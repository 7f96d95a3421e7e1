Namespace Forms.DocumentExtra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentExtra_Feature_Default
    Inherits DataPLAN_SDK.Forms.frmBase

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta per Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DGW = New System.Windows.Forms.DataGridView
        Me.ColumnName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnIdType = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.ColumnFeatureValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnOK = New DataPLAN_SDK.Controls.Button
        Me.btnCancel = New DataPLAN_SDK.Controls.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGW
        '
        Me.DGW.AllowUserToAddRows = True
        Me.DGW.AllowUserToDeleteRows = True
        Me.DGW.AutoGenerateColumns = False
        Me.DGW.BackgroundColor = System.Drawing.Color.White
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnName, Me.ColumnIdType, Me.ColumnFeatureValue})
        Me.DGW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGW.Location = New System.Drawing.Point(0, 0)
        Me.DGW.MultiSelect = False
        Me.DGW.Name = "DGW"
        Me.DGW.Size = New System.Drawing.Size(434, 221)
        Me.DGW.TabIndex = 0
        '
        'ColumnName
        '
        Me.ColumnName.DataPropertyName = "Name"
        Me.ColumnName.HeaderText = "Caratteristica"
        Me.ColumnName.Name = "ColumnName"
        Me.ColumnName.Width = 150
        '
        'ColumnIdType
        '
        Me.ColumnIdType.DataPropertyName = "TypeText"
        Me.ColumnIdType.HeaderText = "Tipo"
        Me.ColumnIdType.Name = "ColumnIdType"
        Me.ColumnIdType.Width = 110
        '
        'ColumnFeatureValue
        '
        Me.ColumnFeatureValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnFeatureValue.DataPropertyName = "FeatureValue"
        Me.ColumnFeatureValue.HeaderText = "Valore predefinito"
        Me.ColumnFeatureValue.Name = "ColumnFeatureValue"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Image = My.Resources.Resources.OK
        Me.btnOK.Location = New System.Drawing.Point(266, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Image = My.Resources.Resources.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(347, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Annulla"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 221)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(434, 30)
        Me.Panel1.TabIndex = 1
        '
        'frmDocumentExtra_Feature_Default
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(434, 251)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDocumentExtra_Feature_Default"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Caratteristiche predefinite"
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnIdType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnFeatureValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnOK As DataPLAN_SDK.Controls.Button
    Friend WithEvents btnCancel As DataPLAN_SDK.Controls.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
End Namespace
