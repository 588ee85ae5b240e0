Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports System.Text.RegularExpressions

Namespace SQLBuilder
''' <summary>
''' A saved query: a velvatix_RFMSC row of the current entity with table code QD, whose
''' KEY_FIELDS is the query id and PSM_DATA its SQL text. This holds what
''' the business objects use; the query designer adds its fields and filters. The SQL text may
''' name parameters (@P1); Parameters holds their values for Extract.
''' </summary>
<Serializable()> _
Public Class QD
    Inherits QueryDefinition

    Friend Const VELVATIX_TB As String = "QD"
    Private _DTB As String = String.Empty
    Private _qdId As String = String.Empty
    Private _sqlText As String = String.Empty
    Private _parameters As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Overrides ReadOnly Property QdId() As String
        Get
            Return _qdId
        End Get
    End Property

    Public ReadOnly Property SQLText() As String
        Get
            Return _sqlText
        End Get
    End Property

    ''' <summary>
    ''' The values of the parameters the SQL text names, by name without the @.
    ''' </summary>
    Public ReadOnly Property Parameters() As Dictionary(Of String, String)
        Get
            Return _parameters
        End Get
    End Property

    ''' <summary>
    ''' This query has no filters, so none holds a context variable and its result may be cached.
    ''' </summary>
    Public ReadOnly Property HavingContextVariableInFilters() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _qdId
    End Function

    Private Sub New()
        _DTB = velvatixContext.CurrentBECode
    End Sub

    Public Shared Function Exists(ByVal ID As String) As Boolean
        Return QDInfoList.ContainsCode(ID)
    End Function

    ''' <summary>
    ''' When no row matches, the object comes back new with only the id set.
    ''' </summary>
    Public Shared Function GetQD(ByVal ID As String) As QD
        Return DataPortal.Fetch(Of QD)(New Criteria(ID))
    End Function

    ''' <summary>
    ''' Runs the query on the given connection (empty: the application's database); the table is
    ''' named tableName, or the query id when that is empty.
    ''' </summary>
    Public Function Extract(ByVal connection As String, ByVal tableName As String) As DataTable
        Dim table As New DataTable(If(String.IsNullOrEmpty(tableName), _qdId, tableName))
        Using cn As ConnectionManager = If(String.IsNullOrEmpty(connection), ConnectionManager.GetManager(), ConnectionManager.GetManager(connection))
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = _sqlText
                For Each p As KeyValuePair(Of String, String) In _parameters
                    If Regex.IsMatch(_sqlText, "@" & Regex.Escape(p.Key) & "\b", RegexOptions.IgnoreCase) Then cm.Parameters.AddWithValue("@" & p.Key, p.Value)
                Next
                Using dr As SqlDataReader = cm.ExecuteReader()
                    table.Load(dr)
                End Using
            End Using
        End Using
        Return table
    End Function

    <Serializable()> _
    Private Class Criteria
        Public _qdId As String = String.Empty
        Public Sub New(ByVal pQdId As String)
            _qdId = pQdId
        End Sub
    End Class

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _qdId = If(criteria._qdId, String.Empty).Trim
        Using cn As ConnectionManager = ConnectionManager.GetManager()
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", _qdId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then
                        _sqlText = dr.GetString("PSM_DATA").Trim
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub
End Class

''' <summary>
''' Read-only copy of one saved query, an item of QDInfoList.
''' </summary>
<Serializable()> _
Public Class QDinfo
    Inherits ReadOnlyBase(Of QDinfo)

    Private _qdId As String = String.Empty

    Public ReadOnly Property QdId() As String
        Get
            Return _qdId
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _qdId
    End Function

    Friend Shared Function GetQDinfo(ByVal dr As SafeDataReader) As QDinfo
        Return New QDinfo() With {._qdId = dr.GetString("KEY_FIELDS").Trim}
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub
End Class

''' <summary>
''' The saved queries of the current entity, cached until InvalidateCache or an entity change.
''' </summary>
<Serializable()> _
Public Class QDInfoList
    Inherits ReadOnlyListBase(Of QDInfoList, QDinfo)

    Private Shared _list As QDInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetQDInfoList() As QDInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of QDInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function ContainsCode(ByVal pQdId As String, Optional ByRef RetInfo As QDinfo = Nothing) As Boolean
        For Each info As QDinfo In GetQDInfoList()
            If info.QdId.Equals(If(pQdId, String.Empty).Trim) Then
                RetInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Validation rule: an empty value passes; any other must be a saved query.
    ''' </summary>
    Public Shared Function ContainsCodeOrEmpty(ByVal Target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim value As String = CStr(CallByName(Target, e.PropertyName, CallType.Get))
        If String.IsNullOrEmpty(value) OrElse ContainsCode(value) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("QD"), value)
        Return False
    End Function

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager()
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandType = CommandType.Text
                    cm.CommandText = "SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB"
                    cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                    cm.Parameters.AddWithValue("@VELVATIX_TB", QD.VELVATIX_TB)
                    Using dr As New SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            Add(QDinfo.GetQDinfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub
End Class
End Namespace
