' Holds a cached, read-only list of ICONInfo rows loaded from velvatix_RFMSC for the current BE
' code and the table key "ICO". GetICONInfoList is the entry point for the other methods: it
' fetches through the CSLA data portal when no list is cached or the current BE code has changed.
' The lookup helpers then query that shared list. TransferOut writes a code range to an XML file,
' and GetMyReportDataset returns the list as a DataTable.
Imports velvatix.Helper
Imports System.Data.SqlClient

<Serializable()> _
Public Class ICONInfoList
Inherits Csla.ReadOnlyListBase(Of ICONInfoList, ICONInfo)

Private Const _SUNTB As String = "ICO"
''' <summary>
''' Holds the BE code of the cached list, so GetICONInfoList can tell when the cache is stale.
''' </summary>
Private Shared _DTB As String = String.Empty

#Region " Get Lists "

' 建立單例模式
Private Shared _list As ICONInfoList
Private Shared _lockObj As New Object

Public Shared Function TransferOut(ByVal Code_From As String, ByVal Code_To As String, ByVal FileName As String) As Integer
  Dim objDT As New DataTable(GetType(ICON).ToString)
  Dim myda As New Csla.Data.ObjectAdapter
  ' Codes are compared as strings, so the range is ordinal or culture text order, not numeric;
  ' each match is reloaded as a full ICON object.
  For Each item As ICONInfo In GetICONInfoList()
    If item.Code >= Code_From AndAlso item.Code <= Code_To Then
      myda.Fill(objDT, ICON.GetBO(item.ToString))
    End If
  Next
  ' Drops CSLA status columns from the export; any removal error is swallowed.
  Try
    objDT.Columns.Remove("IsNew")
    objDT.Columns.Remove("IsValid")
    objDT.Columns.Remove("IsSavable")
    objDT.Columns.Remove("IsDeleted")
    objDT.Columns.Remove("IsDirty")
    objDT.Columns.Remove("BrokenRulesCollection")
  Catch ex As Exception

  End Try

  ' Makes WriteXml emit every field as an attribute of its row element, not as a child element.
  For Each col As DataColumn In objDT.Columns
    col.ColumnMapping = MappingType.Attribute
  Next
  objDT.WriteXml(FileName)
  Return objDT.Rows.Count
End Function

Public Shared Function GetMyReportDataset() As List(Of DataTable)
  ' Clears the cache, so the report always reflects a fresh database fetch.
  InvalidateCache()
  Dim ColList As List(Of ICONInfo) = GetICONInfoList.ToList
  Dim Shredder As New ObjectShredder(Of ICONInfo)
  Dim Ret As New List(Of DataTable)
  Ret.Add(Shredder.Shred((ColList), Nothing, LoadOption.OverwriteChanges))
  Return Ret
End Function

Private Sub New()
  ' don't allow direct creation
  _DTB = Context.velvatixContext.CurrentBECode
End Sub

Public Shared Function GetICONInfo(ByVal pColCode As String, ByVal pIconNo As String) As ICONInfo
  ' Starts from a placeholder built from the keys; ContainsCode overwrites it through ByRef only
  ' when a match exists.
  Dim info As ICONInfo = ICONInfo.EmptyICONInfo(pColCode, pIconNo)
  ContainsCode(pColCode, pIconNo, info)
  Return info
End Function

Public Shared Function GetDescription(ByVal pColCode As String) As String
  Return GetICONInfo(pColCode, String.Empty).Description
End Function

Public Shared Function GetICONInfoList() As ICONInfoList
  ' A refetch happens when nothing is cached or the user's BE code differs from the one the list
  ' was loaded for.
  If _list Is Nothing Or Not (_DTB = Context.velvatixContext.CurrentBECode) Then
    _DTB = Context.velvatixContext.CurrentBECode
    _list = Csla.DataPortal.Fetch(Of ICONInfoList)(New FilterCriteria)
  End If
  Return _list
End Function

Public Shared Function GetICONs_ByColumnName(ByVal pColCode) As List(Of ICONInfo)
  Return (From info In GetICONInfoList() _
          Where info.ColCode.Equals(pColCode) _
          Order By info.IconNo _
          Select info).ToList()
End Function

Public Shared Sub InvalidateCache()
  _list = Nothing
End Sub

Public Shared Function ContainsCode(ByVal pColCode As String, ByVal pIconNo As String, _
  Optional ByRef RetInfo As ICONInfo = Nothing) As Boolean
  Dim found As Boolean
  ' Matching compares ToString of each row with ToString of a placeholder built from the same
  ' keys, so the result depends on how ToString formats those keys.
  Dim tmpInfo As ICONInfo = ICONInfo.EmptyICONInfo(pColCode, pIconNo)
  Dim list = From ClassInfo In GetICONInfoList() _
                Where ClassInfo.ToString().Equals(tmpInfo.ToString())
  For Each info As ICONInfo In list
    RetInfo = info
    found = True
    Exit For
  Next
  ' On no match, the caller still receives a non-null placeholder rather than Nothing.
  If found = False Then
    found = False
    RetInfo = tmpInfo
  End If
  Return found
End Function

Public Shared Function ContainsID(ByVal ID As String, Optional ByRef RetInfo As ICONInfo = Nothing) As Boolean
  Dim found As Boolean
  ' When no ID matches, the fallback is a placeholder with both keys empty.
  Dim tmpInfo As ICONInfo = ICONInfo.EmptyICONInfo("", "")
  Dim list = From ClassInfo In GetICONInfoList() _
                Where ClassInfo.CompareTo(ID) = 0

  For Each info As ICONInfo In list
    RetInfo = info
    found = True
    Exit For
  Next
  If found = False Then
    found = False
    RetInfo = tmpInfo
  End If
  Return found
End Function

#End Region

#Region " Data Access Portal "

<Serializable()> _
Private Class FilterCriteria
End Class

Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
  ' Serializes concurrent fetches; list events and read-only mode stay off while rows are added,
  ' then are restored.
  SyncLock _lockObj
    RaiseListChangedEvents = False
    IsReadOnly = False

    Using cn As New SqlConnection(Database.LanletecConnection)
      cn.Open()
      Using cm As SqlCommand = cn.CreateCommand
        cm.CommandType = CommandType.Text
        cm.CommandText = <SqlText><![CDATA[SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB]]></SqlText>.Value.Trim
        ' The filter uses the shared BE code that GetICONInfoList set before fetching.
        cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
        cm.Parameters.AddWithValue("@VELVATIX_TB", _SUNTB)

        Using sdr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
          Do While sdr.Read
            Dim info As ICONInfo = ICONInfo.GetICONInfo(sdr)
            Add(info)
          Loop
        End Using
      End Using
    End Using

    IsReadOnly = True
    RaiseListChangedEvents = True
  End SyncLock
End Sub

#End Region

End Class
