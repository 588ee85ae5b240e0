Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace PCM

''' <summary>
''' The budget values of the current entity, cached until one is saved or deleted.
''' </summary>
<Serializable()> _
Public Class BIVInfoList
    Inherits ReadOnlyListBase(Of BIVInfoList, BIVInfo)
    Implements IQueryWorkSheet

    Private Shared _list As BIVInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetBIVInfoList() As BIVInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of BIVInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of BIVInfo)) As BIVInfoList
        Dim result As New BIVInfoList
        result.IsReadOnly = False
        For Each item As BIVInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of BIVInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetBIVInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pId As Integer, Optional ByRef RetInfo As BIVInfo = Nothing) As Boolean
        For Each info As BIVInfo In GetBIVInfoList()
            If info.Id = pId Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = BIVInfo.EmptyBIVInfo(pId)
        Return False
    End Function

    ''' <summary>The entry of the key, or its empty entry when there is none.</summary>
    Public Shared Function GetBIVInfo(ByVal pId As Integer) As BIVInfo
        Dim info As BIVInfo = Nothing
        ContainsCode(pId, info)
        Return info
    End Function

    ''' <summary>The values of the item and of the items below it in the work breakdown.</summary>
    Public Shared Function GetBIVInfoListByWbsId(ByVal pWbsId As String) As BIVInfoList
        Return ListOf(From info In GetBIVInfoList() Where WBIInfoList.IsWithin(info.WbsId, pWbsId))
    End Function

    ''' <summary>The values of this list as a table, for reports.</summary>
    Public Function ToReportDataset() As List(Of DataTable)
        Return New List(Of DataTable) From {New ObjectShredder(Of BIVInfo)().Shred(Me, Nothing, LoadOption.OverwriteChanges)}
    End Function

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "Budget"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "BIV"
    End Function

    ''' <summary>The budget inquiry adds, changes and approves the values of its item and reports them.</summary>
    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return New String() {"Create", "Amend", "Examine", "Delete", "|", "Approve", "|", "Report", "Excel"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(BIV).ToString
    End Function

    ''' <summary>The list is read-only: nothing to post.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    ''' <summary>The list locks nothing.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

#End Region

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_BIV WHERE DTB = @DTB ORDER BY ID"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(BIVInfo.GetBIVInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub

End Class

End Namespace
