' Declares the COM data-format interface twice over one vtable. IDataFormat is the public form and
' passes buffers as raw IntPtr. IDataFormatInternal shares its GUID and method order but passes
' some buffers as SafeLocalAllocHandle and takes IRowsetInternal. A caller first calls GetBinding
' to get a DBBINDING, a buffer size and a cookie. That cookie then keys GetData, SetData, Convert
' and the raw calls, and ReleaseBinding ends its use.
Imports System.Runtime.InteropServices

#Region " IDataFormat Interface "
''' <summary>
''' InterfaceIsIUnknown means calls go by vtable slot and not by name, so the methods below must
''' keep their declaration order.
''' </summary>
<Guid("AF08B280-90F2-11D0-9484-00A0C91110ED"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
Public Interface IDataFormat
    ''' <summary>
    ''' columnInfo is ByRef with only [In], so the structure is passed by pointer but not copied
    ''' back; the callee fills binding, size and cookie.
    ''' </summary>
    Sub GetBinding(<[In]()> ByVal vtPropHint As VarEnum, <[In]()> ByVal rgfDataFormat As Integer, <[In]()> ByVal rowset As IRowset, <[In]()> ByRef columnInfo As DBCOLUMNINFO, <Out()> ByRef binding As DBBINDING, <Out()> ByRef size As Integer, <Out()> ByRef cookie As Integer)

    Sub GetData(<[In]()> ByVal cookie As Integer, <[In]()> ByVal from As IntPtr, <Out()> ByRef varTo As Object, <Out()> ByRef dbStatus As Integer, <[In](), MarshalAs(UnmanagedType.IDispatch)> ByVal pObject As Object)

    Sub SetData(<[In]()> ByVal cookie As Integer, <[In](), Out()> ByRef from As Object, <[In]()> ByVal pVarTo As IntPtr, <[In](), MarshalAs(UnmanagedType.IDispatch)> ByVal pObject As Object)

    ''' <summary>
    ''' Frees the buffer at pv that belongs to the binding named by cookie.
    ''' </summary>
    Sub ReleaseData(<[In]()> ByVal cookie As Integer, <[In]()> ByVal pv As IntPtr)

    Sub ReleaseBinding(<[In]()> ByVal cookie As Integer)

    Sub GetRawData(<[In]()> ByVal cookie As Integer, <[In]()> ByVal from As IntPtr, <Out()> ByRef varTo As Object, <Out()> ByRef dbStatus As Integer)

    Sub SetRawData(<[In]()> ByVal cookie As Integer, <[In]()> ByVal from As Object, <[In]()> ByVal pVarTo As IntPtr)

    Sub Clone(<Out()> ByRef newObject As IDataFormat)

    ' toString and ToValue use the default LCID to convert dates and numerics
    Sub Convert(<[In]()> ByVal cookie As Integer, <[In]()> ByVal from As Object, <Out()> ByRef varTo As Object)

    ' If the user wants to override the default, use setlcid
    Sub SetLcid(<[In]()> ByVal lcid As Integer)

    ''' <summary>
    ''' MarshalAs Bool reads fDefault as a four-byte Win32 BOOL, where any nonzero value becomes
    ''' True.
    ''' </summary>
    Sub [Default](<Out(), MarshalAs(UnmanagedType.Bool)> ByRef fDefault As Boolean)

    ' Can also get LCID if they need to get it.
    Sub GetLcid(<Out()> ByRef lcid As Integer)

    Sub SetSubFormatType(<[In]()> ByVal subFormatType As Integer)

    Sub GetSubFormatType(<Out()> ByRef subFormatType As Integer)
End Interface
#End Region

''' <summary>
''' It has the same GUID as IDataFormat, so each slot here must line up one for one with that
''' interface's methods.
''' </summary>
<InterfaceType(ComInterfaceType.InterfaceIsIUnknown), Guid("AF08B280-90F2-11D0-9484-00A0C91110ED")> _
Friend Interface IDataFormatInternal
    Sub GetBinding(<[In]()> ByVal vtPropHint As VarEnum, <[In]()> ByVal rgfDataFormat As Integer, <[In]()> ByVal rowset As IRowsetInternal, <[In]()> ByRef columnInfo As DBCOLUMNINFO, <Out()> ByRef binding As DBBINDING, <Out()> ByRef size As Integer, <Out()> ByRef cookie As Integer)

    ''' <summary>
    ''' A SafeHandle parameter is kept from being released while the call runs, which a bare IntPtr
    ''' is not.
    ''' </summary>
    Sub GetData(<[In]()> ByVal cookie As Integer, <[In]()> ByVal from As SafeLocalAllocHandle, <Out()> ByRef varTo As Object, <Out()> ByRef dbStatus As Integer, <[In](), MarshalAs(UnmanagedType.IDispatch)> ByVal pObject As Object)

    Sub SetData(<[In]()> ByVal cookie As Integer, <[In](), Out()> ByRef from As Object, <[In]()> ByVal pVarTo As SafeLocalAllocHandle, <[In](), MarshalAs(UnmanagedType.IDispatch)> ByVal pObject As Object)

    Sub ReleaseData(<[In]()> ByVal cookie As Integer, <[In]()> ByVal pv As SafeLocalAllocHandle)

    Sub ReleaseBinding(<[In]()> ByVal cookie As Integer)

    ''' <summary>
    ''' The raw calls still take IntPtr here, so their buffers get no SafeHandle protection.
    ''' </summary>
    Sub GetRawData(<[In]()> ByVal cookie As Integer, <[In]()> ByVal from As IntPtr, <Out()> ByRef varTo As Object, <Out()> ByRef dbStatus As Integer)

    Sub SetRawData(<[In]()> ByVal cookie As Integer, <[In]()> ByVal from As Object, <[In]()> ByVal pVarTo As IntPtr)

    Sub Clone(<Out()> ByRef newObject As IDataFormat)

    ' toString and ToValue use the default LCID to convert dates and numerics
    Sub Convert(<[In]()> ByVal cookie As Integer, <[In]()> ByVal from As Object, <Out()> ByRef varTo As Object)

    ' If the user wants to override the default, use setlcid
    Sub SetLcid(<[In]()> ByVal lcid As Integer)

    Sub [Default](<Out(), MarshalAs(UnmanagedType.Bool)> ByRef fDefault As Boolean)

    ' Can also get LCID if they need to get it.
    Sub GetLcid(<Out()> ByRef lcid As Integer)

    Sub SetSubFormatType(<[In]()> ByVal subFormatType As Integer)

    Sub GetSubFormatType(<Out()> ByRef subFormatType As Integer)
End Interface
