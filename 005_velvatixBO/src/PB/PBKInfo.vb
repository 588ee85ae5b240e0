Imports Csla

Namespace PB
''' <summary>
''' A price book entry; its text (ToString) is the key that the price book screen (command PBK)
''' opens.
''' </summary>
<Serializable()> _
Public Class PBKInfo
    Inherits ReadOnlyBase(Of PBKInfo)

    Private _code As String = String.Empty

    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

    ''' <summary>
    ''' The price book entry of a sales order line: its item in the book named (the line's item
    ''' alone when no book is named), as "book:item".
    ''' </summary>
    Public Shared Function GetPriceBook(ByVal line As SO.SOD, ByVal book As String) As PBKInfo
        Dim item As New PBKInfo
        item._code = If(String.IsNullOrEmpty(book), line.ItemCode, book & ":" & line.ItemCode)
        Return item
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function
End Class
End Namespace
