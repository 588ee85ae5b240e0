Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

''' <summary>
''' The object templates of the current entity (see TPLInfo).
''' </summary>
<Serializable()> _
Public Class TPLInfoList
    Inherits ReadOnlyListBase(Of TPLInfoList, TPLInfo)

    Private Shared _list As TPLInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetTPLInfoList() As TPLInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of TPLInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of TPLInfo)) As TPLInfoList
        Dim result As New TPLInfoList
        result.IsReadOnly = False
        For Each item As TPLInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of TPLInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetTPLInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pAliasId As String, ByVal pCode As String, Optional ByRef RetInfo As TPLInfo = Nothing) As Boolean
        For Each info As TPLInfo In GetTPLInfoList()
            If String.Equals(info.AliasId, pAliasId, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(info.Code, pCode, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = TPLInfo.EmptyTPLInfo(pAliasId, pCode)
        Return False
    End Function

    ''' <summary>The templates of one class, by its AliasId.</summary>
    Public Shared Function GetTPLInfoListOf(ByVal pAliasId As String) As TPLInfoList
        Return ListOf(From info In GetTPLInfoList() Where info.AliasId = pAliasId)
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
                    cm.CommandText = "SELECT * FROM velvatix_TPL WHERE DTB = @DTB ORDER BY ALIAS_ID, CODE"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(TPLInfo.GetTPLInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub

End Class
