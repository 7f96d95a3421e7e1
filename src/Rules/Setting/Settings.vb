Namespace Rules.Setting
    ''' <summary>
    ''' The plug-in's own settings (user scope), read and saved through My.Settings.
    ''' </summary>
    Public Module Settings
        ''' <summary>Day of the month on which the credit card closes.</summary>
        Friend Property CardCloseDay As Integer
            Get
                Return My.Settings.CardCloseDay
            End Get
            Set(ByVal value As Integer)
                My.Settings.CardCloseDay = value
                My.Settings.Save()
            End Set
        End Property

        ''' <summary>Day of the month on which the bank pays the card's closing.</summary>
        Friend Property CardPaymentBankDay As Integer
            Get
                Return My.Settings.CardPaymentBankDay
            End Get
            Set(ByVal value As Integer)
                My.Settings.CardPaymentBankDay = value
                My.Settings.Save()
            End Set
        End Property

        ''' <summary>The opening cash.</summary>
        Friend Property CashPreviousBalance As Double
            Get
                Return My.Settings.CashPreviousBalance
            End Get
            Set(ByVal value As Double)
                My.Settings.CashPreviousBalance = value
                My.Settings.Save()
            End Set
        End Property
    End Module
End Namespace
