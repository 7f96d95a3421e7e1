' Stand-in for the toolkit's message dialog: a real modal message box.
Namespace xPlanToolkit.Windows.Form
    Public NotInheritable Class MessageBox
        Public NotInheritable Class Dialog
            Public Enum Icon
                None = 0
                [Error] = 1
                Question = 2
                Warning = 3
                Information = 4
            End Enum
            ' Only tests fill this: when it holds an answer, Show returns it without a window.
            Public Shared Answers As New Queue(Of DialogResult)
            ' The text of the last Show, so a test can read what was said.
            Public Shared LastText As String

            Public Shared Function Show(ex As Exception) As DialogResult
                Return Show(ex.Message, "Errore", MessageBoxButtons.OK, Icon.Error)
            End Function

            Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As Icon) As DialogResult
                LastText = text
                If Answers.Count > 0 Then Return Answers.Dequeue()
                Dim mbi As MessageBoxIcon
                Select Case icon
                    Case Icon.Error : mbi = MessageBoxIcon.Error
                    Case Icon.Question : mbi = MessageBoxIcon.Question
                    Case Icon.Warning : mbi = MessageBoxIcon.Warning
                    Case Icon.Information : mbi = MessageBoxIcon.Information
                    Case Else : mbi = MessageBoxIcon.None
                End Select
                Return System.Windows.Forms.MessageBox.Show(text, caption, buttons, mbi)
            End Function
        End Class
    End Class
End Namespace
