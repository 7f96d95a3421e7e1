Imports ContabilityLibrary.Rules

Public Class LibraryTests
    Inherits ArchiveTest

    <Fact>
    Public Sub MenuHasOneNodePerScreenWithItsLabelAndLibrary()
        ' The nodes are compared by position with the enum values, so the menu must follow enum
        ' order. Each node's `Value` is the number as text.
        Dim nodes As List(Of ContabilityLibrary.Common.TreeNode) = Library.GetMenuItemList()
        Dim types As Array = [Enum].GetValues(GetType(Document.SubEntityType))
        Assert.Equal(types.Length, nodes.Count)
        For i As Integer = 0 To types.Length - 1
            Assert.Equal(CInt(types(i)).ToString(), nodes(i).Value)
            Assert.Equal(Document.GetSubEntityTypeString(types(i)), nodes(i).Text)
            ' `Same` checks that every node holds the very library object the test uses, not a
            ' copy.
            Assert.Same(Library, nodes(i).LibraryMng)
            Assert.NotNull(nodes(i).Image)
        Next
        ' The ninth and last node is the credit card screen.
        Assert.Equal("Carta di credito", nodes(8).Text)
        Assert.Equal("ContabilityLibrary", nodes(0).EntityName())
        Assert.Equal("Gestione contabilità", nodes(0).EntityDescription())
    End Sub

    <Fact>
    Public Sub LicenceIsRefusedThroughTheNode()
        Dim node As ContabilityLibrary.Common.TreeNode = Library.GetMenuItemList()(0)
        ' Without its form the check refuses, and a key is refused as well.
        Assert.False(node.LicenseCheck(False))
        Assert.False(node.LicenseSetValue("1234-5678-9012"))
        Assert.Equal(ContabilityLibrary.Rules.Setup.Common.SubLibrary.LicenseGetNumber(), node.LicenseGetNumber)
        ' The licence number has the form of four digits, a dash and four digits.
        Assert.Matches("^\d{4}-\d{4}$", node.LicenseGetNumber)
        ' With its form, the check shows the number and takes a key, which it refuses too.
        DataPLAN_SDK.Forms.Dialogs.Answers.Enqueue(DialogResult.OK)
        ' The queued OK answers the licence dialog so it does not wait for a user. The check still
        ' returns False.
        Assert.False(node.LicenseCheck(True))
    End Sub
End Class
