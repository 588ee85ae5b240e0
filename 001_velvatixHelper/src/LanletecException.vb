<Serializable()> _
Public Class LanletecException
    Inherits Exception

    Private _format As String = String.Empty
    Private _params() As Object = Nothing

    Public Sub New(ByVal format As String, ByVal ParamArray params() As Object)
        _format = format
        _params = params
    End Sub

    Public Overrides ReadOnly Property Message() As String
        Get
            Try
                ' Formatting runs on every read of Message, so a bad format or a placeholder with
                ' no argument lands in the catch.
                Return String.Format(_format, _params)
            Catch ex As Exception
                Return "Original msg without parameters: " & _format
            End Try
        End Get
    End Property
End Class
