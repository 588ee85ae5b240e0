''' <summary>
''' Klicked Object für ListBoxen mit gleichzeitiger Anzeige von Beschreibung und Code
''' </summary>
''' <remarks></remarks>
Public Class KryptonListItem
    Private _code As String = String.Empty
    ''' <summary>
    ''' Shows the description and code together in list boxes.
    ''' </summary>
    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property
    Private _descriptn As String = String.Empty
    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property
    Public Sub New(ByVal descriptn As String, ByVal code As String)
        _code = code
        _descriptn = descriptn
    End Sub
    Public Overrides Function ToString() As String
        ' Display text, for example "Customer (CUST)".
        Return String.Format("{0} ({1})", _descriptn, _code)
    End Function
End Class
