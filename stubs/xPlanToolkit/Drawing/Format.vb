' Stand-in for the toolkit's value format enumerations.
Namespace xPlanToolkit.Drawing
    ''' <summary>
    ''' Enumerations for value and number formats.
    ''' </summary>
    Public NotInheritable Class Format
        Public NotInheritable Class Common
            Public Enum Value
                Text = 0
                Numeric = 1
                [Date] = 2
            End Enum
            Public Enum Numeric
                Number = 0
                Euro = 1
            End Enum
        End Class
    End Class
End Namespace
