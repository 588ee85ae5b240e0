Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's payroll entries. One full list is cached for the
''' process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class EPRInfoList
    Inherits HRInfoListBase(Of EPRInfoList, EPRInfo)

    Private Shared _list As EPRInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(EPR)
        End Get
    End Property

    Public Shared Function GetEPRInfoList() As EPRInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of EPRInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetEPRInfoList().GetDataset()
    End Function

    ''' <summary>
    ''' The entries of one employee, in a list of their own.
    ''' </summary>
    Public Shared Function GetByEmpl(ByVal emplCode As String) As EPRInfoList
        Return Build(From info In GetEPRInfoList() Where info.EmplCode.Equals(If(emplCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase))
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
                cm.CommandText = "SELECT * FROM velvatix_EPR WHERE DTB=@DTB ORDER BY JRNAL_NO, JRNAL_LINE"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(EPRInfo.GetEPRInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
