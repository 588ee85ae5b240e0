' Declares the COM connection-point interfaces through which a sink subscribes to an object's
' events: FindConnectionPoint looks one up by interface ID, and Advise registers a sink and hands
' back a cookie.
Imports System.Runtime.InteropServices

<ComVisible(False)> _
Public Structure CONNECTDATA
    Public pUnk As IntPtr
    Public cookie As Integer
End Structure

<Guid("B196B284-BAB4-101A-B69C-00AA00341D07"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
Public Interface IConnectionPointContainer
    Sub EnumConnectionPoints(<Out()> ByRef enumC As IEnumConnectionPoints)
    Sub FindConnectionPoint(<[In]()> ByRef riid As Guid, <Out()> ByRef cp As IConnectionPoint)
End Interface

<Guid("B196B286-BAB4-101A-B69C-00AA00341D07"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
Public Interface IConnectionPoint
    Sub GetConnectionInterface(<Out()> ByRef piid As Guid)
    Sub GetConnectionPointContainer(<Out()> ByRef cpc As IConnectionPointContainer)
    Sub Advise(<[In]()> ByVal sink As IntPtr, <Out()> ByRef cookie As Integer)
    ''' <summary>
    ''' Pass the cookie that Advise returned.
    ''' </summary>
    Sub Unadvise(<[In]()> ByVal cookie As Integer)
    Sub EnumConnections(<Out()> ByRef enumC As IEnumConnections)
End Interface
