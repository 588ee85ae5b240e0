Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' Read-only list of the AB rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class ABInfoList
    Inherits ReadOnlyListBase(Of ABInfoList, ABInfo)
    Implements IQueryWorkSheet

    Private Shared _list As ABInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetABInfoList() As ABInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of ABInfoList)(New FilterCriteria(_DTB))
            End If
            Return _list
        End SyncLock
    End Function

    ''' <summary>The assets of ledger ledgerCode; with asset codes given, only those of them (see ARInfoList.GetARInfoList).</summary>
    Public Shared Function GetABInfoListByLedgerCode(ByVal ledgerCode As String, ByVal assetIds As List(Of String)) As ABInfoList
        Return Filtered(ledgerCode, Function(info) True, assetIds)
    End Function

    ''' <summary>The assets of ledger ledgerCode that can still be disposed of, filtered as GetABInfoListByLedgerCode.</summary>
    Public Shared Function GetDisposableListByLedgerCode(ByVal ledgerCode As String, ByVal assetIds As List(Of String)) As ABInfoList
        Return Filtered(ledgerCode, Function(info) CDPlan.Disposable(info.Status, info.Disposed), assetIds)
    End Function

    Private Shared Function Filtered(ByVal ledgerCode As String, ByVal keep As Func(Of ABInfo, Boolean), ByVal assetIds As List(Of String)) As ABInfoList
        ledgerCode = If(ledgerCode, String.Empty).Trim
        Dim wanted As HashSet(Of String) = Nothing
        If assetIds IsNot Nothing AndAlso assetIds.Count > 0 Then wanted = New HashSet(Of String)(assetIds.Select(Function(id) If(id, String.Empty).Trim))
        Dim result As New ABInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each info As ABInfo In GetABInfoList()
            If info.Budget = ledgerCode AndAlso (wanted Is Nothing OrElse wanted.Contains(info.AssetCode)) AndAlso keep(info) Then result.Add(info)
        Next
        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _list = Nothing
        End SyncLock
    End Sub

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "AB"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "AB"
    End Function

    ''' <summary>A sheet of assets (depreciation, disposal) sets its own commands.</summary>
    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return New String() {"Report", "Excel"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(AB).ToString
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
        Public DTB As String
        Public Sub New(ByVal pDTB As String)
            DTB = pDTB
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_FA_AB WHERE DTB=@DTB ORDER BY ASSET_CODE, BUDGET"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(ABInfo.GetABInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
