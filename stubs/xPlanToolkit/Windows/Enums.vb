' Stand-in for the toolkit's shared enumerations.
Namespace xPlanToolkit.Windows
    Public NotInheritable Class Enums
        ' Same numbers as the SDK's Contability.Flow: In = 1, Out = 2.
        Public Enum Flow
            GainsBill = 1
            OutlayBill = 2
        End Enum
    End Class
End Namespace
