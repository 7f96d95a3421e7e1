' Stand-in for the host SDK's report renderer: reads the named .rdlc beside the plug-in and
' shows the title, the parameters and each data source's rows under the report's fields in a
' plain preview window.
Namespace DataPLAN_SDK.Rules
    Public Class Report
        Public Shared Sub Preview(ByVal EntityName As String, ByVal ReportFolder As String, ByVal ReportName As String,
                                  ByVal DataSources As List(Of xPlanToolkit.Windows.Form.Report.DataSourceObject), ByVal Title As String,
                                  ByVal Parent As Form, ByVal Parameters As List(Of Microsoft.Reporting.WinForms.ReportParameter))
            If String.IsNullOrEmpty(ReportFolder) Then
                ReportFolder = IO.Path.GetDirectoryName(New Uri(Library.Registered.Find(Function(l) l.EntityName = EntityName).Plugin.GetType().Assembly.CodeBase).LocalPath)
            End If
            Dim rdl As XElement = XElement.Load(IO.Path.Combine(ReportFolder, ReportName))
            Dim ns As XNamespace = rdl.Name.Namespace

            Dim form As New Form With {.Text = "Anteprima - " & Title, .Width = 1000, .Height = 600}
            Dim header As New Label With {.Dock = DockStyle.Top, .Height = 40, .Text = Title}
            For Each p As Microsoft.Reporting.WinForms.ReportParameter In Parameters
                header.Text &= vbNewLine & p.Name & ": " & String.Join(", ", p.Values.Cast(Of String)())
            Next
            For Each source As xPlanToolkit.Windows.Form.Report.DataSourceObject In DataSources
                Dim dataSet As XElement = rdl.Descendants(ns + "DataSet").First(Function(d) d.@Name = source.Name)
                Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AutoGenerateColumns = False, .Name = source.Name}
                For Each field As XElement In dataSet.Descendants(ns + "Field")
                    grid.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = field.@Name, .DataPropertyName = field.Element(ns + "DataField").Value})
                Next
                grid.DataSource = source.Value
                form.Controls.Add(grid)
            Next
            form.Controls.Add(header)
            If Parent IsNot Nothing AndAlso Parent.IsMdiContainer Then form.MdiParent = Parent
            form.Show()
        End Sub
    End Class
End Namespace
