' Stand-in helper of the host SDK: runs a piece of host work on the given connection, on the
' operation that is running, or on a connection of its own that it commits and closes.
Namespace DataPLAN_SDK.Rules.Common
    Friend Module Host
        Friend Function Run(Of T)(ByVal conn As DataAccess.CommandConnection, ByVal work As Func(Of DataAccess.CommandConnection, T)) As T
            If conn Is Nothing Then conn = DataAccess.Current()
            If conn IsNot Nothing Then Return work(conn)
            conn = New DataAccess.CommandConnection(Setting.Common.StringConnection)
            Try
                Run = work(conn)
                conn.Transaction.Commit()
            Catch
                conn.Transaction.Rollback()
                Throw
            Finally
                conn.Connection.Close()
            End Try
        End Function

        ''' <summary>Calls a member of every registered plug-in (or of the one named) by late binding.</summary>
        Friend Function Gather(ByVal member As String, ByVal EntityName As String, ByVal ParamArray args() As Object) As List(Of Object)
            Dim results As New List(Of Object)
            For Each library As Library In Library.Registered.ToArray()
                If String.IsNullOrEmpty(EntityName) OrElse library.EntityName = EntityName Then
                    results.Add(CallByName(library.Plugin, member, CallType.Method, args))
                End If
            Next
            Return results
        End Function
    End Module
End Namespace
