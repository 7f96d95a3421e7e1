' Stand-in for the host SDK's menu node interface, which the plug-in's TreeNode implements.
Namespace DataPLAN_SDK.Common
    Public Interface ITreeNode
        Property Value() As String
        Property Text() As String
        Property Image() As System.Drawing.Image
        Function EntityName() As String
        Function EntityDescription() As String
        ReadOnly Property LicenseGetNumber() As String
        ReadOnly Property LicenseCheck(ByVal ShowForm As Boolean) As Boolean
        ReadOnly Property LicenseSetValue(ByVal license As String) As Boolean
        Property IsLibrary() As Boolean
        Property IsWithChild() As Boolean
        ReadOnly Property Nodes() As System.Windows.Forms.TreeNodeCollection
    End Interface
End Namespace
