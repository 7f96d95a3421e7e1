' Stand-in for the toolkit's control helpers: selecting combo items by text or value.
Namespace xPlanToolkit.Windows
    ''' <summary>
    ''' Selects a combo item by its shown text, or by its ValueMember value compared as strings,
    ''' returning True on the first match; a null or DBNull value returns False.
    ''' </summary>
    Public NotInheritable Class ControlUtility
        Public NotInheritable Class ComboBox
            ' Selects the item whose shown text is text; True when found.
            Public Shared Function FindByText(cmb As System.Windows.Forms.ComboBox, text As String) As Boolean
                For i As Integer = 0 To cmb.Items.Count - 1
                    If cmb.GetItemText(cmb.Items(i)) = text Then
                        cmb.SelectedIndex = i
                        Return True
                    End If
                Next
                Return False
            End Function

            Public Shared Function FindByText(cmb As ToolStripComboBox, text As String) As Boolean
                Return FindByText(cmb.ComboBox, text)
            End Function

            ' Selects the item whose ValueMember value is value; True when found.
            Public Shared Function FindByValue(cmb As System.Windows.Forms.ComboBox, value As Object) As Boolean
                If value Is Nothing OrElse IsDBNull(value) Then Return False
                For i As Integer = 0 To cmb.Items.Count - 1
                    Dim item As Object = cmb.Items(i)
                    Dim v As Object = item
                    If cmb.ValueMember <> "" Then
                        Dim p As System.ComponentModel.PropertyDescriptor = System.ComponentModel.TypeDescriptor.GetProperties(item)(cmb.ValueMember)
                        If p IsNot Nothing Then v = p.GetValue(item)
                    End If
                    If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso v.ToString() = value.ToString() Then
                        cmb.SelectedIndex = i
                        Return True
                    End If
                Next
                Return False
            End Function
        End Class
    End Class
End Namespace
