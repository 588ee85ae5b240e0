Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' Read-only list of the AR rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class ARInfoList
    Inherits ReadOnlyListBase(Of ARInfoList, ARInfo)
    Implements IQueryWorkSheet

    Private Shared _list As ARInfoList
    Private Shared _dic As Dictionary(Of String, ARInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>
    ''' The asset records; with asset codes given, only those of them that are on file, in the list's
    ''' order. Nothing or an empty list gives them all.
    ''' </summary>
    Public Shared Function GetARInfoList(Optional ByVal assetIds As List(Of String) = Nothing) As ARInfoList
        Return Filtered(Function(info) True, assetIds)
    End Function

    ''' <summary>The asset records that can still be disposed of (see ARInfo.LiveStatus), filtered as GetARInfoList.</summary>
    Public Shared Function GetDisposableList(ByVal assetIds As List(Of String)) As ARInfoList
        Return Filtered(Function(info) CDPlan.Disposable(info.Status, info.Disposed), assetIds)
    End Function

    Private Shared Function Filtered(ByVal keep As Func(Of ARInfo, Boolean), ByVal assetIds As List(Of String)) As ARInfoList
        Dim wanted As HashSet(Of String) = Nothing
        If assetIds IsNot Nothing AndAlso assetIds.Count > 0 Then wanted = New HashSet(Of String)(assetIds.Select(Function(id) If(id, String.Empty).Trim))
        Dim result As New ARInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each info As ARInfo In GetARInfoList_Full()
            If (wanted Is Nothing OrElse wanted.Contains(info.AssetCode)) AndAlso keep(info) Then result.Add(info)
        Next
        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
    End Function

    ''' <summary>The asset record of the code; an empty one when the code is not on file.</summary>
    Public Shared Function GetARInfo(ByVal assetCode As String) As ARInfo
        Dim info As ARInfo = Nothing
        If ContainsCode(assetCode, info) Then Return info
        Return ARInfo.EmptyARInfo()
    End Function

    ''' <summary>The asset's name; empty when the code is not on file.</summary>
    Public Shared Function GetDescription(ByVal assetCode As String) As String
        Return GetARInfo(assetCode).Name
    End Function

    Private Shared Function GetARInfoList_Full() As ARInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As ARInfoList = DataPortal.Fetch(Of ARInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, ARInfo)
                For Each info As ARInfo In fresh
                    dic(info.Code) = info
                Next
                _list = fresh
                _dic = dic
            End If
            Return _list
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _list = Nothing
            _dic = Nothing
        End SyncLock
    End Sub

    Private Shared Function GetDic() As Dictionary(Of String, ARInfo)
        GetARInfoList_Full()
        Return _dic
    End Function

    ''' <summary>RetInfo is filled when the key is found and left as it was otherwise.</summary>
    Public Shared Function ContainsCode(ByVal assetCode As String, Optional ByRef RetInfo As ARInfo = Nothing) As Boolean
        Dim found As ARInfo = Nothing
        If Not GetDic().TryGetValue(If(assetCode, String.Empty).Trim, found) Then Return False
        RetInfo = found
        Return True
    End Function

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "AR"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "AR"
    End Function

    ''' <summary>A sheet of assets (depreciation, disposal) sets its own commands.</summary>
    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return New String() {"Report", "Excel"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(AR).ToString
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
                cm.CommandText = "SELECT * FROM velvatix_FA_AR WHERE DTB=@DTB ORDER BY ASSET_CODE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(ARInfo.GetARInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
