Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace PCM

''' <summary>
''' The work breakdown items of the current entity, cached until one is saved or deleted.
''' </summary>
<Serializable()> _
Public Class WBIInfoList
    Inherits ReadOnlyListBase(Of WBIInfoList, WBIInfo)

    Private Shared _list As WBIInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetWBIInfoList() As WBIInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of WBIInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of WBIInfo)) As WBIInfoList
        Dim result As New WBIInfoList
        result.IsReadOnly = False
        For Each item As WBIInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of WBIInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetWBIInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pWbsId As String, Optional ByRef RetInfo As WBIInfo = Nothing) As Boolean
        For Each info As WBIInfo In GetWBIInfoList()
            If String.Equals(info.WbsId, pWbsId, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = WBIInfo.EmptyWBIInfo(pWbsId)
        Return False
    End Function

    ''' <summary>The entry of the key, or its empty entry when there is none.</summary>
    Public Shared Function GetWBIInfo(ByVal pWbsId As String) As WBIInfo
        Dim info As WBIInfo = Nothing
        ContainsCode(pWbsId, info)
        Return info
    End Function

    ''' <summary>The items by their code (case ignored).</summary>
    Public Shared Function GetWBICodeDic() As Dictionary(Of String, WBIInfo)
        Dim result As New Dictionary(Of String, WBIInfo)(StringComparer.OrdinalIgnoreCase)
        For Each info As WBIInfo In GetWBIInfoList()
            If info.WbsCode.Length > 0 Then result(info.WbsCode) = info
        Next
        Return result
    End Function

    ''' <summary>The items by their place in the tree.</summary>
    Public Shared Function GetWBIDic() As Dictionary(Of String, WBIInfo)
        Return GetWBIInfoList().ToDictionary(Function(i) i.WbsId, StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>The budget items.</summary>
    Public Shared Function GetWBIInfoList_BI() As WBIInfoList
        Return ListOf(From info In GetWBIInfoList() Where info.IsBdgItem)
    End Function

    ''' <summary>The items that are no budget items (those budget items are placed under).</summary>
    Public Shared Function GetWBIInfoList_Non_BI() As WBIInfoList
        Return ListOf(From info In GetWBIInfoList() Where Not info.IsBdgItem)
    End Function

    Public Shared Function GetDescription(ByVal pWbsId As String) As String
        Return GetWBIInfo(pWbsId).WbsName
    End Function

    ''' <summary>Whether the place pWbsId is pRoot or below it.</summary>
    Friend Shared Function IsWithin(ByVal pWbsId As String, ByVal pRoot As String) As Boolean
        Return String.Equals(pWbsId, pRoot, StringComparison.OrdinalIgnoreCase) OrElse pWbsId.StartsWith(pRoot & ".", StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>The place of a new item under pParentId (at the top when empty): one after its highest numbered child.</summary>
    Friend Shared Function NextChildId(ByVal pParentId As String) As String
        Dim prefix As String = If(String.IsNullOrEmpty(pParentId), String.Empty, pParentId & ".")
        Dim last As Integer = 0
        For Each info As WBIInfo In GetWBIInfoList()
            Dim rest As String = If(info.WbsId.StartsWith(prefix, StringComparison.OrdinalIgnoreCase), info.WbsId.Substring(prefix.Length), String.Empty)
            Dim number As Integer
            If Not rest.Contains(".") AndAlso Integer.TryParse(rest, number) Then last = Math.Max(last, number)
        Next
        Return prefix & (last + 1)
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
                    cm.CommandText = "SELECT * FROM velvatix_WBI WHERE DTB = @DTB ORDER BY WBS_ID"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(WBIInfo.GetWBIInfo(dr))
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
