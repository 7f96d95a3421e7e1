Namespace Forms.Account
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccount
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccount))
        Me.pnlTreeview = New System.Windows.Forms.Panel
        Me.tvPeople = New System.Windows.Forms.TreeView
        Me.ContexttvPeopleMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnModify = New System.Windows.Forms.ToolStripMenuItem
        Me.btnTrash = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtYear = New System.Windows.Forms.NumericUpDown
        Me.cmbPeopleEntityName = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pnlDocument = New System.Windows.Forms.Panel
        Me.tcDocument = New System.Windows.Forms.TabControl
        Me.pbDocument = New System.Windows.Forms.ProgressBar
        Me.lblPeople = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.srcGrid = New DataPLAN_SDK.Controls.SearchGrid.SearchGrid
        Me.pnlTreeview.SuspendLayout()
        Me.ContexttvPeopleMenuStrip.SuspendLayout()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDocument.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTreeview
        '
        Me.pnlTreeview.Controls.Add(Me.tvPeople)
        Me.pnlTreeview.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTreeview.Location = New System.Drawing.Point(0, 89)
        Me.pnlTreeview.Name = "pnlTreeview"
        Me.pnlTreeview.Size = New System.Drawing.Size(200, 307)
        Me.pnlTreeview.TabIndex = 0
        '
        'tvPeople
        '
        Me.tvPeople.ContextMenuStrip = Me.ContexttvPeopleMenuStrip
        Me.tvPeople.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvPeople.FullRowSelect = True
        Me.tvPeople.HideSelection = False
        Me.tvPeople.ImageIndex = 0
        Me.tvPeople.ImageList = Me.ImageList1
        Me.tvPeople.Location = New System.Drawing.Point(0, 0)
        Me.tvPeople.Name = "tvPeople"
        Me.tvPeople.SelectedImageIndex = 0
        Me.tvPeople.ShowNodeToolTips = True
        Me.tvPeople.Size = New System.Drawing.Size(200, 307)
        Me.tvPeople.TabIndex = 1
        '
        'ContexttvPeopleMenuStrip
        '
        Me.ContexttvPeopleMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnModify, Me.btnTrash})
        Me.ContexttvPeopleMenuStrip.Name = "ContexttvPeopleMenuStrip"
        Me.ContexttvPeopleMenuStrip.Size = New System.Drawing.Size(122, 48)
        '
        'btnModify
        '
        Me.btnModify.Image = My.Resources.Resources.Edit
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(121, 22)
        Me.btnModify.Text = "Modifica"
        '
        'btnTrash
        '
        Me.btnTrash.Image = My.Resources.Resources.trash__empty_
        Me.btnTrash.Name = "btnTrash"
        Me.btnTrash.Size = New System.Drawing.Size(121, 22)
        Me.btnTrash.Text = "Cestina"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(261, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Anno:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtYear
        '
        Me.txtYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtYear.Location = New System.Drawing.Point(312, 26)
        Me.txtYear.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(47, 20)
        Me.txtYear.TabIndex = 2
        Me.txtYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'cmbPeopleEntityName
        '
        Me.cmbPeopleEntityName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPeopleEntityName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeopleEntityName.FormattingEnabled = True
        Me.cmbPeopleEntityName.Location = New System.Drawing.Point(116, 24)
        Me.cmbPeopleEntityName.Name = "cmbPeopleEntityName"
        Me.cmbPeopleEntityName.Size = New System.Drawing.Size(140, 21)
        Me.cmbPeopleEntityName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(65, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "People:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(200, 89)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 307)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'pnlDocument
        '
        Me.pnlDocument.BackColor = System.Drawing.Color.White
        Me.pnlDocument.Controls.Add(Me.tcDocument)
        Me.pnlDocument.Controls.Add(Me.pbDocument)
        Me.pnlDocument.Controls.Add(Me.lblPeople)
        Me.pnlDocument.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDocument.Location = New System.Drawing.Point(203, 89)
        Me.pnlDocument.Name = "pnlDocument"
        Me.pnlDocument.Size = New System.Drawing.Size(520, 307)
        Me.pnlDocument.TabIndex = 2
        '
        'tcDocument
        '
        Me.tcDocument.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcDocument.Location = New System.Drawing.Point(0, 23)
        Me.tcDocument.Name = "tcDocument"
        Me.tcDocument.SelectedIndex = 0
        Me.tcDocument.Size = New System.Drawing.Size(520, 261)
        Me.tcDocument.TabIndex = 1
        '
        'pbDocument
        '
        Me.pbDocument.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbDocument.Location = New System.Drawing.Point(0, 284)
        Me.pbDocument.Name = "pbDocument"
        Me.pbDocument.Size = New System.Drawing.Size(520, 23)
        Me.pbDocument.TabIndex = 2
        Me.pbDocument.Visible = False
        '
        'lblPeople
        '
        Me.lblPeople.BackColor = System.Drawing.SystemColors.Control
        Me.lblPeople.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPeople.Location = New System.Drawing.Point(0, 0)
        Me.lblPeople.Name = "lblPeople"
        Me.lblPeople.Size = New System.Drawing.Size(520, 23)
        Me.lblPeople.TabIndex = 0
        Me.lblPeople.Text = "Seleziona un people"
        Me.lblPeople.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.txtYear)
        Me.Panel1.Controls.Add(Me.cmbPeopleEntityName)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(723, 67)
        Me.Panel1.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.account_32
        Me.PictureBox1.Location = New System.Drawing.Point(12, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'srcGrid
        '
        Me.srcGrid.BackColor = System.Drawing.Color.Transparent
        Me.srcGrid.BackgroundImage = CType(resources.GetObject("srcGrid.BackgroundImage"), System.Drawing.Image)
        Me.srcGrid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.srcGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.srcGrid.Location = New System.Drawing.Point(0, 67)
        Me.srcGrid.Name = "srcGrid"
        Me.srcGrid.Size = New System.Drawing.Size(723, 22)
        Me.srcGrid.TabIndex = 4
        '
        'frmAccount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(723, 396)
        Me.Controls.Add(Me.pnlDocument)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.pnlTreeview)
        Me.Controls.Add(Me.srcGrid)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAccount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Estratto conto"
        Me.pnlTreeview.ResumeLayout(False)
        Me.ContexttvPeopleMenuStrip.ResumeLayout(False)
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDocument.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTreeview As System.Windows.Forms.Panel
    Friend WithEvents tvPeople As System.Windows.Forms.TreeView
    Friend WithEvents cmbPeopleEntityName As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlDocument As System.Windows.Forms.Panel
    Friend WithEvents lblPeople As System.Windows.Forms.Label
    Friend WithEvents tcDocument As System.Windows.Forms.TabControl
    Friend WithEvents pbDocument As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents ContexttvPeopleMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnModify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTrash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents srcGrid As DataPLAN_SDK.Controls.SearchGrid.SearchGrid
End Class
End Namespace
