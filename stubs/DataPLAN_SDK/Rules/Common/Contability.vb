' Stand-in for the host SDK's contability: the lists that gather every registered plug-in's
' documents, and the totals paid that plug-ins report (host table ContabilityTotalPayment).
Namespace DataPLAN_SDK.Rules.Common
    Public Class Contability
        Public Enum Flow As Integer
            All = 0
            [In] = 1
            Out = 2
        End Enum

        Public Class SearchFilter
            Public DocumentDateFrom As String = String.Empty
            Public DocumentDateTo As String = String.Empty
            Public EntityName As String = String.Empty
            Public IdFlow As Integer = Flow.All
            Public IdPeople As String = String.Empty
            Public PeopleEntityName As String = String.Empty
            ''' <summary>-1: every sub-entity.</summary>
            Public SubEntityType As Integer = -1
        End Class

        ''' <summary>Each plug-in's GetContability(filter); only the plug-in filter.EntityName when set,
        ''' only rows of filter.SubEntityType when it is 0 or more.</summary>
        Public Shared Function ContabilityDocumentGetList(ByVal filter As SearchFilter) As Data.Common.ContabilityDocumentDataTable
            Dim DT As New Data.Common.ContabilityDocumentDataTable
            For Each result As DataTable In Host.Gather("GetContability", filter.EntityName, filter)
                For Each row As DataRow In result.Rows
                    If filter.SubEntityType < 0 OrElse row("SubEntityType") = filter.SubEntityType Then DT.ImportRow(row)
                Next
            Next
            Return DT
        End Function

        Public Shared Function ContabilityFirstNoteDocumentGetList(ByVal filter As SearchFilter) As Data.Common.ContabilityFirstNoteDocumentDataTable
            Dim DT As New Data.Common.ContabilityFirstNoteDocumentDataTable
            For Each result As DataTable In Host.Gather("GetFirstNote", filter.EntityName, filter)
                DT.Merge(result)
            Next
            Return DT
        End Function

        ''' <summary>The distinct entity/sub-entity pairs of the plug-ins' documents of a flow.</summary>
        Public Shared Function ContabilityDocumentEntityNameGetList(ByVal IdFlow As Flow, ByVal PeopleEntityName As String) As Data.Common.ContabilityDocumentEntityNameDataTable
            Dim DT As New Data.Common.ContabilityDocumentEntityNameDataTable
            For Each row As Data.Common.ContabilityDocumentRow In ContabilityDocumentGetList(New SearchFilter With {.IdFlow = IdFlow, .PeopleEntityName = PeopleEntityName})
                If DT.Select("EntityName='" & row.EntityName.Replace("'", "''") & "' AND SubEntityType=" & row.SubEntityType).Length = 0 Then
                    DT.Rows.Add(row.EntityName, row.EntityDescription, row.SubEntityType, row.SubEntityDescription)
                End If
            Next
            Return DT
        End Function

        ''' <summary>The kinds of people of the host (host table People) with a flow, each with its image.</summary>
        Public Shared Function ContabilityPeopleEntityNameGetList(ByVal IdFlow As Flow) As Data.Common.ContabilityPeopleEntityNameDataTable
            Dim DT As Data.Common.ContabilityPeopleEntityNameDataTable = Host.Run(Nothing, Function(c) DataAccess.cmdSelect(New Data.Common.ContabilityPeopleEntityNameDataTable,
                "SELECT DISTINCT EntityName, EntityDescription FROM People WHERE IdFlow=@p0 ORDER BY EntityDescription", c, CInt(IdFlow)))
            For Each row As Data.Common.ContabilityPeopleEntityNameRow In DT
                row.Image = xPlanToolkit.Drawing.Image.Dialog.BitmapToBytes(New Bitmap(16, 16), Imaging.ImageFormat.Png)
            Next
            Return DT
        End Function

        Public Shared Sub ContabilityTotalPayment(ByVal IdDocument As Integer, ByVal EntityName As String, ByVal SubEntityType As Integer, ByVal Total As Double)
            Host.Run(Of Boolean)(Nothing, Function(c)
                                               c.Execute("INSERT OR REPLACE INTO ContabilityTotalPayment (IdDocument, EntityName, SubEntityType, TotalPayment) VALUES (@p0, @p1, @p2, @p3)",
                                                         IdDocument, EntityName, SubEntityType, Total)
                                               Return True
                                           End Function)
        End Sub
    End Class
End Namespace
