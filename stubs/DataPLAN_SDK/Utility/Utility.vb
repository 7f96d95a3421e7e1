' Stand-in for the host SDK's utility classes, which hand on to the sign-in stand-in and to the
' toolkit's table utilities.
Namespace DataPLAN_SDK.Utility
    Public Class Security
        Public Shared Sub HavePermission(ByVal EntityName As String, ByVal Type As Rules.Security.Common.PermitionType)
            Rules.Security.Common.HavePermission(EntityName, Type)
        End Sub
    End Class

    Public Class Utility
        Public Shared Sub CopyRow(ByVal source As DataRow, ByVal destination As DataRow, ByVal table As DataTable)
            xPlanToolkit.Common.DataTable.Utility.CopyRow(source, destination, table)
        End Sub

        Public Shared Sub FillImage(ByVal table As DataTable, ByVal column As String, ByVal image As Image)
            xPlanToolkit.Common.DataTable.Utility.FillImage(table, column, image)
        End Sub
    End Class
End Namespace
