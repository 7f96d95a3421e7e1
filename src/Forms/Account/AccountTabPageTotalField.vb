Namespace Forms.Account
''' <summary>
''' Summary tab of frmAccount: frmAccount fills table with a row per document type (its name and
''' total) and writes the year's totals into lblIN, lblOut, lblPayment and lblBalance.
''' </summary>
Public Class AccountTabPageTotalField

End Class
End Namespace
