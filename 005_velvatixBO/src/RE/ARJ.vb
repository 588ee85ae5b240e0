Namespace RE
''' <summary>
''' A receivables journal to post, such as a contract's payment plan (CTRInfo.CreatePaymentPlan):
''' its lines, numbered in order.
''' </summary>
<Serializable()> _
Public Class ARJ
    Private ReadOnly _lines As New ARJLines

    Public ReadOnly Property Lines() As ARJLines
        Get
            Return _lines
        End Get
    End Property
End Class

''' <summary>The lines of a receivables journal.</summary>
<Serializable()> _
Public Class ARJLines
    Inherits List(Of ARJLine)

    ''' <summary>Adds a line made elsewhere (another journal's) as the journal's next line.</summary>
    Public Sub InsertExistedLine(ByVal line As ARJLine)
        line.JrnalLine = Count + 1
        Add(line)
    End Sub
End Class
End Namespace
