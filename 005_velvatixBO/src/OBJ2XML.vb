' Turns any object into an XElement, most likely for audit records. DoConvert picks a path by
' input type: Nothing gives an empty "Audit" element, IXML objects build their own XML, and
' DataTables go through DataTable2XML. Anything else is made into a list by GetIList, and
' GetColumns finds its column names. Each list item then becomes an "aud" element with one
' attribute per column, with values read by GetField. When there is exactly one item, that element
' is returned without the "Audit" wrapper.
Imports System.ComponentModel
Imports velvatix.Helper
Imports System.Xml.Linq
Imports System.Data

Public Class OBJ2XML
    Public Shared Function DoConvert(ByVal Obj As Object) As XElement

        Dim newXMLElm As New XElement("Audit")
        ' Adding an empty string gives the element content, so it writes as an open and close tag
        ' pair rather than self-closing.
        newXMLElm.Add("")
        Dim returnXml As XElement = newXMLElm

        If Obj Is Nothing Then Return returnXml

        If TypeOf Obj Is IXML Then Return CType(Obj, IXML).ToXMLRow
        If TypeOf Obj Is DataTable Then Return DataTable2XML(Obj)

        Dim source As IList = GetIList(Obj)
        Dim cols As List(Of String) = GetColumns(Obj)

        ' An empty list adds no children, so the bare "Audit" element is returned.
        For idx As Integer = 0 To source.Count - 1
            Dim returnElm As New XElement("aud")
            returnElm.Add("")
            For Each col As String In cols
                ' A column whose name is not a valid XML attribute name, or that fails in any
                ' other way, is skipped and the other columns are kept.
                Try
                    returnElm.SetAttributeValue(col, GetField(source(idx), col))
                Catch ex As Exception

                End Try
            Next
            returnXml.Add(returnElm)
            Continue For
        Next

        ' A single non-list object is wrapped by GetIList into a one-item list, so it comes back
        ' as one "aud" element, not nested in "Audit".
        If returnXml.Elements.Count = 1 Then Return returnXml.Elements.First

        Return returnXml

    End Function

