' Stand-in for the host SDK's settings: the archive the host keeps open and the casing of the
' text boxes.
Namespace DataPLAN_SDK.Rules.Setting
    Public Module Common
        ''' <summary>The host's archive; the host stand-in sets it from its command line.</summary>
        Public StringConnection As String
        Public CharacterCasing As System.Windows.Forms.CharacterCasing = Windows.Forms.CharacterCasing.Normal
    End Module
End Namespace
