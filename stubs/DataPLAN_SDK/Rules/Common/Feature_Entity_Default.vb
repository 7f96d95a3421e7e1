' Stand-in for the host SDK's default features of an entity, kept in its host table
' Feature_Entity_Default.
Namespace DataPLAN_SDK.Rules.Common
    Public Class Feature_Entity_Default
        Public Shared Function GetList(ByVal EntityName As String, ByVal CommandConnection As DataAccess.CommandConnection) As Data.Common.Feature_Entity_DefaultDataTable
            Return Host.Run(CommandConnection, Function(c) DataAccess.cmdSelect(New Data.Common.Feature_Entity_DefaultDataTable, "SELECT * FROM Feature_Entity_Default WHERE EntityName=@p0 ORDER BY IdFeature", c, EntityName))
        End Function
    End Class
End Namespace
