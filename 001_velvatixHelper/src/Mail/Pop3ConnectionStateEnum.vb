Imports System.Net.Mail

Namespace Mail
#Region " Status enumeration "

''' <summary>
''' Pop3 connection state
''' </summary>
Public Enum Pop3ConnectionStateEnum
    ''' <summary>Pop3 object is created</summary>
    None
    ''' <summary>Disconnected state (connection to server not established)</summary>
    Disconnected
    ''' <summary>Connected, but not authorized (Username nor Password were not sent to server yet)</summary>
    Authorization
    ''' <summary>Connected and authorized (Username and Password were accepted by server)</summary>
    Connected
    ''' <summary>Internally used state which force connection object to be completely deleted 
    '''  from memory by GarbageCollector.</summary>
    ''' <remarks>When object reaches this state, it doesn't respond to any call of its
    '''             methods or properties. It is quickly deleted from memroy by 
    '''             GarbageCollector.</remarks>
    Closed
End Enum
#End Region

#Region " EventHandler definition "

    ''' <summary>
    ''' Standard Trace Event
    ''' </summary>
    ''' <param name="TraceText">Trace text</param>
    Public Delegate Sub TraceHandler(ByVal TraceText As String)

    ''' <summary>
    ''' Standard Warning Event
    ''' </summary>
    ''' <param name="WarningText">Warning text</param>
    ''' <param name="Response">Respone to the warning</param>
    Public Delegate Sub WarningHandler(ByVal WarningText As String, ByVal Response As String)

#End Region

End Namespace
