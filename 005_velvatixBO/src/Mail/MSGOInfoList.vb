Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Mail

''' <summary>
''' The outgoing mails of the current entity, cached until one is saved or deleted.
''' </summary>
<Serializable()> _
Public Class MSGOInfoList
    Inherits ReadOnlyListBase(Of MSGOInfoList, MSGOInfo)
    Implements IQueryWorkSheet

    Private Shared _list As MSGOInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The mails still to be sent, newest first.</summary>
    Public Shared Function GetMSGOInfoList() As MSGOInfoList
        Return ListOf(From info In GetMSGOInfoList_All() Where info.MsgStatus <> MSGO.Sent)
    End Function

    Public Shared Function GetMSGOInfoList_Sent() As MSGOInfoList
        Return ListOf(From info In GetMSGOInfoList_All() Where info.MsgStatus = MSGO.Sent)
    End Function

    ''' <summary>Every mail of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetMSGOInfoList_All() As MSGOInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of MSGOInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of MSGOInfo)) As MSGOInfoList
        Dim result As New MSGOInfoList
        result.IsReadOnly = False
        For Each item As MSGOInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of MSGOInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetMSGOInfoList_All().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pMsgId As Integer, Optional ByRef RetInfo As MSGOInfo = Nothing) As Boolean
        For Each info As MSGOInfo In GetMSGOInfoList_All()
            If info.MsgId = pMsgId Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = MSGOInfo.EmptyMSGOInfo(pMsgId)
        Return False
    End Function

    ''' <summary>The entry of the key, or its empty entry when there is none.</summary>
    Public Shared Function GetMSGOInfo(ByVal pMsgId As Integer) As MSGOInfo
        Dim info As MSGOInfo = Nothing
        ContainsCode(pMsgId, info)
        Return info
    End Function

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "Outbox"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "MSGO"
    End Function

    ''' <summary>The outbox writes, approves and sends its messages.</summary>
    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return New String() {"Create", "Amend", "Examine", "Delete", "|", "Approve", "Send"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(MSGO).ToString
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
                    cm.CommandText = "SELECT * FROM velvatix_MSGO WHERE DTB = @DTB ORDER BY MSG_ID DESC"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(MSGOInfo.GetMSGOInfo(dr))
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
