Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Gadget
''' <summary>A dashboard as the dashboard screen lists it; ToString gives its page, its ID.</summary>
<Serializable()> _
Public Class DDBInfo
    Inherits ReadOnlyBase(Of DDBInfo)
    Implements IInfo, IComparable

    Private _DTB As String = String.Empty
    Private _ddbPage As String = String.Empty
    Private _description As String = String.Empty
    Private _owner As String = String.Empty
    Private _share As Boolean
    Private _dataAccessGroup As String = String.Empty
    Private _entities As String = String.Empty

    Public ReadOnly Property DTB() As String
        Get
            Return _DTB
        End Get
    End Property

    Public ReadOnly Property DdbPage() As String
        Get
            Return _ddbPage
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

    Public ReadOnly Property DataAccessGroup() As String
        Get
            Return _dataAccessGroup
        End Get
    End Property

    ''' <summary>The other entities the dashboard is offered in, separated by commas.</summary>
    Public ReadOnly Property Entities() As String
        Get
            Return _entities
        End Get
    End Property

#Region " IInfo "
    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _ddbPage
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _DTB
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _description
        End Get
    End Property

    Public Function Key() As String Implements IInfo.Key
        Return _ddbPage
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
        DDBInfoList.InvalidateCache()
    End Sub
#End Region

    ''' <summary>Orders by page, against another entry, a dashboard or a page.</summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Return String.CompareOrdinal(_ddbPage, If(obj, String.Empty).ToString)
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _ddbPage
    End Function

    Private Sub New()
    End Sub

    Friend Sub New(ByVal dr As SafeDataReader)
        _DTB = dr.GetString("DTB").TrimEnd()
        _ddbPage = dr.GetString("DDB_PAGE").TrimEnd()
        _description = dr.GetString("DESCRIPTN").TrimEnd()
        _owner = dr.GetString("OWNER").TrimEnd()
        _share = dr.GetString("SHARE").TrimEnd() = "Y"
        _dataAccessGroup = dr.GetString("DAG").TrimEnd()
        _entities = dr.GetString("ENTITIES").TrimEnd()
    End Sub
End Class

''' <summary>
''' The dashboards the current user sees in the current entity: the entity's own and those
''' other entities offer in it (Entities), owned by the user or shared, of a data access group
''' the user may access; cached until a dashboard is saved or deleted.
''' </summary>
<Serializable()> _
Public Class DDBInfoList
    Inherits ReadOnlyListBase(Of DDBInfoList, DDBInfo)

    Private Shared _list As DDBInfoList
    Private Shared _key As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetDDBInfoList() As DDBInfoList
        Dim key As String = velvatixContext.CurrentBECode & ":" & velvatixContext.CurrentUserCode
        If _list Is Nothing OrElse _key <> key Then
            _list = DataPortal.Fetch(Of DDBInfoList)(New FilterCriteria(velvatixContext.CurrentBECode, velvatixContext.CurrentUserCode))
            _key = key
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>The entry of the entity's page; RetInfo gets it.</summary>
    Public Shared Function ContainsCode(ByVal pDTB As String, ByVal pDdbPage As String, Optional ByRef RetInfo As DDBInfo = Nothing) As Boolean
        For Each info As DDBInfo In GetDDBInfoList()
            If info.DTB = pDTB AndAlso info.DdbPage.Equals(If(pDdbPage, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>The entity's dashboard a link names by its page or its description; Nothing when none is listed.</summary>
    Public Shared Function GetDDB_ByLinkText(ByVal linkText As String, ByVal pDTB As String) As DDB
        Dim text As String = If(linkText, String.Empty).Trim
        For Each info As DDBInfo In GetDDBInfoList()
            If info.DTB = pDTB AndAlso (info.DdbPage.Equals(text, StringComparison.OrdinalIgnoreCase) OrElse info.Description.Equals(text, StringComparison.OrdinalIgnoreCase)) Then
                Return DDB.GetDDB(info.DdbPage, info.DTB)
            End If
        Next
        Return Nothing
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public ReadOnly DTB As String
        Public ReadOnly User As String
        Public Sub New(ByVal pDTB As String, ByVal pUser As String)
            DTB = pDTB
            User = pUser
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_DDB WHERE DTB = @DTB OR ENTITIES LIKE @ENTITY ORDER BY DDB_PAGE"
                    cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                    cm.Parameters.AddWithValue("@ENTITY", "%" & criteria.DTB & "%")
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Dim info As New DDBInfo(dr)
                            If info.DTB <> criteria.DTB AndAlso Not info.Entities.Split(","c).Any(Function(e) e.Trim = criteria.DTB) Then Continue While
                            If (info.Owner = criteria.User OrElse info.Share) AndAlso UsrMan.DAG.CanAccess(info.DataAccessGroup) Then Add(info)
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
