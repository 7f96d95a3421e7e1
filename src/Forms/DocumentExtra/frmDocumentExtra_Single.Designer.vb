Namespace Forms.DocumentExtra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentExtra_Single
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNumber = New xPlanToolkit.Windows.Form.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbFlow = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPeople = New xPlanToolkit.Windows.Form.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtReference = New xPlanToolkit.Windows.Form.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTotal = New xPlanToolkit.Windows.Form.MultiBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.DGWFeature = New System.Windows.Forms.DataGridView
        Me.ColumnFeatureName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnFeatureValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label8 = New System.Windows.Forms.Label
        Me.DGWHistory = New System.Windows.Forms.DataGridView
        Me.ColumnHistoryDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnHistoryUser = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnHistoryAction = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnOK = New DataPLAN_SDK.Controls.Button
        Me.btnCancel = New DataPLAN_SDK.Controls.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.DGWFeature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGWHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Numero:"
        '
        'txtNumber
        '
        Me.txtNumber.BackColor_OnEnter = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.txtNumber.BackColor_OnLeave = System.Drawing.SystemColors.Window
        Me.txtNumber.ForeColorOnEmpty = System.Drawing.Color.Gainsboro
        Me.txtNumber.Location = New System.Drawing.Point(90, 9)
        Me.txtNumber.MaxLength = 255
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtNumber.TabIndex = 1
        Me.txtNumber.TextOnEmpty = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data:"
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDate.Location = New System.Drawing.Point(90, 35)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpDate.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(12, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Flusso:"
        '
        'cmbFlow
        '
        Me.cmbFlow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFlow.FormattingEnabled = True
        Me.cmbFlow.Items.AddRange(New Object() {"Entrata", "Uscita"})
        Me.cmbFlow.Location = New System.Drawing.Point(90, 61)
        Me.cmbFlow.Name = "cmbFlow"
        Me.cmbFlow.Size = New System.Drawing.Size(100, 21)
        Me.cmbFlow.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Persona:"
        '
        'txtPeople
        '
        Me.txtPeople.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPeople.BackColor_OnEnter = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.txtPeople.BackColor_OnLeave = System.Drawing.SystemColors.Window
        Me.txtPeople.ForeColorOnEmpty = System.Drawing.Color.Gainsboro
        Me.txtPeople.Location = New System.Drawing.Point(90, 88)
        Me.txtPeople.MaxLength = 255
        Me.txtPeople.Name = "txtPeople"
        Me.txtPeople.Size = New System.Drawing.Size(282, 20)
        Me.txtPeople.TabIndex = 7
        Me.txtPeople.TextOnEmpty = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(12, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Riferimento:"
        '
        'txtReference
        '
        Me.txtReference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReference.BackColor_OnEnter = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.txtReference.BackColor_OnLeave = System.Drawing.SystemColors.Window
        Me.txtReference.ForeColorOnEmpty = System.Drawing.Color.Gainsboro
        Me.txtReference.Location = New System.Drawing.Point(90, 114)
        Me.txtReference.MaxLength = 255
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(282, 20)
        Me.txtReference.TabIndex = 9
        Me.txtReference.TextOnEmpty = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(12, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Totale:"
        '
        'txtTotal
        '
        Me.txtTotal.BackColor_OnEnter = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.txtTotal.BackColor_OnLeave = System.Drawing.SystemColors.Window
        Me.txtTotal.Caption = ""
        Me.txtTotal.ControlBackColor = System.Drawing.SystemColors.Window
        Me.txtTotal.ControlForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTotal.Format = xPlanToolkit.Drawing.Format.Common.Value.Numeric
        Me.txtTotal.Location = New System.Drawing.Point(90, 140)
        Me.txtTotal.Multiline = False
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.NumDigitAfterDecimal = CType(2, Short)
        Me.txtTotal.NumericFormat = xPlanToolkit.Drawing.Format.Common.Numeric.Euro
        Me.txtTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtTotal.TabIndex = 11
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal.Value = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(12, 169)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Caratteristiche:"
        '
        'DGWFeature
        '
        Me.DGWFeature.AllowUserToAddRows = False
        Me.DGWFeature.AllowUserToDeleteRows = False
        Me.DGWFeature.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGWFeature.AutoGenerateColumns = False
        Me.DGWFeature.BackgroundColor = System.Drawing.Color.White
        Me.DGWFeature.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGWFeature.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnFeatureName, Me.ColumnFeatureValue})
        Me.DGWFeature.Location = New System.Drawing.Point(12, 185)
        Me.DGWFeature.MultiSelect = False
        Me.DGWFeature.Name = "DGWFeature"
        Me.DGWFeature.RowHeadersVisible = False
        Me.DGWFeature.Size = New System.Drawing.Size(360, 110)
        Me.DGWFeature.TabIndex = 13
        '
        'ColumnFeatureName
        '
        Me.ColumnFeatureName.DataPropertyName = "Name"
        Me.ColumnFeatureName.HeaderText = "Caratteristica"
        Me.ColumnFeatureName.Name = "ColumnFeatureName"
        Me.ColumnFeatureName.ReadOnly = True
        Me.ColumnFeatureName.Width = 150
        '
        'ColumnFeatureValue
        '
        Me.ColumnFeatureValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnFeatureValue.DataPropertyName = "FeatureValue"
        Me.ColumnFeatureValue.HeaderText = "Valore"
        Me.ColumnFeatureValue.Name = "ColumnFeatureValue"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(12, 305)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Storico:"
        '
        'DGWHistory
        '
        Me.DGWHistory.AllowUserToAddRows = False
        Me.DGWHistory.AllowUserToDeleteRows = False
        Me.DGWHistory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGWHistory.AutoGenerateColumns = False
        Me.DGWHistory.BackgroundColor = System.Drawing.Color.White
        Me.DGWHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGWHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnHistoryDate, Me.ColumnHistoryUser, Me.ColumnHistoryAction})
        Me.DGWHistory.Location = New System.Drawing.Point(12, 321)
        Me.DGWHistory.Name = "DGWHistory"
        Me.DGWHistory.ReadOnly = True
        Me.DGWHistory.RowHeadersVisible = False
        Me.DGWHistory.Size = New System.Drawing.Size(360, 100)
        Me.DGWHistory.TabIndex = 16
        '
        'ColumnHistoryDate
        '
        Me.ColumnHistoryDate.DataPropertyName = "HistoryDate"
        Me.ColumnHistoryDate.HeaderText = "Data"
        Me.ColumnHistoryDate.Name = "ColumnHistoryDate"
        Me.ColumnHistoryDate.Width = 110
        '
        'ColumnHistoryUser
        '
        Me.ColumnHistoryUser.DataPropertyName = "HistoryUser"
        Me.ColumnHistoryUser.HeaderText = "Utente"
        Me.ColumnHistoryUser.Name = "ColumnHistoryUser"
        '
        'ColumnHistoryAction
        '
        Me.ColumnHistoryAction.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnHistoryAction.DataPropertyName = "HistoryAction"
        Me.ColumnHistoryAction.HeaderText = "Azione"
        Me.ColumnHistoryAction.Name = "ColumnHistoryAction"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Image = My.Resources.Resources.OK
        Me.btnOK.Location = New System.Drawing.Point(216, 4)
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
        Me.btnCancel.Location = New System.Drawing.Point(297, 4)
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
        Me.Panel1.Location = New System.Drawing.Point(0, 431)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(384, 30)
        Me.Panel1.TabIndex = 14
        '
        'frmDocumentExtra_Single
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 461)
        Me.Controls.Add(Me.DGWHistory)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.DGWFeature)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtReference)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPeople)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbFlow)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNumber)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDocumentExtra_Single"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Documento extra"
        CType(Me.DGWFeature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGWHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumber As xPlanToolkit.Windows.Form.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbFlow As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPeople As xPlanToolkit.Windows.Form.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtReference As xPlanToolkit.Windows.Form.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As xPlanToolkit.Windows.Form.MultiBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DGWFeature As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnFeatureName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnFeatureValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DGWHistory As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnHistoryDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnHistoryUser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnHistoryAction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnOK As DataPLAN_SDK.Controls.Button
    Friend WithEvents btnCancel As DataPLAN_SDK.Controls.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
End Namespace
