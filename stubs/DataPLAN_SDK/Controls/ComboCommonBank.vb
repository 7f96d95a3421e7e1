' Stand-in for the host SDK's bank combo (DataPLAN_SDK.Controls.ComboCommonBank): a link that adds a bank and a combo of the host's banks (table Common_DataPLAN_Bank).
Namespace DataPLAN_SDK.Controls
    Public Class ComboCommonBank
        Inherits UserControl

        Private WithEvents lnkButton As New LinkLabel
        Private WithEvents cmbBank As New ComboBox
        ' Rows (Id, NameComplete) in the order of the combo's items; Nothing until loaded.
        Private m_Banks As DataTable
        ' Value set before the banks are loaded, applied when they are.
        Private m_PendingValue As Object

        ''' <summary>Raised when another bank is selected.</summary>
        Public Event SelectedIndexChanged(ByVal e As EventArgs)

        Public Sub New()
            lnkButton.Dock = DockStyle.Left
            lnkButton.AutoSize = False
            lnkButton.Width = 65
            lnkButton.TextAlign = ContentAlignment.MiddleLeft
            cmbBank.Dock = DockStyle.Fill
            cmbBank.DropDownStyle = ComboBoxStyle.DropDownList
            Me.Controls.Add(cmbBank)
            Me.Controls.Add(lnkButton)
            Me.Size = New Size(290, 21)
        End Sub

#Region "Property"
        Public Property BtnText() As String
            Get
                Return lnkButton.Text
            End Get
            Set(ByVal value As String)
                lnkButton.Text = value
            End Set
        End Property

        Public Property BtnWidth() As Integer
            Get
                Return lnkButton.Width
            End Get
            Set(ByVal value As Integer)
                lnkButton.Width = value
            End Set
        End Property

        Public Property BtnPadding() As Padding
            Get
                Return lnkButton.Padding
            End Get
            Set(ByVal value As Padding)
                lnkButton.Padding = value
            End Set
        End Property

        Public Property BtnTextAlign() As ContentAlignment
            Get
                Return lnkButton.TextAlign
            End Get
            Set(ByVal value As ContentAlignment)
                lnkButton.TextAlign = value
            End Set
        End Property

        ''' <summary>The selected bank's Id; Nothing when none is selected.</summary>
        Public Property SelectedValue() As Object
            Get
                If m_Banks Is Nothing Then Return m_PendingValue
                If cmbBank.SelectedIndex < 0 Then Return Nothing
                Return m_Banks.Rows(cmbBank.SelectedIndex)("Id")
            End Get
            Set(ByVal value As Object)
                If m_Banks Is Nothing Then
                    m_PendingValue = value
                Else
                    cmbBank.SelectedIndex = IndexOfId(value)
                End If
            End Set
        End Property

        ''' <summary>The selected bank's NameComplete; setting it selects the bank of that name.</summary>
        Public Property SelectedName() As String
            Get
                If cmbBank.SelectedIndex < 0 Then Return String.Empty
                Return CStr(cmbBank.SelectedItem)
            End Get
            Set(ByVal value As String)
                cmbBank.SelectedIndex = cmbBank.Items.IndexOf(value)
            End Set
        End Property
#End Region

#Region "Load"
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            If Not Me.DesignMode AndAlso Not String.IsNullOrEmpty(DataPLAN_SDK.Rules.Setting.Common.StringConnection) Then
                Me.LoadBanks()
                Me.SelectedValue = m_PendingValue
                ' Like a combo bound to the banks, it shows the first one when no known bank is set.
                If cmbBank.SelectedIndex < 0 AndAlso cmbBank.Items.Count > 0 Then cmbBank.SelectedIndex = 0
            End If
        End Sub

        Private Sub cmbBank_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbBank.SelectedIndexChanged
            RaiseEvent SelectedIndexChanged(e)
        End Sub

        Private Sub LoadBanks()
            Dim conn As New DataPLAN_SDK.Rules.DataAccess.CommandConnection(DataPLAN_SDK.Rules.Setting.Common.StringConnection)
            Try
                Dim dt As New DataTable
                dt.Columns.Add("Id", GetType(Integer))
                dt.Columns.Add("NameComplete", GetType(String))
                m_Banks = DataPLAN_SDK.Rules.DataAccess.cmdSelect(dt, "SELECT Id, NameComplete FROM Common_DataPLAN_Bank ORDER BY NameComplete", conn)
                conn.Transaction.Commit()
            Finally
                conn.Connection.Close()
            End Try
            cmbBank.Items.Clear()
            For Each r As DataRow In m_Banks.Rows
                cmbBank.Items.Add(CStr(r("NameComplete")))
            Next
        End Sub

        Private Function IndexOfId(ByVal id As Object) As Integer
            If id Is Nothing OrElse IsDBNull(id) Then Return -1
            For i As Integer = 0 To m_Banks.Rows.Count - 1
                If CInt(m_Banks.Rows(i)("Id")) = CInt(id) Then Return i
            Next
            Return -1
        End Function
#End Region

#Region "New bank"
        Private Sub lnkButton_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkButton.LinkClicked
            Dim name As String = AskName()
            If String.IsNullOrEmpty(name) Then Exit Sub
            Try
                Dim dt As New DataTable("Common_DataPLAN_Bank")
                dt.Columns.Add("Id", GetType(Integer))
                dt.Columns.Add("NameComplete", GetType(String))
                dt.Columns.Add("PreviousBalance", GetType(Double))
                Dim row As DataRow = dt.NewRow()
                row("NameComplete") = name
                row("PreviousBalance") = 0.0
                dt.Rows.Add(row)

                Dim conn As New DataPLAN_SDK.Rules.DataAccess.CommandConnection(DataPLAN_SDK.Rules.Setting.Common.StringConnection)
                Dim newId As Object
                Try
                    newId = DataPLAN_SDK.Rules.DataAccess.cmdInsert(dt, conn, False)
                    conn.Transaction.Commit()
                Catch
                    conn.Transaction.Rollback()
                    Throw
                Finally
                    conn.Connection.Close()
                End Try

                Me.LoadBanks()
                Me.SelectedValue = newId
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message, "Nuova banca", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ''' <summary>Plain dialog asking the new bank's name; Nothing when cancelled.</summary>
        Private Function AskName() As String
            Using frm As New Form, lbl As New Label, txt As New TextBox, btnOK As New System.Windows.Forms.Button, btnCancel As New System.Windows.Forms.Button
                frm.Text = "Nuova banca"
                frm.FormBorderStyle = FormBorderStyle.FixedDialog
                frm.StartPosition = FormStartPosition.CenterParent
                frm.MinimizeBox = False
                frm.MaximizeBox = False
                frm.ShowInTaskbar = False
                frm.ClientSize = New Size(320, 80)
                lbl.Text = "Nome:"
                lbl.SetBounds(12, 15, 50, 20)
                txt.SetBounds(65, 12, 243, 20)
                btnOK.Text = "OK"
                btnOK.DialogResult = DialogResult.OK
                btnOK.SetBounds(152, 45, 75, 23)
                btnCancel.Text = "Annulla"
                btnCancel.DialogResult = DialogResult.Cancel
                btnCancel.SetBounds(233, 45, 75, 23)
                frm.Controls.AddRange(New Control() {lbl, txt, btnOK, btnCancel})
                frm.AcceptButton = btnOK
                frm.CancelButton = btnCancel
                If frm.ShowDialog(Me) <> DialogResult.OK Then Return Nothing
                Return txt.Text.Trim()
            End Using
        End Function
#End Region
    End Class
End Namespace
