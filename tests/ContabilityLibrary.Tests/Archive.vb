Imports System.Runtime.CompilerServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test starts as the host does: a new archive file, then the plug-in's start
''' (Common.Library), behind which the screens and rules are reached.
''' </summary>
Public MustInherit Class ArchiveTest
    Implements IDisposable

    Protected ReadOnly Library As ContabilityLibrary.Common.Library
    Private ReadOnly File As String = IO.Path.Combine(IO.Path.GetTempPath(), "contability-" & Guid.NewGuid().ToString("N") & ".db")

    Protected Sub New()
        DataPLAN_SDK.Rules.Setting.Common.StringConnection = "Data Source=" & File
        xPlanToolkit.Windows.Form.MessageBox.Dialog.Answers.Clear()
        DataPLAN_SDK.Forms.Dialogs.Answers.Clear()
        Library = New ContabilityLibrary.Common.Library()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            form.Dispose()
        Next
        IO.File.Delete(File)
    End Sub

    ''' <summary>Runs SQL on the archive, as a person would with sqlite3.</summary>
    Protected Sub Sql(ByVal text As String)
        Dim conn As New DataPLAN_SDK.Rules.DataAccess.CommandConnection(DataPLAN_SDK.Rules.Setting.Common.StringConnection)
        Dim cmd As IDbCommand = conn.Connection.CreateCommand()
        cmd.Transaction = conn.Transaction
        cmd.CommandText = text
        cmd.ExecuteNonQuery()
        conn.Transaction.Commit()
        conn.Connection.Close()
    End Sub

    Protected Function Query(ByVal text As String) As DataTable
        Dim conn As New DataPLAN_SDK.Rules.DataAccess.CommandConnection(DataPLAN_SDK.Rules.Setting.Common.StringConnection)
        Query = DataPLAN_SDK.Rules.DataAccess.cmdSelect(New DataTable, text, conn)
        conn.Transaction.Commit()
        conn.Connection.Close()
    End Function

    ''' <summary>Answers the next modal window of type T from inside its modal loop, once it shows.
    ''' A failed answer cancels the window, so that the test fails on its checks and does not wait.</summary>
    Protected Shared Sub WhenShown(Of T As Form)(ByVal answer As Action(Of T))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim shown As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If shown Is Nothing Then Exit Sub
                                   timer.Dispose()
                                   Try
                                       answer(shown)
                                   Catch
                                   Finally
                                       If shown.DialogResult = DialogResult.None Then shown.DialogResult = DialogResult.Cancel
                                   End Try
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Opens a screen as the host's menu does.</summary>
    Protected Function Open(ByVal type As ContabilityLibrary.Rules.Document.SubEntityType) As Form
        Open = Library.MenuItemClick(CInt(type).ToString())
        Open.Show()
        Application.DoEvents()
    End Function
End Class
