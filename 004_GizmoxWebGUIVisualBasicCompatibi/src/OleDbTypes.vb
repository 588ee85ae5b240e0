Imports System.Runtime.InteropServices

' The OLE DB declarations that IRowset.vb, DataFormat.vb and DBinding.vb name beside their own.

<Guid("0c733a7c-2a1c-11ce-ade5-00aa0044773d"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
Public Interface IRowset
End Interface

<Guid("0c733a7c-2a1c-11ce-ade5-00aa0044773d"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
Friend Interface IRowsetInternal
End Interface

' The dispatch interface of a data format object (StdFormat), as a binding carries it.
<InterfaceType(ComInterfaceType.InterfaceIsIDispatch)> _
Public Interface IDataFormatDisp
End Interface

' When a binding collection writes a changed control value back to its data source.
Public Enum UpdateMode
    vbUpdateWhenPropertyChanges = 0
    vbUsePropertyAttributes = 1
    vbUpdateWhenRowChanges = 2
End Enum

' How a DBID names a column: by GUID, by name, by property id, or a pair of them.
Public Enum DBKINDENUM
    DBKIND_GUID_NAME = 0
    DBKIND_GUID_PROPID = 1
    DBKIND_NAME = 2
    DBKIND_PGUID_NAME = 3
    DBKIND_PGUID_PROPID = 4
    DBKIND_PROPID = 5
    DBKIND_GUID = 6
End Enum

' The GUID part of a DBID (a GUID or a pointer to one).
<ComVisible(False)> _
Public Structure UGUID
    Public guid As Guid
End Structure

' The name part of a DBID (a pointer to a name, or a property id).
<ComVisible(False)> _
Public Structure UNAME
    Public name As IntPtr
End Structure

' A VARIANT as OLE DB lays it out in a property: its type, then the value.
<StructLayout(LayoutKind.Sequential)> _
Friend Structure OLEVARIANT
    Dim vt As Short
    Dim wReserved1 As Short
    Dim wReserved2 As Short
    Dim wReserved3 As Short
    Dim data1 As IntPtr
    Dim data2 As IntPtr
End Structure
