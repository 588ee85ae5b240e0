' Mirrors OLE DB types for interop: flag and status enums, the structures that describe columns,
' bindings and properties, and the IAccessor and IChapteredRowset interfaces. A DBBINDING array is
' passed to CreateAccessor to get an accessor handle, whose use is counted with AddRefAccessor and
' ReleaseAccessor. None of the structures declare a layout attribute, so their field order sets
' the native layout.
Imports System.Runtime.InteropServices

' Flags determine the backing store/type of an accessor and binding
Friend Enum DBACCESSORFLAGSENUM
    ''' <summary>
    ''' Each other member is a single bit, so flags combine with Or; for example, PASSBYREF Or
    ''' ROWDATA gives &amp;H3, and 0 means no flag is set.
    ''' </summary>
    DBACCESSOR_INVALID = 0
    DBACCESSOR_PASSBYREF = &H1
    DBACCESSOR_ROWDATA = &H2
    DBACCESSOR_PARAMETERDATA = &H4
    DBACCESSOR_OPTIMIZED = &H8
    DBACCESSOR_INHERITED = &H10
End Enum

Friend Structure DBBINDEXT
    Dim pExtension As IntPtr
    Dim ulExtension As Integer
End Structure

' Binding structure which is used to create and bind a column
<ComVisible(False)> _
Public Structure DBBINDING
    ''' <summary>
    ''' obValue, obLength and obStatus are byte offsets into the consumer's row buffer for the
    ''' value, its length and its status; part says which of them are bound.
    ''' </summary>
    Public iOrdinal As Integer
    Public obValue As Integer
    Public obLength As Integer
    Public obStatus As Integer
    Public typeInfo As IntPtr ' Not implemented
    Public pObject As IntPtr ' Not implemented
    Public pBindExt As IntPtr ' Not implemented
    Public part As Integer
    Public memOwner As Integer
    Public eParamIO As Integer
    Public cbMaxLen As Integer
    Public dwFlags As Integer
    Public wType As Short
    Public bPrecision As Byte
    Public bScale As Byte
End Structure

''' <summary>
''' These are single-bit flags for DBCOLUMNINFO.columnFlags; a writable, nullable column reads
''' &amp;H4 Or &amp;H20 = &amp;H24.
''' </summary>
Friend Enum DBCOLUMNFLAGSENUM
    DBCOLUMNFLAGS_ISBOOKMARK = &H1
    DBCOLUMNFLAGS_MAYDEFER = &H2
    DBCOLUMNFLAGS_WRITE = &H4
    DBCOLUMNFLAGS_WRITEUNKNOWN = &H8
    DBCOLUMNFLAGS_ISFIXEDLENGTH = &H10
    DBCOLUMNFLAGS_ISNULLABLE = &H20
    DBCOLUMNFLAGS_MAYBENULL = &H40
    DBCOLUMNFLAGS_ISLONG = &H80
    DBCOLUMNFLAGS_ISROWID = &H100
    DBCOLUMNFLAGS_ISROWVER = &H200
    DBCOLUMNFLAGS_CACHEDEFERRED = &H1000
    DBCOLUMNFLAGS_ISCHAPTER = &H2000
    DBCOLUMNFLAGS_SCALEISNEGATIVE = &H4000
    DBCOLUMNFLAGS_KEYCOLUMN = &H8000
End Enum

<ComVisible(False)> _
Public Structure DBCOLUMNINFO
    ''' <summary>
    ''' name is a raw pointer to the column name and is not marshaled, so it must be read through
    ''' Marshal.
    ''' </summary>
    Public name As IntPtr
    Public typeInfo As IntPtr 'not implemented
    Public columnOrdinal As Integer
    Public columnFlags As Integer
    Public columnSize As Integer
    Public columnType As Short
    Public precision As Byte
    Public scale As Byte
    Public columnId As DBID
End Structure

Friend Enum DBEVENTPHASEENUM
    DBEVENTPHASE_OKTODO = 0
    DBEVENTPHASE_ABOUTTODO = 1
    DBEVENTPHASE_SYNCHAFTER = 2
    DBEVENTPHASE_FAILEDTODO = 3
    DBEVENTPHASE_DIDEVENT = 4
End Enum

<ComVisible(False)> _
Public Structure DBID
    Public uGuid As UGUID
    Public dbkind As DBKINDENUM
    Public uName As UNAME
End Structure

Friend Structure DBOBJECT
    Dim flags As Integer
    Dim iid As Guid
End Structure

Friend Enum DBPOSITIONFLAGSENUM
    DBPOSITION_OK = 0
    DBPOSITION_NOROW = 1
    DBPOSITION_BOF = 2
    DBPOSITION_EOF = 3
End Enum

Friend Structure DBPROP
    Dim propertyId As Integer
    Dim options As Integer
    Dim status As Integer
    Dim colid As DBID
    Dim vValue As OLEVARIANT
End Structure

' Variable equivalent of DBPROPIDSET
Public Structure DBPROPIDSET
    ''' <summary>
    ''' rgPropertyIDs points to cPropertyIDs native property IDs, so the count must match what the
    ''' pointer holds.
    ''' </summary>
    Dim rgPropertyIDs As IntPtr 'pointer to array of DBPROPID
    Dim cPropertyIDs As Integer
    Dim guidPropertySet As Guid
End Structure

Friend Structure DBPROPSET
    Dim rgProperties As IntPtr
    Dim cProperties As Integer
    Dim guidPropertySet As Guid
End Structure

