Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

''' <summary>
''' The business forms of the current entity, cached until a form is saved or deleted.
''' </summary>
<Serializable()> _
Public Class PBFInfoList
    Inherits ReadOnlyListBase(Of PBFInfoList, PBFInfo)

    Private Shared _list As PBFInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetPBFInfoList() As PBFInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of PBFInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of PBFInfo)) As PBFInfoList
        Dim result As New PBFInfoList
        result.IsReadOnly = False
        For Each item As PBFInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of PBFInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetPBFInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pPbfCode As String, Optional ByRef RetInfo As PBFInfo = Nothing) As Boolean
        For Each info As PBFInfo In GetPBFInfoList()
            If String.Equals(info.PbfCode, pPbfCode, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = PBFInfo.EmptyPBFInfo(pPbfCode)
        Return False
    End Function

    ''' <summary>The form of the code, or its empty entry when there is none.</summary>
    Public Shared Function GetPBFInfo(ByVal pPbfCode As String) As PBFInfo
        Dim info As PBFInfo = Nothing
        ContainsCode(pPbfCode, info)
        Return info
    End Function

    ''' <summary>The form a business object's screen opens as, coded as the screen's short cut.</summary>
    Public Shared Function GetPBFInfo_ForBO(ByVal pShortCut As String) As PBFInfo
        Return GetPBFInfo(pShortCut)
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
                    cm.CommandText = "SELECT * FROM velvatix_PBF WHERE DTB = @DTB ORDER BY PBF_CODE"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(PBFInfo.GetPBFInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub

End Class
