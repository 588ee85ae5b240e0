Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO
''' <summary>
''' The purchase requisition types of the current business entity, read once and kept until
''' InvalidateCache or a change of entity.
''' </summary>
<Serializable()> _
Public Class PRTInfoList
    Inherits ReadOnlyListBase(Of PRTInfoList, PRTInfo)

    Private Shared _list As PRTInfoList
    Private Shared _DTB As String = String.Empty

    Private Sub New()
    End Sub

    Public Shared Function GetPRTInfoList() As PRTInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            _DTB = Context.velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of PRTInfoList)(New FilterCriteria(_DTB))
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        ' Reports read the records afresh.
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of PRTInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetPRTInfoList(), Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>The record of that key; an empty one when there is none.</summary>
    Public Shared Function GetPRTInfo(ByVal code As String) As PRTInfo
        Dim info As PRTInfo = PRTInfo.EmptyPRTInfo()
        ContainsCode(code, info)
        Return info
    End Function

    Public Shared Function ContainsCode(ByVal code As String, Optional ByRef RetInfo As PRTInfo = Nothing) As Boolean
        Dim found As PRTInfo = GetPRTInfoList().FirstOrDefault(Function(item) item.PrType = If(code, String.Empty).Trim)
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
                cm.CommandText = "SELECT * FROM velvatix_PRT WHERE DTB=@DTB ORDER BY PR_TYPE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(PRTInfo.GetPRTInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
