Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property CardCloseDay() As Integer
            Get
                Return CType(Me("CardCloseDay"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CardCloseDay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property CardPaymentBankDay() As Integer
            Get
                Return CType(Me("CardPaymentBankDay"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CardPaymentBankDay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property CashPreviousBalance() As Double
            Get
                Return CType(Me("CashPreviousBalance"), Double)
            End Get
            Set(ByVal value As Double)
                Me("CashPreviousBalance") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.ContabilityLibrary.My.MySettings
            Get
                Return Global.ContabilityLibrary.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
