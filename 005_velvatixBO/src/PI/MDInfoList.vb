Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' Read-only list of the MD rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class MDInfoList
    Inherits ReadOnlyListBase(Of MDInfoList, MDInfo)

    Private Shared _list As MDInfoList
    Private Shared _dic As Dictionary(Of String, MDInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetMDInfoList() As MDInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As MDInfoList = DataPortal.Fetch(Of MDInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, MDInfo)
                For Each info As MDInfo In fresh
                    dic(info.Code) = info
                Next
                _list = fresh
                _dic = dic
            End If
            Return _list
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _list = Nothing
            _dic = Nothing
        End SyncLock
    End Sub

    Private Shared Function GetDic() As Dictionary(Of String, MDInfo)
        GetMDInfoList()
        Return _dic
    End Function

    ''' <summary>RetInfo is filled when the code is found and left as it was otherwise.</summary>
    Public Shared Function ContainsCode(ByVal code As String, Optional ByRef RetInfo As MDInfo = Nothing) As Boolean
        If String.IsNullOrEmpty(code) Then Return False
        Dim found As MDInfo = Nothing
        If Not GetDic().TryGetValue(code, found) Then Return False
        RetInfo = found
        Return True
    End Function

    ''' <summary>The movement type's definition, or an empty one for a type not on file.</summary>
    Public Shared Function GetMDinfo(ByVal movementType As String) As MDInfo
        Dim info As MDInfo = Nothing
        If ContainsCode(If(movementType, String.Empty).Trim, info) Then Return info
        Return MDInfo.EmptyMDInfo()
    End Function

    ''' <summary>
    ''' Validation rule: the property holds a movement type on file. An empty value passes; the
    ''' required rule speaks for it.
    ''' </summary>
    Public Shared Function ContainsMovementType(ByVal target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim code As String = CStr(CallByName(target, e.PropertyName, CallType.Get)).Trim
        If code.Length = 0 OrElse ContainsCode(code) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("MD"), code)
        Return False
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String
        Public Sub New(ByVal pDTB As String)
            DTB = pDTB
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PI_MD WHERE DTB=@DTB ORDER BY MOVEMENT_TYPE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(MDInfo.GetMDInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
