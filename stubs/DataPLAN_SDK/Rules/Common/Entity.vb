' Stand-in for the host SDK's entities: a row of a registered plug-in is handed to that plug-in;
' the host's people (host table People) are listed, changed and moved to the bin through plain
' host dialogs.
Namespace DataPLAN_SDK.Rules.Common
    Public Class Entity
        Public Class SearchFilter
            Public Name As String = String.Empty
        End Class

        Private Shared Function Owner(ByVal EntityName As String) As Library
            Return Library.Registered.Find(Function(l) l.EntityName = EntityName)
        End Function

        ''' <summary>The people of a kind not in the bin, whose name holds filter.Name; IdFlow "-1": every flow.</summary>
        Public Shared Function EntityGetList(ByVal filter As SearchFilter, ByVal EntityName As String, ByVal IdFlow As String) As Data.Common.EntityDataTable
            Return Host.Run(Nothing, Function(c) DataAccess.cmdSelect(New Data.Common.EntityDataTable,
                "SELECT Id, NameComplete FROM People WHERE EntityName=@p0 AND IsTrashed=0 AND NameComplete LIKE '%' || @p1 || '%' AND (@p2='-1' OR IdFlow=@p2) ORDER BY NameComplete",
                c, EntityName, filter.Name, IdFlow))
        End Function

        Public Shared Function EntityModify(ByVal EntityName As String, ByVal SubEntityType As Integer, ByVal Id As Integer) As DialogResult
            If Owner(EntityName) IsNot Nothing Then Return CallByName(Owner(EntityName).Plugin, "EntityModify", CallType.Method, SubEntityType, Id)
            Dim name As New TextBox With {.Text = Host.Run(Nothing, Function(c) DataAccess.cmdSelect(New DataTable, "SELECT NameComplete FROM People WHERE Id=@p0", c, Id)).Rows(0)(0)}
            EntityModify = DataPLAN_SDK.Forms.ShowModal(DataPLAN_SDK.Forms.NewDialog("Modifica", New Label With {.Text = "Nome:"}, name))
            If EntityModify = DialogResult.OK Then Host.Run(Of Boolean)(Nothing, Function(c)
                                                                                    c.Execute("UPDATE People SET NameComplete=@p0 WHERE Id=@p1", name.Text, Id)
                                                                                    Return True
                                                                                End Function)
        End Function

        Public Shared Function EntityDelete(ByVal EntityName As String, ByVal SubEntityType As Integer, ByVal Id As Integer) As DialogResult
            If Owner(EntityName) Is Nothing Then Return EntityTrash(EntityName, SubEntityType, Id)
            Return CallByName(Owner(EntityName).Plugin, "EntityDelete", CallType.Method, SubEntityType, Id)
        End Function

        ''' <summary>After a confirmation, moves a person of the host to the bin.</summary>
        Public Shared Function EntityTrash(ByVal EntityName As String, ByVal SubEntityType As Integer, ByVal Id As Integer) As DialogResult
            EntityTrash = DataPLAN_SDK.Forms.ShowModal(DataPLAN_SDK.Forms.NewDialog("Cestino", New Label With {.Text = "Spostare l'elemento nel cestino?"}))
            If EntityTrash = DialogResult.OK Then Host.Run(Of Boolean)(Nothing, Function(c)
                                                                                   c.Execute("UPDATE People SET IsTrashed=1 WHERE Id=@p0", Id)
                                                                                   Return True
                                                                               End Function)
        End Function
    End Class
End Namespace
