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

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function
End Class
End Namespace
