' Stand-in for the host SDK's sign-in and permissions: the current user holds every permission;
' only a test's own call (SetPermission) takes one away.
Namespace DataPLAN_SDK.Rules.Security
    Public Module Common
        Public Enum PermitionType As Integer
            Read = 1
            ReadList = 2
            Create = 3
            Write = 4
            WriteList = 5
            Modify = 6
        End Enum

        ''' <summary>The signed-in user.</summary>
        Public UserName As String = Environment.UserName

        Private ReadOnly Denied As New List(Of String)

        Public Sub SetPermission(ByVal EntityName As String, ByVal Type As PermitionType, ByVal Allowed As Boolean)
            Denied.Remove(EntityName & "|" & Type)
            If Not Allowed Then Denied.Add(EntityName & "|" & Type)
        End Sub

        Public Function CheckPermission(ByVal EntityName As String, ByVal Type As PermitionType) As Boolean
            Return Not Denied.Contains(EntityName & "|" & Type)
        End Function

        Public Sub HavePermission(ByVal EntityName As String, ByVal Type As PermitionType)
            If Not CheckPermission(EntityName, Type) Then Throw New UnauthorizedAccessException("Permesso negato: " & EntityName & " (" & Type.ToString() & ")")
        End Sub
    End Module
End Namespace
