Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

''' <summary>
''' The text-box formats of the current entity, cached until a format is saved or deleted.
''' </summary>
<Serializable()> _
Public Class FTBInfoList
    Inherits ReadOnlyListBase(Of FTBInfoList, FTBInfo)

    Private Shared _list As FTBInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetFTBInfoList() As FTBInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of FTBInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of FTBInfo)) As FTBInfoList
        Dim result As New FTBInfoList
        result.IsReadOnly = False
        For Each item As FTBInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of FTBInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetFTBInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pFtbId As String, Optional ByRef RetInfo As FTBInfo = Nothing) As Boolean
        For Each info As FTBInfo In GetFTBInfoList()
            If String.Equals(info.FtbId, pFtbId, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = FTBInfo.EmptyFTBInfo(pFtbId)
        Return False
    End Function

    ''' <summary>The formats by their FtbId ("PartName.FieldName").</summary>
    Public Shared Function GetFTBDic() As Dictionary(Of String, FTBInfo)
        Return GetFTBInfoList().ToDictionary(Function(info) info.FtbId)
    End Function

    ''' <summary>The screens (the PartName of each FtbId) that have a text box formatted.</summary>
    Public Shared Function GetCustomizedForms() As List(Of String)
        Return (From info In GetFTBInfoList() Select info.FtbId.Split("."c)(0)).Distinct.ToList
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
                    cm.CommandText = "SELECT * FROM velvatix_FTB WHERE DTB = @DTB ORDER BY FTB_ID"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(FTBInfo.GetFTBInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub

End Class
