Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

''' <summary>
''' The business forms' actions of the current entity, cached until an action is saved or deleted.
''' </summary>
<Serializable()> _
Public Class PFAInfoList
    Inherits ReadOnlyListBase(Of PFAInfoList, PFAInfo)

    Private Shared _list As PFAInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetPFAInfoList() As PFAInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of PFAInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of PFAInfo)) As PFAInfoList
        Dim result As New PFAInfoList
        result.IsReadOnly = False
        For Each item As PFAInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of PFAInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetPFAInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pPbfCode As String, ByVal pActionCode As String, Optional ByRef RetInfo As PFAInfo = Nothing) As Boolean
        For Each info As PFAInfo In GetPFAInfoList()
            If String.Equals(info.PbfCode, pPbfCode, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(info.ActionCode, pActionCode, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = PFAInfo.EmptyPFAInfo(pPbfCode, pActionCode)
        Return False
    End Function

    ''' <summary>The actions of one form.</summary>
    Public Shared Function GetPFAInfoListByFormId(ByVal pPbfCode As String) As PFAInfoList
        Return ListOf(From info In GetPFAInfoList() Where String.Equals(info.PbfCode, pPbfCode, StringComparison.OrdinalIgnoreCase))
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
                    cm.CommandText = "SELECT * FROM velvatix_PFA WHERE DTB = @DTB ORDER BY PBF_CODE, ACTION_CODE"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(PFAInfo.GetPFAInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub

End Class
