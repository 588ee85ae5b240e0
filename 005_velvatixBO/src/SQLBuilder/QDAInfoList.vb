Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace SQLBuilder
''' <summary>A query schema as the pickers list it, with the text of its fields and sources.</summary>
<Serializable()> _
Public Class QDAInfo
    Inherits ReadOnlyBase(Of QDAInfo)
    Implements IInfo

    Private _schemaId As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _lookUp As String = String.Empty
    Private _schemaStatus As String = String.Empty
    Private _defaultConn As String = String.Empty
    Private _dag As String = String.Empty
    Private _fieldText As String = String.Empty
    Private _fromText As String = String.Empty

    Public ReadOnly Property SchemaId() As String
        Get
            Return _schemaId
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property SchemaStatus() As Boolean
        Get
            Return _schemaStatus = "Y"
        End Get
    End Property

    Public ReadOnly Property DefaultConn() As String
        Get
            Return _defaultConn
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property FieldText() As String
        Get
            Return _fieldText
        End Get
    End Property

    Public ReadOnly Property FromText() As String
        Get
            Return _fromText
        End Get
    End Property

#Region " IInfo "
    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _schemaId
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookUp
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Function Key() As String Implements IInfo.Key
        Return _schemaId
    End Function

    Private ReadOnly Property Group As String Implements IInfo.Group
        Get
            Return String.Empty
        End Get
    End Property

    Private ReadOnly Property GroupName As String Implements IInfo.GroupName
        Get
            Return String.Empty
        End Get
    End Property

    Private Property URLCommand As String Implements IInfo.URLCommand

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        QDAInfoList.InvalidateCache()
    End Sub
#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _schemaId
    End Function

    Private Sub New()
    End Sub

    Friend Sub New(ByVal dr As SafeDataReader)
        _schemaId = dr.GetString("SCHEMA_ID").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _lookUp = dr.GetString("LOOKUP").TrimEnd()
        _schemaStatus = dr.GetString("SCHEMA_STATUS").TrimEnd()
        _defaultConn = dr.GetString("DEFAULT_CONN").TrimEnd()
        _dag = dr.GetString("DAG").TrimEnd()
        _fieldText = dr.GetString("FIELD_TEXT")
        _fromText = dr.GetString("FROM_TEXT")
    End Sub
End Class

''' <summary>The query schemas of the current entity, cached until one is saved or deleted.</summary>
<Serializable()> _
Public Class QDAInfoList
    Inherits ReadOnlyListBase(Of QDAInfoList, QDAInfo)

    Private Shared _list As QDAInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetQDAInfoList() As QDAInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of QDAInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    ''' <summary>Drops this list and the list of query sources built on it.</summary>
    Public Shared Sub InvalidateCache()
        _list = Nothing
        TableInfoList.InvalidateCache()
    End Sub

    ''' <summary>Keys match without regard to case.</summary>
    Public Shared Function ContainsCode(ByVal pSchemaId As String, Optional ByRef RetInfo As QDAInfo = Nothing) As Boolean
        For Each info As QDAInfo In GetQDAInfoList()
            If String.Equals(info.SchemaId, If(pSchemaId, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>The schemas as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of QDAInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetQDAInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_QDA WHERE DTB = @DTB ORDER BY SCHEMA_ID"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(New QDAInfo(dr))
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
