''' <summary>
''' Holds twelve shared string constants, each equal to its own name, so code that raises or tests
''' these conditions compares against one spelling instead of repeating the literal.
''' </summary>
Public Class Exc

    Public Const DATENOTOPEN As String = "DATENOTOPEN"
    Public Const GPCREDITORACCONLY As String = "GPCREDITORACCONLY"
    Public Const GPDEBTORACCONLY As String = "GPDEBTORACCONLY"
    Public Const GPERROR As String = "GPERROR"
    Public Const GPNEWLINENOTALLOWED As String = "GPNEWLINENOTALLOWED" 'create new gp by gui is not allowed
    Public Const INVALID As String = "INVALID"
    Public Const JISNOTBALANCEBYPERIOD As String = "JISNOTBALANCEBYPERIOD"
    Public Const NOACCESS As String = "NOACCESS"
    Public Const NOADDING As String = "NOADDING"
    Public Const NODELETING As String = "NODELETING"
    Public Const NOEDITING As String = "NOEDITING"
    Public Const NO_RUNNING As String = "NO_RUNNING"

End Class
