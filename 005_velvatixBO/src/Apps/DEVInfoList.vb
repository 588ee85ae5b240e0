' Caches the whole developer table as a read-only CSLA list, plus a dictionary keyed by Code built
' from that list, and serves lookups, validation and XML export from it. GetDEVInfoList fetches
' once through the data portal, GetDEVDic indexes the cached list on first use, and
' InvalidateCache drops both so the next lookup reloads from the database.
Option Explicit On
Option Strict On

Imports velvatix.Helper
Imports System.Collections.ObjectModel
Imports velvatix.BO.Security.Authorization
Imports Csla.Core
Imports Csla
Imports velvatix.BO.Apps.Setting
Imports Csla.Validation

Namespace Apps

  ''' <summary>
  ''' DEVInfoList (read only list).<br/>
  ''' This is a generated <see cref="DEVInfoList"/> business object.
  ''' </summary>
  <Serializable()> _
  Public Class DEVInfoList
    Inherits ReadOnlyListBase(Of DEVInfoList, DEVInfo)


#Region " Shared Locals "
    Private Shared _list As DEVInfoList
    Private Shared _devDic As Dictionary(Of String, DEVInfo)
    Private Shared _lockObj As New Object
#End Region

#Region " Shared Functions "
    ''' <summary>
    ''' Exports developers whose codes fall in the inclusive range to an XML file and returns the
    ''' row count. Codes compare as strings, so "10" falls between "1" and "2". Each match is
    ''' reloaded as a full DEV object before its row is added.
    ''' </summary>
    Public Shared Function TransferOut(ByVal Code_From As String, ByVal Code_To As String, ByVal FileName As String) As Integer
      Dim dt As New DataTable(GetType(DEV).ToString)
      Dim oa As New Csla.Data.ObjectAdapter
      For Each devinfo As DEVInfo In GetDEVInfoList()
        If devinfo.Code >= Code_From AndAlso devinfo.Code <= Code_To Then
          oa.Fill(dt, DEV.GetBO(devinfo.ToString))
        End If
      Next
      ' Drops CSLA state properties that the adapter picked up as columns. All removals share one
      ' Try, so the first missing column ends the removals and the export still proceeds.
      Try
        dt.Columns.Remove("IsNew")
        dt.Columns.Remove("IsValid")
        dt.Columns.Remove("IsSavable")
        dt.Columns.Remove("IsDeleted")
        dt.Columns.Remove("IsDirty")
        dt.Columns.Remove("BrokenRulesCollection")
      Catch ex As Exception

      End Try

      ' Attribute mapping writes each field as an attribute of its row element instead of as a
      ' child element.
      For Each dcol As DataColumn In dt.Columns
        dcol.ColumnMapping = MappingType.Attribute
      Next
      dt.WriteXml(FileName)
      Return dt.Rows.Count
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
      ' Clears the cache first so the report shows current database rows.
      InvalidateCache()
      Dim dlist As List(Of DEVInfo) = GetDEVInfoList.ToList
      Dim shr As New ObjectShredder(Of DEVInfo)
      Dim drc As New List(Of DataTable)
      drc.Add(shr.Shred(dlist, Nothing, LoadOption.OverwriteChanges))
      Return drc
    End Function


    ''' <summary>
    ''' An unknown code yields a placeholder built from the id; ContainsCode replaces it through
    ''' ByRef when the code is found.
    ''' </summary>
    Public Shared Function GetDEVInfo(ByVal pDeveloperId As String) As DEVInfo
      Dim de As DEVInfo = DEVInfo.EmptyDEVInfo(pDeveloperId)
      ContainsCode(pDeveloperId, de)
      Return de
    End Function

    Public Shared Function GetDescription(ByVal pDeveloperId As String) As String
      Return GetDEVInfo(pDeveloperId).Description
    End Function
    Public Shared Function GetDEVInfoList() As DEVInfoList
      If _list Is Nothing Then _list = DataPortal.Fetch(Of DEVInfoList)(New FilterCriteria)
      Return _list
    End Function

    Public Shared Sub InvalidateCache()
      _list = Nothing
      _devDic = Nothing
    End Sub

    Public Shared Function ContainsCode(ByVal pDeveloperId As String, _
        Optional ByRef RetInfo As DEVInfo = Nothing) As Boolean
      ' Set first so the ByRef result never keeps the caller's value when the code is missing.
      RetInfo = DEVInfo.EmptyDEVInfo(pDeveloperId)
      If Not GetDEVDic.ContainsKey(pDeveloperId) Then Return False
      RetInfo = GetDEVDic.Item(pDeveloperId)
      Return True
    End Function
    ''' <summary>
    ''' Rule-handler form: reads the property named in e by late binding, accepts null or empty, and
    ''' for an unknown code sets a localized e.Description and fails.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal Target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
      Dim pId As String = CStr(CallByName(Target, e.PropertyName, CallType.Get))
      Dim rdto As DEVInfo = Nothing
      If String.IsNullOrEmpty(pId) Then Return True
      If ContainsCode(pId, rdto) Then
        Return True
      Else
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), _
        SatResourceProxy.ResStr("DEV"), pId)
        Return False
      End If
    End Function
#End Region

    Private Sub New()
    End Sub


#Region " Data Access "

    ''' <summary>
    ''' Loads a <see cref="DEVInfoList"/> collection from the database.
    ''' </summary>
    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
      ' The lock serializes loads. The list is writable and silent only while rows are added, then
      ' becomes read-only again with events restored.
      SyncLock _lockObj
        Me.RaiseListChangedEvents = False
        IsReadOnly = False

        Using cn As New SqlClient.SqlConnection(Database.LanletecConnection)
          cn.Open()
          Using com As SqlClient.SqlCommand = cn.CreateCommand
            com.CommandType = CommandType.Text
            com.CommandText = _
               <SqlText>SELECT * FROM velvatix_APPS_DEVELOPER</SqlText>.Value.Trim
            Using dr As New Csla.Data.SafeDataReader(com.ExecuteReader)
              While dr.Read
                Me.Add(DEVInfo.GetDEVInfo(dr))
              End While
            End Using
          End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
      End SyncLock

    End Sub

#End Region

#Region "Csla State handling"

    ''' <summary>
    ''' Empty criteria whose type routes DataPortal.Fetch to the fetch overload.
    ''' </summary>
    <Serializable()> Private Class FilterCriteria
    End Class
#End Region

#Region "Cache manipulate Helpers"
    Private Shared Function GetDEVDic() As Dictionary(Of String, DEVInfo)
      ' Filled in a local and published afterwards, so _devDic is never seen half-built. Keys use
      ' the default case-sensitive comparer, and a repeated Code makes Add throw.
      Dim dic As Dictionary(Of String, DEVInfo) = _devDic
      If dic Is Nothing Then
        dic = New Dictionary(Of String, DEVInfo)
        For Each ds As DEVInfo In GetDEVInfoList()
          dic.Add(ds.Code, ds)
        Next
        _devDic = dic
      End If
      Return dic
    End Function
#End Region

  End Class

End Namespace
