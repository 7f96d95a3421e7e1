' Stand-in for the host SDK's plug-in registration and its licence server. The licence server
' stand-in always refuses: LicenseCheck and LicenseSetValue answer False; with ShowForm the
' check shows the installation number and takes a key, which it refuses too.
Namespace DataPLAN_SDK.Rules
    Public Class Library
        ''' <summary>The plug-ins registered with the host, reached by late binding.</summary>
        Public Shared ReadOnly Registered As New List(Of Library)

        Public ReadOnly EntityName As String
        Public ReadOnly Plugin As Object

        Public Sub New(ByVal EntityName As String, ByVal Plugin As Object)
            Me.EntityName = EntityName
            Me.Plugin = Plugin
            Registered.RemoveAll(Function(l) l.EntityName = EntityName)
            Registered.Add(Me)
        End Sub

        Public Function LicenseGetNumber() As String
            Return (CUInt(AscW(EntityName(0))) * 7919UI + CUInt(Environment.MachineName.Length) * 104729UI).ToString("0000-0000")
        End Function

        Public Function LicenseCheck(ByVal ShowForm As Boolean) As Boolean
            If ShowForm Then
                Dim key As New TextBox
                Dim form As Form = Forms.NewDialog("Licenza - " & EntityName,
                    New Label With {.Text = "Licenza non valida. Numero installazione: " & LicenseGetNumber(), .Height = 40}, key)
                If Forms.ShowModal(form) = DialogResult.OK Then LicenseSetValue(key.Text)
            End If
            Return False
        End Function

        Public Function LicenseSetValue(ByVal license As String) As Boolean
            Return False
        End Function
    End Class
End Namespace
