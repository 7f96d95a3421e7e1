' Tree node for a Windows Forms menu that stores a string value, an image and a library flag, and
' hands clicks, entity naming and licence queries to the IContability object in LibraryMng. The
' node keeps no library logic of its own, and every delegating member calls straight into
' LibraryMng. That field must therefore be assigned before any of those members is used, or a
' NullReferenceException results.
Imports DataPLAN_SDK.Common

Namespace Common
    Public Class TreeNode
        Inherits System.Windows.Forms.TreeNode
        Implements ITreeNode


        Dim m_value As String
        Dim m_image As Image
        Dim m_isLibrary As Boolean


        ''' <summary>
        ''' Public field with no default value, so it stays Nothing until a caller assigns it.
        ''' </summary>
        Public LibraryMng As IContability

        ''' <summary>
        ''' Passes this node's stored value to the library, which chooses the form to return for it.
        ''' </summary>
        Public Function Invoke_Click() As System.Windows.Forms.Form
            Return MyClass.LibraryMng.MenuItemClick(m_value)
        End Function

        Public Property Value() As String Implements DataPLAN_SDK.Common.ITreeNode.Value
            Get
                Return MyClass.m_value
            End Get
            Set(ByVal value As String)
                MyClass.m_value = value
            End Set
        End Property

        ''' <summary>
        ''' Overloads hides the inherited Text but reads and writes the same base value, so the
        ''' standard node text also serves the interface.
        ''' </summary>
        Public Overloads Property Text() As String Implements DataPLAN_SDK.Common.ITreeNode.Text
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
            End Set
        End Property

        Public Property Image() As System.Drawing.Image Implements DataPLAN_SDK.Common.ITreeNode.Image
            Get
                Return MyClass.m_image
            End Get
            Set(ByVal value As System.Drawing.Image)
                MyClass.m_image = value
            End Set
        End Property

        Public Function EntityName() As String Implements DataPLAN_SDK.Common.ITreeNode.EntityName
            Return MyClass.LibraryMng.GetEntityName()
        End Function

        Public Function EntityDescription() As String Implements DataPLAN_SDK.Common.ITreeNode.EntityDescription
            Return MyClass.LibraryMng.GetEntityDescription()
        End Function

        ''' <summary>
        ''' This and the parameterised read-only properties below hold no state of their own; each
        ''' read is a fresh call into the library.
        ''' </summary>
        Public ReadOnly Property LicenseGetNumber() As String Implements DataPLAN_SDK.Common.ITreeNode.LicenseGetNumber
            Get
                Return MyClass.LibraryMng.LicenseGetNumber()
            End Get
        End Property

        Public ReadOnly Property LicenseCheck(ByVal ShowForm As Boolean) As Boolean Implements DataPLAN_SDK.Common.ITreeNode.LicenseCheck
            Get
                Return MyClass.LibraryMng.LicenseCheck(ShowForm)
            End Get
        End Property

        Public ReadOnly Property LicenseSetValue(ByVal license As String) As Boolean Implements DataPLAN_SDK.Common.ITreeNode.LicenseSetValue
            Get
                Return MyClass.LibraryMng.LicenseSetValue(license)
            End Get
        End Property

        ''' <summary>
        ''' Only stored here; nothing in this class reads the flag.
        ''' </summary>
        Public Property IsLibrary() As Boolean Implements DataPLAN_SDK.Common.ITreeNode.IsLibrary
            Get
                Return MyClass.m_isLibrary
            End Get
            Set(ByVal value As Boolean)
                MyClass.m_isLibrary = value
            End Set
        End Property

        Public Property IsWithChild() As Boolean Implements DataPLAN_SDK.Common.ITreeNode.IsWithChild
            Get
                ' Reports False on every read, whatever was assigned.
                Return False
            End Get
            Set(ByVal value As Boolean)

            End Set
        End Property

        ''' <summary>
        ''' Hands back the inherited child collection, so children added through the interface are
        ''' the ones the tree control displays.
        ''' </summary>
        Public Overloads ReadOnly Property Nodes() As System.Windows.Forms.TreeNodeCollection Implements DataPLAN_SDK.Common.ITreeNode.Nodes
            Get
                Return MyBase.Nodes()
            End Get
        End Property
    End Class

End Namespace
