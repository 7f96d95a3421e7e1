' Sets the entity identity that the Rules modules stamp onto payment rows and relationship
' results.
Namespace Rules.Setting
    Public Module Common

#Region "Variables"
        Friend EntityName As String = "ContabilityLibrary"
        Friend EntityDescription As String = "Gestione contabilità"
        Friend EntityDependance As String() = {"DocumentLibrary"}
#End Region


    End Module
End Namespace