''' <summary>
''' Names beginning with S_ report success for the row and names beginning with E_ report a failure;
''' values 1 and 5 are not defined here.
''' </summary>
Friend Enum DBROWSTATUSENUM
    DBROWSTATUS_S_OK = 0
    DBROWSTATUS_S_MULTIPLECHANGES = 2
    DBROWSTATUS_S_PENDINGCHANGES = 3
    DBROWSTATUS_E_CANCELED = 4
    DBROWSTATUS_E_CANTRELEASE = 6
    DBROWSTATUS_E_CONCURRENCYVIOLATION = 7
    DBROWSTATUS_E_DELETED = 8
    DBROWSTATUS_E_PENDINGINSERT = 9
    DBROWSTATUS_E_NEWLYINSERTED = 10
    DBROWSTATUS_E_INTEGRITYVIOLATION = 11
    DBROWSTATUS_E_INVALID = 12
    DBROWSTATUS_E_MAXPENDCHANGESEXCEEDED = 13
    DBROWSTATUS_E_OBJECTOPEN = 14
    DBROWSTATUS_E_OUTOFMEMORY = 15
    DBROWSTATUS_E_PERMISSIONDENIED = 16
    DBROWSTATUS_E_LIMITREACHED = 17
    DBROWSTATUS_E_SCHEMAVIOLATION = 18
    DBROWSTATUS_E_FAIL = 19
End Enum

''' <summary>
''' Base types sit below &amp;H1000; VECTOR, ARRAY and BYREF are modifier bits Or'ed onto a base
''' type, so a by-reference wide string is &amp;H4000 Or &amp;H82 = &amp;H4082.
''' </summary>
Friend Enum DBTYPEENUM
    DBTYPE_EMPTY = &H0
    DBTYPE_NULL = &H1
    DBTYPE_I2 = &H2
    DBTYPE_I4 = &H3
    DBTYPE_R4 = &H4
    DBTYPE_R8 = &H5
    DBTYPE_CY = &H6
    DBTYPE_DATE = &H7
    DBTYPE_BSTR = &H8
    DBTYPE_IDISPATCH = &H9
    DBTYPE_ERROR = &HA
    DBTYPE_BOOL = &HB
    DBTYPE_VARIANT = &HC
    DBTYPE_IUNKNOWN = &HD
    DBTYPE_DECIMAL = &HE
    DBTYPE_I1 = &H10
    DBTYPE_UI1 = &H11
    DBTYPE_UI2 = &H12
    DBTYPE_UI4 = &H13
    DBTYPE_I8 = &H14
    DBTYPE_UI8 = &H15
    DBTYPE_FILETIME = &H40
    DBTYPE_GUID = &H48
    DBTYPE_BYTES = &H80
    DBTYPE_STR = &H81
    DBTYPE_WSTR = &H82
    DBTYPE_NUMERIC = &H83
    DBTYPE_DBDATE = &H85
    DBTYPE_DBTIME = &H86
    DBTYPE_DBTIMESTAMP = &H87
    DBTYPE_HCHAPTER = &H88
    DBTYPE_DBFILETIME = &H89
    DBTYPE_UDT = &H84
    DBTYPE_PROPVARIANT = &H8A
    DBTYPE_VARNUMERIC = &H8B
    DBTYPE_VECTOR = &H1000
    DBTYPE_ARRAY = &H2000
    DBTYPE_BYREF = &H4000
    DBTYPE_RESERVED = &H8000
End Enum

''' <summary>
''' rgColumns carries cColumns entries for the row hRow.
''' </summary>
Friend Delegate Sub FieldChangeDelegate(ByVal hRow As Integer, ByVal cColumns As Integer, ByVal rgColumns As Integer(), ByVal dbReason As Integer, ByVal eventPhase As Integer)

<Guid("0c733a8c-2a1c-11ce-ade5-00aa0044773d"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
Public Interface IAccessor
    Sub AddRefAccessor(<[In]()> ByVal hAccessor As Integer, <[In](), Out()> ByRef cRefCount As Integer)

    ''' <summary>
    ''' SizeParamIndex:=1 ties the bindings array length to cBindings, the second parameter.
    ''' hAccessor comes back for later calls, and pBindStatus is a raw pointer for one status per
    ''' binding.
    ''' </summary>
    Sub CreateAccessor(<[In]()> ByVal accessorFlags As Integer, <[In]()> ByVal cBindings As Integer, <MarshalAs(UnmanagedType.LPArray, SizeParamIndex:=1), [In]()> ByVal bindings() As DBBINDING, <[In]()> ByVal cbRowSize As Integer, <Out()> ByRef hAccessor As Integer, <[In]()> ByVal pBindStatus As IntPtr)

    ''' <summary>
    ''' rgBindings comes back as a raw pointer, so the caller reads cBindings DBBINDING structures
    ''' from it by hand.
    ''' </summary>
    Sub GetBindings(<[In]()> ByVal hAccessor As Integer, <Out()> ByRef accessorFlags As Integer, <[In](), Out()> ByRef cBindings As Integer, <Out()> ByRef rgBindings As IntPtr)

    ''' <summary>
    ''' Each AddRefAccessor must be balanced by a ReleaseAccessor; cRefCount returns the count after
    ''' the change.
    ''' </summary>
    Sub ReleaseAccessor(<[In]()> ByVal hAccessor As Integer, <[In](), Out()> ByRef cRefCount As Integer)
End Interface

<Guid("0c733a93-2a1c-11ce-ade5-00aa0044773d"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
Public Interface IChapteredRowset
    ''' <summary>
    ''' Chapter handles are counted the same way as accessors.
    ''' </summary>
    Sub AddRefChapter(<[In]()> ByVal hChapter As Integer, <Out()> ByRef cRefCount As Integer)

    Sub ReleaseChapter(<[In]()> ByVal hChapter As Integer, <Out()> ByRef cRefCount As Integer)
End Interface
