Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace SQLBuilder
''' <summary>Read-only copy of one saved query, an item of QDInfoList.</summary>
<Serializable()> _
Public Class QDinfo
    Inherits ReadOnlyBase(Of QDinfo)

    Private _qdId As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _owner As String = String.Empty
    Private _share As Boolean
    Private _dag As String = String.Empty
    Private _originalQdId As String = String.Empty
    Private _defaultRdCode As String = String.Empty
    Private _anal As String() = Enumerable.Repeat(String.Empty, 9).ToArray

    Public ReadOnly Property QdId() As String
        Get
            Return _qdId
        End Get
    End Property

    Public ReadOnly Property Code() As String
        Get
            Return _qdId
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Owner() As String
        Get
            Return _owner
        End Get
    End Property

    Public ReadOnly Property Share() As Boolean
        Get
            Return _share
        End Get
    End Property

    Public ReadOnly Property DAG() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property DefaultRdCode() As String
        Get
            Return _defaultRdCode
        End Get
    End Property

    ''' <summary>The query's source (QD.AnalQ0).</summary>
    Public ReadOnly Property QuerySource() As String
        Get
            Return _anal(0)
        End Get
    End Property

    Public ReadOnly Property AnalQ1() As String
        Get
            Return _anal(1)
        End Get
    End Property

    Public ReadOnly Property AnalQ2() As String
        Get
            Return _anal(2)
        End Get
    End Property

    Public ReadOnly Property AnalQ3() As String
        Get
            Return _anal(3)
        End Get
    End Property

    Public ReadOnly Property AnalQ4() As String
        Get
            Return _anal(4)
        End Get
    End Property

    Public ReadOnly Property AnalQ5() As String
        Get
            Return _anal(5)
        End Get
    End Property

    Public ReadOnly Property AnalQ6() As String
        Get
            Return _anal(6)
        End Get
    End Property

    Public ReadOnly Property AnalQ7() As String
        Get
            Return _anal(7)
        End Get
    End Property

    Public ReadOnly Property AnalQ8() As String
        Get
            Return _anal(8)
        End Get
    End Property

    ''' <summary>A query a user saved from a screen's query (QD.SaveQD_As_SYSTM).</summary>
    Friend ReadOnly Property IsUserQuery() As Boolean
        Get
            Return _originalQdId.Length > 0
        End Get
    End Property

    ''' <summary>Shares the saved query with the other users, or stops sharing it.</summary>
    Public Sub MarkingShared(ByVal value As Boolean)
        Dim item As QD = QD.GetQD(_qdId)
        If item.IsNew OrElse item.Share = value Then Exit Sub
        item.Share = value
        item.Save()
        _share = value
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _qdId
    End Function

    ''' <summary>PSM_DATA is the query's XML, or the SQL text of a query written in SQL alone.</summary>
    Friend Shared Function GetQDinfo(ByVal dr As SafeDataReader) As QDinfo
        Dim item As New QDinfo With {._qdId = dr.GetString("KEY_FIELDS").Trim, ._defaultRdCode = dr.GetString("LOOKUP").Trim}
        Dim data As String = dr.GetString("PSM_DATA").Trim
        If data.StartsWith("<QD", StringComparison.Ordinal) Then
            Dim e As XElement = XElement.Parse(data)
            item._descriptn = If(e.@desc, String.Empty)
            item._owner = If(e.@owner, String.Empty)
            item._share = e.@share = "Y"
            item._dag = If(e.@dag, String.Empty)
            item._originalQdId = If(e.@original, String.Empty)
            For i As Integer = 0 To 8
                item._anal(i) = If(e.Attribute("q" & i)?.Value, String.Empty)
            Next
        End If
        Return item
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub
End Class

''' <summary>A list of saved queries a screen shows.</summary>
<Serializable()> _
Public Class QDInfos
    Inherits List(Of QDinfo)
End Class

''' <summary>The saved queries of the current entity, cached until InvalidateCache or an entity change.</summary>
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

    ''' <summary>The queries users saved from the screens' queries that the current user owns or that are shared.</summary>
    Public Shared Function GetQDInfoList_Users() As QDInfos
        Dim result As New QDInfos
        result.AddRange(From info In GetQDInfoList() Where info.IsUserQuery AndAlso (info.Share OrElse info.Owner = velvatixContext.CurrentUserCode))
        Return result
    End Function

    Public Shared Function ContainsCode(ByVal pQdId As String, Optional ByRef RetInfo As QDinfo = Nothing) As Boolean
        For Each info As QDinfo In GetQDInfoList()
            If info.QdId.Equals(If(pQdId, String.Empty).Trim) Then
                RetInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>Validation rule: an empty value passes; any other must be a saved query.</summary>
    Public Shared Function ContainsCodeOrEmpty(ByVal Target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim value As String = CStr(CallByName(Target, e.PropertyName, CallType.Get))
        If String.IsNullOrEmpty(value) OrElse ContainsCode(value) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("QD"), value)
        Return False
    End Function

    ''' <summary>Writes the saved queries of the ids to an XML file that QD.NewQDs reads; returns how many.</summary>
    Public Shared Function TransferOut(ByVal ids As IEnumerable(Of String), ByVal fileName As String) As Integer
        Dim queries = ids.Select(Function(id) QD.GetQD(id)).Where(Function(q) Not q.IsNew).ToList
        Dim root As New XElement("QDs", From q In queries Select q.ToXElement())
        root.Save(fileName)
        Return queries.Count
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
                    cm.CommandText = "SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB ORDER BY KEY_FIELDS"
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
