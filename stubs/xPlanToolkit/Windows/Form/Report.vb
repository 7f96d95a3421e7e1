' Stand-in for the toolkit's report helpers: only the named data source handed to a preview.
Namespace xPlanToolkit.Windows.Form
    Public NotInheritable Class Report
        Public Structure DataSourceObject
            Public Name As String
            Public Value As Object
        End Structure
    End Class
End Namespace
