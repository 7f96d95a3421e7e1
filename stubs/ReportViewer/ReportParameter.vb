' Stand-in for the report viewer's Microsoft.Reporting.WinForms.ReportParameter: a named
' report parameter with its values, read by the renderer stand-in (DataPLAN_SDK.Rules.Report).
Namespace Microsoft.Reporting.WinForms
    Public Class ReportParameter
        Public Property Name As String
        Public ReadOnly Property Values As New System.Collections.Specialized.StringCollection

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Values.Add(value)
        End Sub
    End Class
End Namespace
