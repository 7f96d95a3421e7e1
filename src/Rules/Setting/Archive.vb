Namespace Rules.Setting
    ''' <summary>
    ''' The archive the plug-in works on: the host's, as the SDK keeps it.
    ''' </summary>
    Public Module Archive
        Friend ReadOnly Property StringConnection As String
            Get
                Return DataPLAN_SDK.Rules.Setting.Common.StringConnection
            End Get
        End Property
    End Module
End Namespace
