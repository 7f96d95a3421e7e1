' Contract a pluggable library fulfils: it names and describes itself, supplies menu tree nodes,
' returns a form for a clicked menu value, and handles its licence.
Namespace Common
    Public Interface IContability

        Function GetEntityName() As String
        Function GetEntityDescription() As String

        Function GetMenuItemList() As List(Of TreeNode)
        Function MenuItemClick(ByVal value As String) As System.Windows.Forms.Form

        Function LicenseGetNumber() As String

        Function LicenseCheck(ByVal ShowForm As Boolean) As Boolean
        Function LicenseSetValue(ByVal license As String) As Boolean

    End Interface
End Namespace
