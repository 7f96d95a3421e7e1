' Holds one module-wide Library reference shared by the setup rules code.
Namespace Rules.Setup
    Public Module Common
        Public SubLibrary As DataPLAN_SDK.Rules.Library
    End Module
End Namespace