#Region ":: Tools for reflection and all"
    ''' <summary>
    ''' IListSource is checked before IList, so a DataTable yields its DataView and not itself. Any
    ''' other object is wrapped as a one-item list.
    ''' </summary>
    Private Shared Function GetIList(ByVal source As Object) As IList

        If TypeOf source Is IListSource Then
            Return DirectCast(source, IListSource).GetList
        End If
        If TypeOf source Is IList Then
            Return DirectCast(source, IList)
        End If

        Dim returnArrayList As New ArrayList
        returnArrayList.Add(source)
        Return returnArrayList

    End Function
    Private Shared Function DataTable2XML(ByVal dt As DataTable) As XElement
        ' The dictionary maps each attribute name to a column index; DataRow2XML reads row values
        ' by that index.
        Dim theCols As Dictionary(Of String, Integer) = dt.MyColumnHeaders
        Dim returnXML As New XElement("t")
        returnXML.Add(From dr As DataRow In dt.Rows Select DataRow2XML(dr, theCols))
        Return returnXML
    End Function
    Private Shared Function DataRow2XML(ByVal dr As DataRow, ByVal cols As Dictionary(Of String, Integer)) As XElement
        Dim returnXML As New XElement("row")
        returnXML.Add("")
        For Each field As KeyValuePair(Of String, Integer) In cols
            returnXML.SetAttributeValue(field.Key, DNz(dr(field.Value), String.Empty))
        Next
        Return returnXML
    End Function
    ''' <summary>
    ''' Columns must match the items GetIList will produce, so an IListSource is unwrapped here in
    ''' the same way.
    ''' </summary>
    Private Shared Function GetColumns(ByVal source As Object) As List(Of String)

        Dim ls As IListSource = TryCast(source, IListSource)
        Dim dso As Object = If(ls IsNot Nothing, ls.GetList(), source)
        Dim ds As DataView = TryCast(dso, DataView)
        Dim theType As Type
        Dim find As IEnumerable

        ' For a DataView, the columns are the underlying table's column names, in table order.
        If ds IsNot Nothing Then Return ScanDataView(dso)

        find = TryCast(dso, IEnumerable)

        If find IsNot Nothing Then
            ' For a collection, the column names are the readable properties of its item type,
            ' found through Csla, not of the collection type itself.
            theType = Csla.Utilities.GetChildItemType(dso.GetType)
            Return ScanObject(theType)
        Else
            Return ScanObject(dso.GetType)
        End If

    End Function
    Private Shared Function ScanDataView(ByVal ds As DataView) As List(Of String)
        Dim returnList As New List(Of String)
        For f As Integer = 0 To ds.Table.Columns.Count - 1
            returnList.Add(ds.Table.Columns(f).ColumnName)
        Next
        Return returnList
    End Function
    Private Shared Function ScanObject(ByVal sourceType As Type) As List(Of String)
        Dim returnList As New List(Of String)
        Dim properies() As System.Reflection.PropertyInfo = sourceType.GetProperties
        ' UBound of an empty property array is -1, so a type with no public properties yields an
        ' empty column list.
        If UBound(properies) >= 0 Then
            For index As Integer = 0 To UBound(properies)
                If properies(index).CanRead Then returnList.Add(properies(index).Name)
            Next
        End If

        Return returnList
    End Function
    ''' <summary>
    ''' The value is always returned as a string. Missing, unreadable or failing properties all give
    ''' String.Empty, never Nothing.
    ''' </summary>
    Private Shared Function GetField(ByVal obj As Object, ByVal fieldName As String) As String
        Dim returnValue As String
        Dim drv As DataRowView = TryCast(obj, DataRowView)
        If drv IsNot Nothing Then
            returnValue = drv(fieldName).ToString
        ElseIf TypeOf obj Is ValueType AndAlso obj.GetType.IsPrimitive Then
            returnValue = obj.ToString
        Else
            Dim objString As String = TryCast(obj, String)
            If objString IsNot Nothing Then
                returnValue = obj.ToString
            Else
                Try
                    Dim objType As Type = obj.GetType
                    Dim employeeIdProperty As System.Reflection.PropertyInfo = objType.GetProperty(fieldName)
                    If employeeIdProperty Is Nothing OrElse Not employeeIdProperty.CanRead Then
                        returnValue = String.Empty
                    Else
                        ' A property returning Nothing makes ToString throw, and the catch below
                        ' turns that into String.Empty.
                        returnValue = employeeIdProperty.GetValue(obj, Nothing).ToString
                    End If
                Catch ex As Exception
                    returnValue = String.Empty
                End Try
            End If
        End If
        Return returnValue
    End Function


#End Region
End Class
Namespace Apps
    Public Enum ResType
        Image = 0
        Icon = 1
        Xml = 2
        Template = 3
        Layout = 4
        Image16 = 5
        Image32 = 6
        Image64 = 7
        Image128 = 8
        Image256 = 9
        Shape = 10
    End Enum
End Namespace
''' <summary>
''' Sum is 2 and Average is 3, so the stored numbers do not follow the order of declaration.
''' </summary>
Public Enum AggregateFunction
    None = 0
    Count = 1
    Average = 3
    Sum = 2
    Min = 4
    Max = 5
End Enum
Public Interface IDocLink
    Function Get_DOL_Reference() As String
    Function Get_TransType() As String
End Interface
Public Interface IQueryWorkSheet

    Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object
    Function IsolatedFileName() As String
    Sub UnlockAll()
    Function ExtendedDescriptn() As String
    Function IconName() As String
    Function myFullName() As String
    Function myCommands() As String()
    Function CommandOf(ByVal shortcut As String) As String
End Interface
Public Interface INavigatorItem
    ReadOnly Property Code() As String
    ReadOnly Property Description() As String
    ReadOnly Property Group() As String
    ReadOnly Property GroupName() As String
    ReadOnly Property DAG() As String
    Property URLCommand() As String
End Interface
Public Interface IGalleryItem
    Function GetItemId() As String
    Property GroupId() As String
    Property Description() As String
    Property Caption() As String
End Interface

Public Interface ILockable
    Function isLocked() As Boolean
    Function isLockedBy() As String
    Function LockingMessage() As String
    Function isLockedsomeWhereInFamily() As Boolean
    Function LockMe() As Boolean
    Function LockMyFamily() As Boolean
End Interface
