Namespace Forms.Payment
''' <summary>
''' Search dialog of frmPayment: the same date from, date to and flow of a Contability.SearchFilter
''' as frmContability's.
''' </summary>
Public Class frmPayment_SearchFilter
    Inherits Forms.Contability.frmContability_SearchFilter

    Public Sub New(ByVal filter As DataPLAN_SDK.Rules.Common.Contability.SearchFilter)
        MyBase.New(filter)
    End Sub
End Class
End Namespace
