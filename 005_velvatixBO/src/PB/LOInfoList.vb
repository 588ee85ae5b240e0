Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' Read-only list of the LO rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class LOInfoList
    Inherits ReadOnlyListBase(Of LOInfoList, LOInfo)

    Private Shared _list As LOInfoList
    Private Shared _dic As Dictionary(Of String, LOInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetLOInfoList() As LOInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As LOInfoList = DataPortal.Fetch(Of LOInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, LOInfo)
                For Each info As LOInfo In fresh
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

    Private Shared Function GetDic() As Dictionary(Of String, LOInfo)
        GetLOInfoList()
        Return _dic
    End Function

    ''' <summary>RetInfo is filled when the code is found and left as it was otherwise.</summary>
    Public Shared Function ContainsCode(ByVal code As String, Optional ByRef RetInfo As LOInfo = Nothing) As Boolean
        If String.IsNullOrEmpty(code) Then Return False
        Dim found As LOInfo = Nothing
        If Not GetDic().TryGetValue(code, found) Then Return False
        RetInfo = found
        Return True
    End Function

    ''' <summary>
    ''' Validation rule: the property holds the code of a location on file that is not suspended
    ''' (Suspend "Y"). An empty value passes; the required rule speaks for it.
    ''' </summary>
    Public Shared Function ContainsLiveLocation(ByVal target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim code As String = CStr(CallByName(target, e.PropertyName, CallType.Get)).Trim
        If code.Length = 0 Then Return True
        Dim info As LOInfo = Nothing
        If Not ContainsCode(code, info) Then
            e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("LO"), code)
            Return False
        End If
        If info.Suspend = "Y" Then
            e.Description = String.Format(SatResourceProxy.ResStr("SUSPENDED"), SatResourceProxy.ResStr("LO"), code)
            Return False
        End If
        Return True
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
                cm.CommandText = "SELECT * FROM velvatix_PB_LO WHERE DTB=@DTB ORDER BY LOCATION_CODE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(LOInfo.GetLOInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
