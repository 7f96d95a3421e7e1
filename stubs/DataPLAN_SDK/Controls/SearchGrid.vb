' Stand-in for the host SDK's search bar (DataPLAN_SDK.Controls.SearchGrid): a row of captioned text boxes that reports their texts when one changes.
Namespace DataPLAN_SDK.Controls.SearchGrid
    ''' <summary>One search field: its text box and the text typed in it.</summary>
    Public Class Item
        Friend ReadOnly TextBox As New System.Windows.Forms.TextBox

        Public ReadOnly Property FieldValue() As String
            Get
                Return TextBox.Text
            End Get
        End Property
    End Class

    Public Class SearchGrid
        Inherits UserControl

        Private pnlItems As New FlowLayoutPanel
        Private m_Items As New List(Of Item)

        Public Event FilterChanged(ByVal items As List(Of Item))

        Public Sub New()
            pnlItems.Dock = DockStyle.Fill
            pnlItems.WrapContents = False
            pnlItems.BackColor = Color.Transparent
            Me.Controls.Add(pnlItems)
        End Sub

        ''' <summary>
        ''' Adds a caption and a text box holding <paramref name="fieldValue"/>. The other arguments are
        ''' taken as the caller passes them (field name, value format, source, text, flag); this stand-in
        ''' shows every field as plain text.
        ''' </summary>
        Public Sub InsertItem(ByVal caption As String, ByVal fieldName As String, ByVal fieldValue As String, ByVal format As xPlanToolkit.Drawing.Format.Common.Value, ByVal source As Object, ByVal text As String, ByVal flag As Boolean)
            Dim lbl As New Label
            lbl.Text = caption
            lbl.AutoSize = True
            lbl.Margin = New Padding(3, 4, 0, 0)
            Dim it As New Item
            it.TextBox.Text = fieldValue
            it.TextBox.Width = 200
            it.TextBox.Margin = New Padding(3, 1, 3, 0)
            AddHandler it.TextBox.TextChanged, AddressOf Item_TextChanged
            m_Items.Add(it)
            pnlItems.Controls.Add(lbl)
            pnlItems.Controls.Add(it.TextBox)
        End Sub

        Private Sub Item_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent FilterChanged(m_Items)
        End Sub
    End Class
End Namespace
