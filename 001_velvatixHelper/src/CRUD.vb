''' <summary>
''' Operation for clicking and checking
''' </summary>
''' <remarks></remarks>
Public Enum CRUD
    ''' <summary>
    ''' Values are 0 to 3 in declared order, so reordering changes them.
    ''' </summary>
    Create
    Amend
    Examine
    Delete
End Enum
