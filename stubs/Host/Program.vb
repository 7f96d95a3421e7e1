' Stand-in for the host program: takes the archive from its command line, hands its connection
' string to the SDK, loads the plug-in and lists its screens; a screen opens as an MDI child
' only when the plug-in's licence check answers True; its options window shows the plug-in's page.
Module Program
    <STAThread>
    Sub Main(ByVal args() As String)
        Dim archive As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "archive.db")
        If args.Length > 0 Then archive = IO.Path.GetFullPath(args(0))
        DataPLAN_SDK.Rules.Setting.Common.StringConnection = "Data Source=" & archive
        Application.EnableVisualStyles()
        Application.Run(New frmHost(New ContabilityLibrary.Common.Library()))
    End Sub
End Module

Public Class frmHost
    Inherits Form

    Private WithEvents Tree As New TreeView With {.Dock = DockStyle.Left, .Width = 240}
    Private WithEvents Options As New Button With {.Dock = DockStyle.Top, .Text = "Opzioni"}

    Public Sub New(ByVal plugin As ContabilityLibrary.Common.IContability)
        Text = "Host"
        Width = 1200
        Height = 800
        IsMdiContainer = True
        Tree.ImageList = New ImageList
        Dim root As TreeNode = Tree.Nodes.Add(plugin.GetEntityDescription())
        For Each node As ContabilityLibrary.Common.TreeNode In plugin.GetMenuItemList()
            Tree.ImageList.Images.Add(node.Value, node.Image)
            node.ImageKey = node.Value
            node.SelectedImageKey = node.Value
            root.Nodes.Add(node)
        Next
        root.Expand()
        Controls.Add(Tree)
        Controls.Add(Options)
    End Sub

    ' The host's options window holds a page of each plug-in.
    Private Sub Options_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Options.Click
        Dim pages As New TabControl With {.Dock = DockStyle.Fill}
        pages.TabPages.Add(New ContabilityLibrary.Controls.TabPageOptions())
        Dim window As New Form With {.Text = "Opzioni", .Width = 500, .Height = 300}
        window.Controls.Add(pages)
        window.ShowDialog(Me)
    End Sub

    Private Sub Tree_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles Tree.NodeMouseDoubleClick
        Dim node As ContabilityLibrary.Common.TreeNode = TryCast(e.Node, ContabilityLibrary.Common.TreeNode)
        If node Is Nothing OrElse Not node.LicenseCheck(True) Then Return
        Dim screen As Form = node.Invoke_Click()
        If screen Is Nothing Then Return
        screen.MdiParent = Me
        screen.Show()
    End Sub
End Class
