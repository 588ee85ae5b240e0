Namespace RE
''' <summary>
''' A line of a receivables journal: a debit (D_C "D") or credit of a client, in the base currency
''' (SAmount) and the transaction's (SOtherAmt, ConvCode at ConvRate), for a contract's property.
''' </summary>
<Serializable()> _
Public Class ARJLine
    Public Property JrnalLine As Integer
    Public Property Treference As String = String.Empty
    Public Property Period As String = String.Empty
    Public Property TransDate As Date
    Public Property DueDate As Date
    Public Property Descriptn As String = String.Empty
    Public Property D_C As String = String.Empty
    Public Property SAmount As Decimal
    Public Property SOtherAmt As Decimal
    Public Property ConvCode As String = String.Empty
    Public Property ConvRate As Decimal
    Public Property PropertyId As String = String.Empty
    Public Property ContractId As String = String.Empty
    Public Property ClientId As String = String.Empty
End Class
End Namespace
