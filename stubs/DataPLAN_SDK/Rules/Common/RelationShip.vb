' Stand-in for the host SDK's relationships: what every registered plug-in links to a record,
' and a plain dialog that lists those links before a removal.
Namespace DataPLAN_SDK.Rules.Common
    Public Class RelationShip
        Public Shared Function Check(ByVal EntityName As String, ByVal SubEntityType As Integer, ByVal Id As Long) As Data.Common.RelationShipDataTable
            Dim DT As New Data.Common.RelationShipDataTable
            For Each result As DataTable In Host.Gather("RelationShipCheck", Nothing, EntityName, SubEntityType, Id)
                If result IsNot Nothing Then DT.Merge(result)
            Next
            Return DT
        End Function

        Public Shared Function Show(ByVal EntityName As String, ByVal EntityDescription As String, ByVal SubEntityType As Integer, ByVal SubEntityDescription As String,
                                    ByVal Id As Long, ByVal Description As String, ByVal Image As Image, ByVal DT As Data.Common.RelationShipDataTable) As DialogResult
            Dim grid As New DataGridView With {.DataSource = DT, .ReadOnly = True, .AllowUserToAddRows = False}
            Dim form As Form = DataPLAN_SDK.Forms.NewDialog(EntityDescription & " - " & Description,
                New Label With {.Text = "Sono presenti elementi collegati a " & Description & ". Continuare?", .Height = 30}, grid)
            If Image IsNot Nothing Then form.Icon = Icon.FromHandle(New Bitmap(Image, 16, 16).GetHicon())
            Return DataPLAN_SDK.Forms.ShowModal(form)
        End Function
    End Class
End Namespace
