' Stand-in helper of the host SDK's dialogs (licence, relationships, host records): each is a
' real modal window; a test may hold its answer beforehand in Answers so that none waits.
Namespace DataPLAN_SDK.Forms
    Public Module Dialogs
        Public ReadOnly Answers As New Queue(Of DialogResult)

        Friend Function ShowModal(ByVal form As Form) As DialogResult
            If Answers.Count > 0 Then Return Answers.Dequeue()
            Return form.ShowDialog()
        End Function

        ''' <summary>A plain dialog: a caption, the given controls and OK/Cancel at the bottom.</summary>
        Friend Function NewDialog(ByVal caption As String, ByVal ParamArray controls() As Control) As Form
            Dim form As New Form With {.Text = caption, .Width = 480, .Height = 320, .StartPosition = FormStartPosition.CenterParent}
            Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
            Dim cancel As New Windows.Forms.Button With {.Text = "Annulla", .DialogResult = DialogResult.Cancel}
            Dim ok As New Windows.Forms.Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            buttons.Controls.AddRange(New Control() {cancel, ok})
            For i As Integer = controls.Length - 1 To 0 Step -1
                controls(i).Dock = IIf(TypeOf controls(i) Is DataGridView, DockStyle.Fill, DockStyle.Top)
                form.Controls.Add(controls(i))
            Next
            form.Controls.Add(buttons)
            form.AcceptButton = ok
            form.CancelButton = cancel
            Return form
        End Function
    End Module
End Namespace
