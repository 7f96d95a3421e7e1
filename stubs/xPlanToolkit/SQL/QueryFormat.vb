' Stand-in for the toolkit's SQL literal formatting (dates as stored in the SQLite archive).
Namespace xPlanToolkit.SQL
    Public NotInheritable Class QueryFormat
        Public Shared Function DateTime(d As System.DateTime) As String
            Return "'" & d.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"
        End Function
    End Class
End Namespace
