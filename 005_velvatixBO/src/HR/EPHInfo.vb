Imports System.Reflection
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of EPHInfoList: one of the event processors.
''' </summary>
<Serializable()> _
Public Class EPHInfo
    Inherits ReadOnlyBase(Of EPHInfo)
    Implements IComparable

    Friend _ephCode As String = String.Empty
    Friend _ephSub As String = String.Empty
    Friend _ephId As Integer
    Friend _descriptn As String = String.Empty
    Friend _eventType As String = String.Empty
    Friend _targetObj As String = String.Empty
    Friend _autoKey As String = String.Empty
    Friend _editMode As String = String.Empty
    Friend _dag As String = String.Empty
    Friend _suspend As String = String.Empty

    Public ReadOnly Property EphCode() As String
        Get
            Return _ephCode
        End Get
    End Property

    Public ReadOnly Property EphSub() As String
        Get
            Return _ephSub
        End Get
    End Property

    Public ReadOnly Property EphId() As Integer
        Get
            Return _ephId
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property EventType() As String
        Get
            Return _eventType
        End Get
    End Property

    Public ReadOnly Property TargetObj() As String
        Get
            Return _targetObj
        End Get
    End Property

    Public ReadOnly Property AutoKey() As String
        Get
            Return _autoKey
        End Get
    End Property

    Public ReadOnly Property EditMode() As String
        Get
            Return _editMode
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    ''' <summary>
    ''' The target's values for one event: a table named after the target class with one row, a column
    ''' for each line of the processor (its Target), filled from the event's property that the line
    ''' names as Source; a Source that names no property of the event is a fixed value.
    ''' </summary>
    Public Function Transform(ByVal source As EEVInfo) As DataTable
        Dim table As New DataTable(_targetObj.Leaf)
        Dim values As New List(Of Object)
        For Each line As EPDInfo In EPDInfoList.GetEPDInfoListByEph(_ephId)
            If table.Columns.Contains(line.Target) Then Continue For
            table.Columns.Add(line.Target, GetType(Object))
            Dim prop As PropertyInfo = GetType(EEVInfo).GetProperty(line.Source, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            values.Add(If(prop IsNot Nothing, prop.GetValue(source, Nothing), line.Source.Trim("'"c, """"c)))
        Next
        table.Rows.Add(values.ToArray)
        Return table
    End Function

    ''' <summary>
    ''' Makes and saves the target object of one event and gives it back. The target class (TargetObj,
    ''' a class of velvatix.BO) is made by its New method with the value of the AutoKey column when the
    ''' processor names one, else by its Blank method; every other column sets the property of its name.
    ''' </summary>
    Public Function Process(ByVal source As EEVInfo) As Object
        Dim row As DataRow = Transform(source).Rows(0)
        Dim targetType As Type = BOFactory.GetBOType(_targetObj)
        If targetType Is Nothing Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("TargetObj"), _targetObj)
        End If
        Dim flags As BindingFlags = BindingFlags.Public Or BindingFlags.Static Or BindingFlags.InvokeMethod
        Dim target As Object
        If _autoKey.Length > 0 AndAlso row.Table.Columns.Contains(_autoKey) Then
            target = targetType.InvokeMember("New" & targetType.Name, flags, Nothing, Nothing, {row(_autoKey)})
        Else
            target = targetType.InvokeMember("Blank" & targetType.Name, flags, Nothing, Nothing, Nothing)
        End If
        For Each column As DataColumn In row.Table.Columns
            If Not column.ColumnName.Equals(_autoKey, StringComparison.OrdinalIgnoreCase) Then
                CallByName(target, column.ColumnName, CallType.Let, row(column))
            End If
        Next
        Return CallByName(target, "Save", CallType.Method)
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _ephCode, _ephSub)
    End Function

    Private Sub New()
    End Sub

    Friend Shared Function EmptyEPHInfo() As EPHInfo
        Return New EPHInfo
    End Function

    Friend Shared Function GetEPHInfo(ByVal dr As Csla.Data.SafeDataReader) As EPHInfo
        Dim item As New EPHInfo
        With item
            ._ephCode = dr.GetString("EPH_CODE").Trim
            ._ephSub = dr.GetString("EPH_SUB").Trim
            ._ephId = dr.GetInt32("EPH_ID")
            ._descriptn = dr.GetString("DESCRIPTN").Trim
            ._eventType = dr.GetString("EVENT_TYPE").Trim
            ._targetObj = dr.GetString("TARGET_OBJ").Trim
            ._autoKey = dr.GetString("AUTO_KEY").Trim
            ._editMode = dr.GetString("EDIT_MODE").Trim
            ._dag = dr.GetString("DAG").Trim
            ._suspend = dr.GetString("SUSPEND").Trim
        End With
        Return item
    End Function

    ''' <summary>
    ''' Orders the entries by key as text (ToString), as a screen's Next and Previous walk its list:
    ''' 1 where this entry comes after the key given.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Return Math.Sign(String.Compare(ToString, Convert.ToString(obj)))
    End Function

End Class
End Namespace
