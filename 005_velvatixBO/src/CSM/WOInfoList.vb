Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' Read-only list of work orders of the current business entity: those a saved query finds, those
''' of one reference, or all for the report. Orders read one by one (GetWOInfo) are kept until
''' InvalidateCache is called or the entity changes.
''' </summary>
<Serializable()> _
Public Class WOInfoList
    Inherits ReadOnlyListBase(Of WOInfoList, WOInfo)
    Implements IQueryWorkSheet

    Private Shared _orders As New Dictionary(Of Integer, WOInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>The order of that number; an empty one (WoId 0) when it is not on file.</summary>
    Public Shared Function GetWOInfo(ByVal woId As Integer) As WOInfo
        SyncLock _lockObj
            If _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                _orders.Clear()
            End If
            Dim info As WOInfo = Nothing
            If Not _orders.TryGetValue(woId, info) Then
                Dim found As WOInfoList = DataPortal.Fetch(Of WOInfoList)(New FilterCriteria("WO_ID=@VALUE", woId))
                info = If(found.Count > 0, found(0), WOInfo.EmptyWOInfo())
                If info.WoId <> 0 Then _orders(woId) = info
            End If
            Return info
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _orders.Clear()
        End SyncLock
    End Sub

    ''' <summary>The orders whose number (column WoId or WO_ID) is in the result of the saved query, in number order.</summary>
    Public Shared Function GetWOInfoListByQD(ByVal qd As SQLBuilder.QD) As WOInfoList
        Dim ids As New List(Of Integer)
        Dim table As DataTable = qd.Extract(String.Empty, String.Empty)
        Dim column As String = If(table.Columns.Contains("WoId"), "WoId", "WO_ID")
        For Each row As DataRow In table.Rows
            Dim id As Integer
            If Integer.TryParse(Convert.ToString(row(column)), id) AndAlso Not ids.Contains(id) Then ids.Add(id)
        Next
        Dim result As New WOInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each id As Integer In ids.OrderBy(Function(i) i)
            Dim info As WOInfo = GetWOInfo(id)
            If info.WoId <> 0 Then result.Add(info)
        Next
        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
    End Function

    ''' <summary>The orders of that reference.</summary>
    Public Shared Function GetWOInfoListByRef(ByVal referenceNo As String) As WOInfoList
        Return DataPortal.Fetch(Of WOInfoList)(New FilterCriteria("REFERENCE_NO=@VALUE", If(referenceNo, String.Empty).Trim))
    End Function

    Public Shared Function EmptyWOInfoList() As WOInfoList
        Return New WOInfoList
    End Function

    ''' <summary>Every order of the entity, as one table.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        Return DataPortal.Fetch(Of WOInfoList)(New FilterCriteria(String.Empty, Nothing)).ToReportDataset()
    End Function

    ''' <summary>The orders of this list, as one table.</summary>
    Public Function ToReportDataset() As List(Of DataTable)
        Return New List(Of DataTable) From {New ObjectShredder(Of WOInfo)().Shred(Me, New DataTable("WO"), LoadOption.OverwriteChanges)}
    End Function

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "WO"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "WOQ"
    End Function

    ''' <summary>The work order inquiry's commands.</summary>
    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return New String() {"Create", "Examine", "Delete", "|", PCMAction._Finish, "|", "Report", "Excel", "|", "Print", "ExcelF", "Word"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(WO).ToString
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
        Public DTB As String = Context.velvatixContext.CurrentBECode
        Public Condition As String
        Public Value As Object
        Public Sub New(ByVal condition As String, ByVal value As Object)
            Me.Condition = condition
            Me.Value = value
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_CSM_WO WHERE DTB=@DTB" & If(String.IsNullOrEmpty(criteria.Condition), String.Empty, " AND " & criteria.Condition) & " ORDER BY WO_ID"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                If criteria.Value IsNot Nothing Then cm.Parameters.AddWithValue("@VALUE", criteria.Value)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(WOInfo.GetWOInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
