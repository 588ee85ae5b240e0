Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO
''' <summary>
''' The purchase requisitions of the current business entity, read once and kept until
''' InvalidateCache or a change of entity.
''' </summary>
<Serializable()> _
Public Class PRHInfoList
    Inherits ReadOnlyListBase(Of PRHInfoList, PRHInfo)

    Private Shared _list As PRHInfoList
    Private Shared _DTB As String = String.Empty

    Private Sub New()
    End Sub

    Public Shared Function GetPRHInfoList() As PRHInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            _DTB = Context.velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of PRHInfoList)(New FilterCriteria(_DTB))
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        ' Reports read the records afresh.
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of PRHInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetPRHInfoList(), Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>The record of that key; an empty one when there is none.</summary>
    Public Shared Function GetPRHInfo(ByVal code As String) As PRHInfo
        Dim info As PRHInfo = PRHInfo.EmptyPRHInfo()
        ContainsCode(code, info)
        Return info
    End Function

    Public Shared Function ContainsCode(ByVal code As String, Optional ByRef RetInfo As PRHInfo = Nothing) As Boolean
        Dim found As PRHInfo = GetPRHInfoList().FirstOrDefault(Function(item) item.PrNo = If(code, String.Empty).Trim)
        If found Is Nothing Then Return False
        RetInfo = found
        Return True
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
                cm.CommandText = "SELECT * FROM velvatix_PRH WHERE DTB=@DTB ORDER BY PR_NO"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(PRHInfo.GetPRHInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
