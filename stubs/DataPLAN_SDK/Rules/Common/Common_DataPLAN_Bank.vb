' Stand-in for the host SDK's banks, kept in its host table Common_DataPLAN_Bank.
Namespace DataPLAN_SDK.Rules.Common
    Public Module Common_DataPLAN_Bank
        Public Class Common_DataPLAN_BankDataTable
            Inherits DataTable
            Public Sub New()
                TableName = "Common_DataPLAN_Bank"
                Columns.Add("Id", GetType(Integer))
                Columns.Add("NameComplete", GetType(String))
                Columns.Add("PreviousBalance", GetType(Double))
            End Sub
            Public ReadOnly Property NameCompleteColumn As DataColumn
                Get
                    Return Columns("NameComplete")
                End Get
            End Property
            Public ReadOnly Property PreviousBalanceColumn As DataColumn
                Get
                    Return Columns("PreviousBalance")
                End Get
            End Property
        End Class

        Public Function GetSingle(ByVal IdBank As Integer, Optional ByVal CommandConnection As DataAccess.CommandConnection = Nothing) As Common_DataPLAN_BankDataTable
            Return Host.Run(CommandConnection, Function(c) DataAccess.cmdSelect(New Common_DataPLAN_BankDataTable, "SELECT * FROM Common_DataPLAN_Bank WHERE Id=@p0", c, IdBank))
        End Function
    End Module
End Namespace
