' Stand-in for the host SDK's default features of an entity, kept in its host table
' Feature_Entity_Default.
Namespace DataPLAN_SDK.Rules.Common
    Public Class Feature_Entity_Default
        Public Shared Function GetList(ByVal EntityName As String, ByVal CommandConnection As DataAccess.CommandConnection) As Data.Common.Feature_Entity_DefaultDataTable
            Return Host.Run(CommandConnection, Function(c) DataAccess.cmdSelect(New Data.Common.Feature_Entity_DefaultDataTable, "SELECT * FROM Feature_Entity_Default WHERE EntityName=@p0 ORDER BY IdFeature", c, EntityName))
        End Function

        ''' <summary>Writes the changes of a list read by GetList: added rows become features of the
        ''' entity, changed rows are updated and deleted rows removed. Returns the rows written.</summary>
        Public Shared Function Save(ByVal EntityName As String, ByVal DT As Data.Common.Feature_Entity_DefaultDataTable, ByVal CommandConnection As DataAccess.CommandConnection) As Integer
            Return Host.Run(CommandConnection,
                Function(c)
                    Dim count As Integer = 0
                    For Each r As DataRow In DT.Rows
                        Select Case r.RowState
                            Case DataRowState.Added
                                c.Execute("INSERT INTO Feature_Entity_Default (EntityName, Name, IdType, FeatureValue) VALUES (@p0, @p1, @p2, @p3)", EntityName, r("Name"), r("IdType"), r("FeatureValue"))
                            Case DataRowState.Modified
                                c.Execute("UPDATE Feature_Entity_Default SET Name=@p0, IdType=@p1, FeatureValue=@p2 WHERE IdFeature=@p3 AND EntityName=@p4", r("Name"), r("IdType"), r("FeatureValue"), r("IdFeature"), EntityName)
                            Case DataRowState.Deleted
                                c.Execute("DELETE FROM Feature_Entity_Default WHERE IdFeature=@p0 AND EntityName=@p1", r("IdFeature", DataRowVersion.Original), EntityName)
                            Case Else
                                Continue For
                        End Select
                        count += 1
                    Next
                    Return count
                End Function)
        End Function
    End Class
End Namespace
