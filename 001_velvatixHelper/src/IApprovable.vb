Imports velvatix.Data

''' <summary>
''' Interface for objects that can be approved
''' </summary>
''' <remarks></remarks>
Public Interface IApprovable

    ''' <summary>
    ''' Update info to datebase
    ''' </summary>
    ''' <param name="pNotes"></param>
    ''' <remarks></remarks>
    Sub Approve(ByVal pNotes As String)


    ''' <summary>
    ''' Reject the object
    ''' </summary>
    ''' <param name="pNotes"></param>
    ''' <remarks></remarks>
    Sub Reject(ByVal pNotes As String)

    ''' <summary>
    ''' Stop user editing info to prevent others' error inputting
    ''' </summary>
    Sub CheckBeforeEditing()


End Interface
