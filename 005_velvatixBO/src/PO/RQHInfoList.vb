Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO
''' <summary>
''' The requests for quotation (RFQ) of the current business entity, read once and kept until
''' InvalidateCache or a change of entity.
''' </summary>
<Serializable()> _
Public Class RQHInfoList
    Inherits ReadOnlyListBase(Of RQHInfoList, RQHInfo)
    Implements IQueryWorkSheet

    Private Shared _list As RQHInfoList
    Private Shared _DTB As String = String.Empty

    Private Sub New()
    End Sub

    Public Shared Function GetRQHInfoList() As RQHInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            _DTB = Context.velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of RQHInfoList)(New FilterCriteria(_DTB))
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        ' Reports read the records afresh.
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of RQHInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetRQHInfoList(), Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>The record of that key; an empty one when there is none.</summary>
    Public Shared Function GetRQHInfo(ByVal code As String) As RQHInfo
        Dim info As RQHInfo = RQHInfo.EmptyRQHInfo()
        ContainsCode(code, info)
        Return info
    End Function

    Public Shared Function ContainsCode(ByVal code As String, Optional ByRef RetInfo As RQHInfo = Nothing) As Boolean
        Dim found As RQHInfo = GetRQHInfoList().FirstOrDefault(Function(item) item.RfqNo = If(code, String.Empty).Trim)
        If found Is Nothing Then Return False
        RetInfo = found
        Return True
    End Function

    ''' <summary>The requests for quotation of one PrNo.</summary>
    Public Shared Function GetRQHInfoListByPrNo(ByVal prNo As String) As RQHInfoList
        Return Filter(Function(item) item.PrNo = prNo)
    End Function
    ''' <summary>
    ''' The requests for quotation a saved query selects: those whose RfqNo is in the query's result.
    ''' </summary>
    Public Shared Function GetRQHInfoListByQD(ByVal qd As SQLBuilder.QD) As RQHInfoList
        Dim keys As New HashSet(Of String)
        For Each row As DataRow In qd.Extract(String.Empty, String.Empty).Rows
            keys.Add(RowImport.Text(row, "RfqNo"))
        Next
        Return Filter(Function(item) keys.Contains(item.RfqNo))
    End Function

    ''' <summary>A new list of the cached records that match.</summary>
    Private Shared Function Filter(ByVal match As Func(Of RQHInfo, Boolean)) As RQHInfoList
        Dim result As New RQHInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each item As RQHInfo In GetRQHInfoList()
            If match(item) Then result.Add(item)
        Next
        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String
        Public Sub New(ByVal dtb As String)
            Me.DTB = dtb
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_RQH WHERE DTB=@DTB ORDER BY RFQ_NO"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(RQHInfo.GetRQHInfo(dr))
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
        Return "RQHInfoList"
    End Function

    ''' <summary>The list takes no locks, so there is none to release.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "RQH"
    End Function

    ''' <summary>The records' name, which their permissions are keyed by.</summary>
    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(RQH).ToString
    End Function

    ''' <summary>The quotations' list makes, opens and deletes quotations and reports them.</summary>
    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"Create", "Amend", "Select", "Delete", "|", "Report", "Excel", "|", "Refresh"}
    End Function

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function
#End Region

End Class
End Namespace
