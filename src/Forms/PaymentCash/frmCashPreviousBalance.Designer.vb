Namespace Forms.PaymentCash
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashPreviousBalance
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPreviousBalance = New xPlanToolkit.Windows.Form.MultiBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnOK = New DataPLAN_SDK.Controls.Button
        Me.btnCancel = New DataPLAN_SDK.Controls.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fondo cassa:"
        '
        'txtPreviousBalance
        '
        Me.txtPreviousBalance.BackColor_OnEnter = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.txtPreviousBalance.BackColor_OnLeave = System.Drawing.SystemColors.Window
        Me.txtPreviousBalance.Caption = ""
        Me.txtPreviousBalance.ControlBackColor = System.Drawing.SystemColors.Window
        Me.txtPreviousBalance.ControlForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPreviousBalance.Format = xPlanToolkit.Drawing.Format.Common.Value.Numeric
        Me.txtPreviousBalance.Location = New System.Drawing.Point(95, 18)
        Me.txtPreviousBalance.Name = "txtPreviousBalance"
        Me.txtPreviousBalance.NumDigitAfterDecimal = CType(2, Short)
        Me.txtPreviousBalance.NumericFormat = xPlanToolkit.Drawing.Format.Common.Numeric.Euro
        Me.txtPreviousBalance.Size = New System.Drawing.Size(130, 20)
        Me.txtPreviousBalance.TabIndex = 1
        Me.txtPreviousBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPreviousBalance.Value = "0,00"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 55)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(260, 40)
        Me.Panel1.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(92, 9)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(173, 9)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Annulla"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmCashPreviousBalance
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(260, 95)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtPreviousBalance)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCashPreviousBalance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fondo cassa"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPreviousBalance As xPlanToolkit.Windows.Form.MultiBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As DataPLAN_SDK.Controls.Button
    Friend WithEvents btnCancel As DataPLAN_SDK.Controls.Button
End Class
End Namespace
