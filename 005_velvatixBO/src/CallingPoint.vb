Imports velvatix.Helper

''' <summary>
''' The points of a screen's work at which a user command (CMD) runs by itself: a command's
''' CallingPoint holds one or more of these names, and the screens test it with Contains.
''' </summary>
Public Module CallingPoint

    Private ReadOnly _points As String() = {"Creating", "Created", "Edit", "Complete", "Deleting", "Deleted", "BeforePosting", "AfterPosting"}

    ''' <summary>
    ''' The calling points as a link source for the command screen, each described by its
    ''' resource string.
    ''' </summary>
    Public Function GetCallingPoints() As List(Of SimpleInfo)
        Return (From p In _points Select New SimpleInfo With {._Code = p, ._LookUp = p, ._Description = SatResourceProxy.ResStr(p)}).ToList
    End Function

End Module
