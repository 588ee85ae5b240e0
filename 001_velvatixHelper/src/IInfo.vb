''' <summary>
''' Members are read-only; only InvalidateCache changes state, by dropping the shared cached list.
''' </summary>
Public Interface IInfo
    ''' <summary>
    ''' Get Code for unique search
    ''' </summary>
    ''' <value></value>
    ''' <returns>Return Code value</returns>
    ''' <remarks></remarks>
    ReadOnly Property Code() As String

    ''' <summary>
    ''' Get LookUp for CSLA LookUp 
    ''' </summary>
    ''' <value></value>
    ''' <returns>Return LookUp value</returns>
    ''' <remarks></remarks>
    ReadOnly Property LookUp() As String

    ''' <summary>
    ''' Get Description for tooltip
    ''' </summary>
    ''' <value></value>
    ''' <returns> Return Description</returns>
    ''' <remarks></remarks>
    ReadOnly Property Description() As String

    ''' <summary>
    ''' Invalidate Global list cache
    ''' </summary>
    ''' <remarks></remarks>
    Sub InvalidateCache()

    ''' <summary>
    ''' Key for lookups and caches.
    ''' </summary>
    Function Key() As String

    ''' <summary>
    ''' Code and name of the group the item belongs to.
    ''' </summary>
    ReadOnly Property Group() As String
    ReadOnly Property GroupName() As String

    ''' <summary>
    ''' Command (velvatixCmdArgs text) that opens the item.
    ''' </summary>
    Property URLCommand() As String

End Interface
