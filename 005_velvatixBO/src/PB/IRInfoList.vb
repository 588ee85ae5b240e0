Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' Read-only list of the IR rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class IRInfoList
    Inherits ReadOnlyListBase(Of IRInfoList, IRInfo)

    Private Shared _list As IRInfoList
    Private Shared _dic As Dictionary(Of String, IRInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetIRInfoList() As IRInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As IRInfoList = DataPortal.Fetch(Of IRInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, IRInfo)
                For Each info As IRInfo In fresh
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

    Private Shared Function GetDic() As Dictionary(Of String, IRInfo)
        GetIRInfoList()
        Return _dic
    End Function

    ''' <summary>RetInfo is filled when the code is found and left as it was otherwise.</summary>
    Public Shared Function ContainsCode(ByVal code As String, Optional ByRef RetInfo As IRInfo = Nothing) As Boolean
        If String.IsNullOrEmpty(code) Then Return False
        Dim found As IRInfo = Nothing
        If Not GetDic().TryGetValue(code, found) Then Return False
        RetInfo = found
        Return True
    End Function

    ''' <summary>The item's description, or the localized "No Description" for a missing code.</summary>
    Public Shared Function GetDescription(ByVal itemCode As String) As String
        Dim info As IRInfo = Nothing
        If ContainsCode(If(itemCode, String.Empty).Trim, info) Then Return info.Descriptn
        Return SatResourceProxy.ResStr("No Description")
    End Function

    ''' <summary>
    ''' Validation rule: the property holds the code of an item on file that is not suspended
    ''' (Suspend "Y"). An empty value passes; the required rule speaks for it.
    ''' </summary>
    Public Shared Function ContainsLiveItem(ByVal target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim code As String = CStr(CallByName(target, e.PropertyName, CallType.Get)).Trim
        If code.Length = 0 Then Return True
        Dim info As IRInfo = Nothing
        If Not ContainsCode(code, info) Then
            e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("IR"), code)
            Return False
        End If
        If info.Suspend = "Y" Then
            e.Description = String.Format(SatResourceProxy.ResStr("SUSPENDED"), SatResourceProxy.ResStr("IR"), code)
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
                cm.CommandText = "SELECT * FROM velvatix_PB_IR WHERE DTB=@DTB ORDER BY ITEM_CODE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(IRInfo.GetIRInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
