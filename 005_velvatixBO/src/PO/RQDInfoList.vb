Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO
''' <summary>
''' The RFQ lines of the current business entity, read once and kept until
''' InvalidateCache or a change of entity.
''' </summary>
<Serializable()> _
Public Class RQDInfoList
    Inherits ReadOnlyListBase(Of RQDInfoList, RQDInfo)

    Private Shared _list As RQDInfoList
    Private Shared _DTB As String = String.Empty

    Private Sub New()
    End Sub

    Public Shared Function GetRQDInfoList() As RQDInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            _DTB = Context.velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of RQDInfoList)(New FilterCriteria(_DTB))
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        ' Reports read the records afresh.
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of RQDInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetRQDInfoList(), Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>The lines of one RfqNo.</summary>
    Public Shared Function GetRQDInfoListByRfqNo(ByVal rfqNo As String) As RQDInfoList
        Return Filter(Function(item) item.RfqNo = rfqNo)
    End Function

    ''' <summary>A new list of the cached records that match.</summary>
    Private Shared Function Filter(ByVal match As Func(Of RQDInfo, Boolean)) As RQDInfoList
        Dim result As New RQDInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each item As RQDInfo In GetRQDInfoList()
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
                cm.CommandText = "SELECT * FROM velvatix_RQD WHERE DTB=@DTB ORDER BY LINE_NO"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(RQDInfo.GetRQDInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
