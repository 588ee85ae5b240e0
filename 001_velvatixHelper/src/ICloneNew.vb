''' <summary>
''' Requires a single method, CloneByID, which takes an Id string and returns another ICloneNew.
''' </summary>
Public Interface ICloneNew
    Function CloneByID(ByVal Id As String) As ICloneNew
End Interface
