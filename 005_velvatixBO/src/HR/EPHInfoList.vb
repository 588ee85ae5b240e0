Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's event processors. One full list is cached for the
''' process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class EPHInfoList
    Inherits HRInfoListBase(Of EPHInfoList, EPHInfo)

    Private Shared _list As EPHInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(EPH)
        End Get
    End Property

    Public Shared Function GetEPHInfoList() As EPHInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of EPHInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetEPHInfoList().GetDataset()
    End Function

    ''' <summary>The main processor of a code (the one without a sub code); an empty entry if there is none.</summary>
    Public Shared Function GetEPHInfo(ByVal ephCode As String) As EPHInfo
        For Each info As EPHInfo In GetEPHInfoList()
            If info.EphCode.Equals(If(ephCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) AndAlso info.EphSub.Length = 0 Then Return info
        Next
        Return EPHInfo.EmptyEPHInfo()
    End Function

    ''' <summary>The processors that run for a code: the main one and its subs in sub code order, suspended ones left out.</summary>
    Public Shared Function GetEventProcessors(ByVal ephCode As String) As List(Of EPHInfo)
        Return (From info In GetEPHInfoList()
                Where info.EphCode.Equals(If(ephCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) AndAlso info.Suspend <> "Y"
                Order By info.EphSub).ToList
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public _DTB As String
        Public Sub New(ByVal dtb As String)
            _DTB = dtb
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_EPH WHERE DTB=@DTB ORDER BY EPH_CODE, EPH_SUB"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(EPHInfo.GetEPHInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
