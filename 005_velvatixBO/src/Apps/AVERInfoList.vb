Imports Csla
Imports Csla.Data

Namespace Apps
''' <summary>
''' Read-only list of every row in velvatix_APPS_VERSION, cached in a shared field until
''' InvalidateCache.
''' </summary>
<Serializable()> _
Public Class AVERInfoList
  Inherits ReadOnlyListBase(Of AVERInfoList, AVERInfo)

  Private Shared _list As AVERInfoList
  Private Shared _lockObj As New Object

  Private Sub New()
    ' require use of factory methods
  End Sub

  Public Shared Function GetAVERInfoList() As AVERInfoList
    If _list Is Nothing Then _list = DataPortal.Fetch(Of AVERInfoList)(New FilterCriteria())
    Return _list
  End Function

  Public Shared Sub InvalidateCache()
    _list = Nothing
  End Sub

  ''' <summary>
  ''' AVERInfo.CompareTo decides the match; on a miss RetInfo is an empty item of that line number.
  ''' </summary>
  Public Shared Function ContainsCode(ByVal pLineNo As Integer, Optional ByRef RetInfo As AVERInfo = Nothing) As Boolean
    For Each info As AVERInfo In GetAVERInfoList()
      If info.CompareTo(pLineNo) = 0 Then
        RetInfo = info
        Return True
      End If
    Next
    RetInfo = AVERInfo.EmptyAVERInfo(pLineNo)
    Return False
  End Function

  <Serializable()> _
  Private Class FilterCriteria
  End Class

  Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
    SyncLock _lockObj
      Me.RaiseListChangedEvents = False
      IsReadOnly = False
      Using _cn As New SqlClient.SqlConnection(velvatix.Helper.Database.LanletecConnection)
        _cn.Open()
        Using cm As SqlClient.SqlCommand = _cn.CreateCommand
          cm.CommandType = CommandType.Text
          cm.CommandText = "SELECT * FROM velvatix_APPS_VERSION"
          Using dr As New SafeDataReader(cm.ExecuteReader)
            While dr.Read
              Add(AVERInfo.GetAVERInfo(dr))
            End While
          End Using
        End Using
      End Using
      IsReadOnly = True
      Me.RaiseListChangedEvents = True
    End SyncLock
  End Sub
End Class
End Namespace
