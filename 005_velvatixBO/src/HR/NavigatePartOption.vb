Imports System.Runtime.CompilerServices

Namespace HR
''' <summary>How a screen opened from another one starts.</summary>
Public Enum NavigatePartOption
    ''' <summary>Creates a new record and fills it from what the calling screen hands over.</summary>
    Create_and_Fill
End Enum

Public Module NavigatePartOptionExtensions

    ''' <summary>The command text of the option, as the host's LaunchCmd receives it.</summary>
    <Extension()> _
    Public Function NaviAction(ByVal partOption As NavigatePartOption) As String
        Return [Enum].GetName(GetType(NavigatePartOption), partOption)
    End Function

End Module
End Namespace
