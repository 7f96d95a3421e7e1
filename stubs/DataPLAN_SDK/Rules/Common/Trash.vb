' Stand-in for the host SDK's bin: the kinds of action written in the plug-ins' histories.
Namespace DataPLAN_SDK.Rules.Common
    Public Class Trash
        Public Enum ActionType As Integer
            Write = 1
            Modify = 2
            Trash = 3
            UnTrash = 4
        End Enum

        Public Shared Function GetActionTypeString(ByVal Type As Integer) As String
            Select Case Type
                Case ActionType.Write : Return "Inserimento"
                Case ActionType.Modify : Return "Modifica"
                Case ActionType.Trash : Return "Spostato nel cestino"
                Case ActionType.UnTrash : Return "Ripristinato dal cestino"
            End Select
            Return String.Empty
        End Function
    End Class
End Namespace
