' Stand-in for the toolkit's DataTable helpers.
Namespace xPlanToolkit.Common
    Public NotInheritable Class DataTable
        Public NotInheritable Class Utility
            ' Copies source's values into dest, column by column of table. Columns missing in the
            ' source, read-only columns and the auto-numbered key (so a copy stays a new row) are skipped.
            Public Shared Sub CopyRow(source As DataRow, dest As DataRow, table As System.Data.DataTable)
                For Each col As DataColumn In table.Columns
                    If col.AutoIncrement OrElse col.ReadOnly Then Continue For
                    If Not source.Table.Columns.Contains(col.ColumnName) Then Continue For
                    dest(col) = source(col.ColumnName)
                Next
            End Sub

            ' Puts image into the named column (name or caption) of every row: PNG bytes when the
            ' column holds Byte(), else the Image itself.
            Public Shared Sub FillImage(table As System.Data.DataTable, columnName As String, image As System.Drawing.Image)
                Dim col As DataColumn = table.Columns(columnName)
                If col Is Nothing Then
                    For Each c As DataColumn In table.Columns
                        If c.Caption = columnName Then col = c
                    Next
                End If
                Dim value As Object = image
                If col.DataType Is GetType(Byte()) Then value = xPlanToolkit.Drawing.Image.Dialog.BitmapToBytes(image, System.Drawing.Imaging.ImageFormat.Png)
                For Each r As DataRow In table.Rows
                    r(col) = value
                Next
            End Sub
        End Class
    End Class
End Namespace
