Namespace DM
    ''' <summary>
    ''' a container class to hold and pass parameters
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()>
    Public Class DQ_ParamsBag
        ''' <summary>
        ''' Fields start as empty strings, so an unset bag carries no Nothing.
        ''' </summary>
        Public Reference As String = String.Empty
        Public TransType As String = String.Empty
    End Class
End Namespace
