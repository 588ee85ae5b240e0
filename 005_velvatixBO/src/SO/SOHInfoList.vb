Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace SO
''' <summary>
''' The sales orders of the current business entity with their totals, read once and kept until
''' InvalidateCache or a change of entity.
''' </summary>
<Serializable()> _
Public Class SOHInfoList
    Inherits ReadOnlyListBase(Of SOHInfoList, SOHInfo)
    Implements IQueryWorkSheet

    Private Shared _list As SOHInfoList
    Private Shared _DTB As String = String.Empty

    Private Sub New()
    End Sub

    Public Shared Function GetSOHInfoList() As SOHInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            _DTB = Context.velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of SOHInfoList)(New FilterCriteria(_DTB))
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>The order of that reference read from the database, not the cache; an empty one when there is none.</summary>
    Public Shared Function GetSOHInfo_Direct(ByVal transRef As String) As SOHInfo
        Dim orders As SOHInfoList = DataPortal.Fetch(Of SOHInfoList)(New FilterCriteria(Context.velvatixContext.CurrentBECode, If(transRef, String.Empty).Trim))
        If orders.Count = 0 Then Return SOHInfo.EmptySOHInfo()
        Return orders(0)
    End Function

    ''' <summary>
    ''' The orders a saved query selects: those whose TransRef is in the query's result.
    ''' </summary>
    Public Shared Function GetSOHInfoListByQD(ByVal qd As SQLBuilder.QD) As SOHInfoList
        Dim keys As New HashSet(Of String)
        For Each row As DataRow In qd.Extract(String.Empty, String.Empty).Rows
            keys.Add(PO.RowImport.Text(row, "TransRef"))
        Next
        Return Filter(Function(item) keys.Contains(item.TransRef))
    End Function

    ''' <summary>A new list of the cached records that match.</summary>
    Private Shared Function Filter(ByVal match As Func(Of SOHInfo, Boolean)) As SOHInfoList
        Dim result As New SOHInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each item As SOHInfo In GetSOHInfoList()
            If match(item) Then result.Add(item)
        Next
        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String
        Public TransRef As String
        Public Sub New(ByVal dtb As String, Optional ByVal transRef As String = Nothing)
            Me.DTB = dtb
            Me.TransRef = transRef
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                ' Each order comes with its totals: the count of its lines and their value.
                cm.CommandText = "SELECT h.*, " & _
                    "(SELECT COUNT(*) FROM velvatix_SOD d WHERE d.DTB=h.DTB AND d.TRANS_REF=h.TRANS_REF) AS LINE_COUNT, " & _
                    "(SELECT COALESCE(SUM(d.SALE_QTY * d.UNIT_SALE), 0) FROM velvatix_SOD d WHERE d.DTB=h.DTB AND d.TRANS_REF=h.TRANS_REF) AS ORDER_VALUE " & _
                    "FROM velvatix_SOH h WHERE h.DTB=@DTB"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                If criteria.TransRef IsNot Nothing Then
                    cm.CommandText &= " AND h.TRANS_REF=@TRANS_REF"
                    cm.Parameters.AddWithValue("@TRANS_REF", criteria.TransRef)
                End If
                cm.CommandText &= " ORDER BY h.TRANS_REF"
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(SOHInfo.GetSOHInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

#Region " IQueryWorkSheet "
    ''' <summary>The list is read-only: its records are changed on their own screens.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "SOHInfoList"
    End Function

    ''' <summary>The list takes no locks, so there is none to release.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "SO"
    End Function

    ''' <summary>The records' name, which their permissions are keyed by.</summary>
    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(SOH).ToString
    End Function

    ''' <summary>The sales orders' list makes and opens orders, shows their lines and releases, verifies, rejects or deletes them.</summary>
    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"Create", "Amend", "Select", "Detail", "Delete", "|", "Release", "Verify", "Reject", "|", "Refresh"}
    End Function

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function
#End Region

End Class
End Namespace
