' Serves the rows of velvatix_APPS as a read-only list held in one shared cache, and answers
' lookups, a range export and a report table from it. GetAPPSInfoList is the single entry point:
' under _cacheLock it fetches through the data portal when the cache is empty or the CurrentBECode
' context value differs from the one recorded at the last load. ContainsCode, ContainsID,
' GetAPPSInfo, TransferOut and GetMyReportDataset all read through it. InvalidateCache clears the
' list so the next read reloads.
Imports Csla

#If Not Silverlight Then
Imports Csla.Data
Imports velvatix.Helper.Context
#End If

Namespace Apps
''' <summary>
''' Read-only list of every row in velvatix_APPS, cached in a shared field and reloaded when the
''' CurrentBECode context value changes.
''' </summary>
<Serializable()> _
Public Class APPSInfoList
  Inherits Csla.ReadOnlyListBase(Of APPSInfoList, APPSInfo)

#Region " Business Methods "
  Shared _lockObj As New Object
  Private Shared _cacheLock As New Object
#End Region

  Private Const _SUNTB As String = ""
  Private Shared _list As APPSInfoList
  Private Shared _DTB As String = String.Empty

#Region " Criteria "

  <Serializable()> _
  Private Class FilterCriteria
  End Class

#End Region

#Region " Factory Methods "

  ''' <summary>
  ''' Returns the number of rows written; each matching item is reloaded in full through APPS.GetBO,
  ''' one fetch per row.
  ''' </summary>
  Public Shared Function TransferOut(ByVal Code_From As String _
                                    , ByVal Code_To As String _
                                    , ByVal FileName As String) As Integer

    Dim _DT As New DataTable(GetType(APPS).ToString)
    Dim _oa As New ObjectAdapter

    For Each _info As APPSInfo In APPSInfoList.GetAPPSInfoList
      ' Both ends are inclusive and compared as strings, so From "A" and To "C" take "B" and "BZZ"
      ' but not "D".
      If _info.Code >= Code_From AndAlso _info.Code <= Code_To Then
        _oa.Fill(_DT, APPS.GetBO(_info.ToString))
      End If
    Next
    ' Drops framework state columns picked up from the objects; the first missing column stops the
    ' removals and its exception is ignored, so the export still goes ahead.
    Try
      _DT.Columns.Remove("IsNew")
      _DT.Columns.Remove("IsValid")
      _DT.Columns.Remove("IsSavable")
      _DT.Columns.Remove("IsDeleted")
      _DT.Columns.Remove("IsDirty")
      _DT.Columns.Remove("BrokenRulesCollection")
    Catch ex As Exception
    End Try

    For Each _column As DataColumn In _DT.Columns
      ' Writes every value as an XML attribute, giving one element per row.
      _column.ColumnMapping = MappingType.Attribute
    Next

    _DT.WriteXml(FileName)
    Return _DT.Rows.Count
  End Function

#Region " MyReportDataset overriden function "

  Public Shared Function GetMyReportDataset() As List(Of System.Data.DataTable)
    ' Clearing first makes the report read fresh database rows, not the cache.
    APPSInfoList.InvalidateCache()
#If Not Silverlight Then
    Dim _l As List(Of APPSInfo) = APPSInfoList.GetAPPSInfoList.ToList
    Dim _shredder As New ObjectShredder(Of APPSInfo)
    Dim _lt As New List(Of DataTable)
    _lt.Add(_shredder.Shred(_l, Nothing, LoadOption.OverwriteChanges))
    Return _lt
#End If
  End Function

#End Region

  Private Sub New()
    _DTB = velvatixContext.CurrentBECode
  End Sub

  Public Shared Function GetAPPSInfo(ByVal pDeveloperId As String _
                                     , ByVal pAppCode As String) As APPSInfo
    Dim RetVal As APPSInfo = APPSInfo.EmptyAPPSInfo(pDeveloperId _
                                          , pAppCode)
    ' The ByRef argument is replaced by the match, or on a miss by a blank info that does not
    ' carry the requested ids.
    ContainsID(RetVal.ToString, RetVal)
    Return RetVal
  End Function

  Public Shared Function GetAPPSInfoList() As APPSInfoList
#If Not Silverlight Then
    SyncLock _cacheLock
      ' The lock keeps the check and the reload together, so concurrent callers cannot fetch twice
      ' or see a half-set _DTB.
      If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
        _DTB = velvatixContext.CurrentBECode
        _list = DataPortal.Fetch(Of APPSInfoList)(New FilterCriteria())
      End If
      Return _list
    End SyncLock
#End If
    ' Reached only in the Silverlight build, where the cache is never filled here.
    Return _list
  End Function

  Public Shared Sub InvalidateCache()
    SyncLock _cacheLock
      _list = Nothing
    End SyncLock
  End Sub

  Public Shared Function ContainsCode(ByVal pDeveloperId As String _
                                      , ByVal pAppCode As String _
                                      , Optional ByRef RetInfo As APPSInfo = Nothing) As Boolean

    Dim SearchExpy As APPSInfo = APPSInfo.EmptyAPPSInfo(pDeveloperId _
                                                        , pAppCode)

    ' Matches through APPSInfo.CompareTo against a probe built from both ids; on a miss RetInfo is
    ' that probe, so it still carries the ids asked for.
    Dim FoundCollection As IEnumerable(Of APPSInfo) = From Code In APPSInfoList.GetAPPSInfoList Where Code.CompareTo(SearchExpy) = 0

    For Each Res As APPSInfo In FoundCollection
      RetInfo = Res
      Return True
    Next
    RetInfo = SearchExpy
    Return False
  End Function

  Public Shared Function ContainsID(ByVal ID As String _
                                    , Optional ByRef RetInfo As APPSInfo = Nothing) As Boolean

    Dim SearchOBJ As String = ID
    Dim SearchExpy As APPSInfo = APPSInfo.EmptyAPPSInfo

    ' Compares each item against the raw ID string, and a miss leaves RetInfo as a blank info.
    Dim FoundCollection As IEnumerable(Of APPSInfo) = From Code In APPSInfoList.GetAPPSInfoList Where Code.CompareTo(SearchOBJ) = 0

    For Each Res As APPSInfo In FoundCollection
      RetInfo = Res
      Return True
    Next
    RetInfo = SearchExpy
    Return False
  End Function

#End Region

#Region " Data Access "

#If Not Silverlight Then
  ' called to load data from the database
  Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)

    SyncLock _lockObj
      ' Change events stay off and the list is writable only while rows are added, and both are
      ' restored afterwards; the query has no filter and the criteria carries no data.
      Me.RaiseListChangedEvents = False
      IsReadOnly = False

      Using _cn As New SqlClient.SqlConnection(velvatix.Helper.Database.LanletecConnection)
        _cn.Open()
        Using cm As SqlClient.SqlCommand = _cn.CreateCommand
          cm.CommandType = CommandType.Text
          cm.CommandText = <SqlText>SELECT * FROM velvatix_APPS</SqlText>.Value.Trim
          Using dr As New SafeDataReader(cm.ExecuteReader)
            While dr.Read
              Add(APPSInfo.GetAPPSInfo(dr))
            End While
          End Using
        End Using
      End Using

      IsReadOnly = True
      Me.RaiseListChangedEvents = True
    End SyncLock
  End Sub

#End If

#End Region

End Class
End Namespace
