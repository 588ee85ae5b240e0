Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

''' <summary>
''' The report definitions of the current entity, cached until a definition is saved or
''' deleted.
''' </summary>
<Serializable()> _
Public Class RDInfoList
    Inherits ReadOnlyListBase(Of RDInfoList, RDInfo)

    Private Shared _list As RDInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetRDInfoList() As RDInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of RDInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of RDInfo)) As RDInfoList
        Dim result As New RDInfoList
        result.IsReadOnly = False
        For Each item As RDInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of RDInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetRDInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pReportDefinition As String, Optional ByRef RetInfo As RDInfo = Nothing) As Boolean
        For Each info As RDInfo In GetRDInfoList()
            If String.Equals(info.ReportDefinition, pReportDefinition, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = RDInfo.EmptyRDInfo(pReportDefinition)
        Return False
    End Function

    ''' <summary>The definitions of one layout type (case ignored), e.g. "ML" for movements.</summary>
    Public Shared Function GetRDInfoList_ByLayoutType(ByVal pLayoutType As String) As RDInfoList
        Return ListOf(From info In GetRDInfoList() Where String.Equals(info.LayoutType, pLayoutType, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The definition of the code, or its empty entry when there is none.</summary>
    Public Shared Function GetRDInfo(ByVal pReportDefinition As String) As RDInfo
        Dim info As RDInfo = Nothing
        ContainsCode(pReportDefinition, info)
        Return info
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
                    cm.CommandType = CommandType.Text
                    cm.CommandText = "SELECT * FROM velvatix_RD WHERE DTB = @DTB ORDER BY REPORT_DEFINITION"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(RDInfo.GetRDInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub

End Class
