Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's employee health record pages. One full list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class EHRInfoList
    Inherits HRInfoListBase(Of EHRInfoList, EHRInfo)

    Private Shared _list As EHRInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(EHR)
        End Get
    End Property

    Public Shared Function GetEHRInfoList() As EHRInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of EHRInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing EHR gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetEHRInfo(ByVal pageNo As Integer) As EHRInfo
        Dim item As EHRInfo = Nothing
        If ContainsCode(pageNo, item) Then Return item
        Return EHRInfo.EmptyEHRInfo(pageNo)
    End Function

    Public Shared Function ContainsCode(ByVal pageNo As Integer, Optional ByRef retInfo As EHRInfo = Nothing) As Boolean
        For Each info As EHRInfo In GetEHRInfoList()
            If info.PageNo = pageNo Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetEHRInfoList().GetDataset()
    End Function

    ''' <summary>
    ''' The entries of one employee, in a list of their own.
    ''' </summary>
    Public Shared Function GetEHRInfoListByEmpl(ByVal emplCode As String) As EHRInfoList
        Return Build(From info In GetEHRInfoList() Where info.EmplCode.Equals(If(emplCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase))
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
                cm.CommandText = "SELECT * FROM velvatix_EHR WHERE DTB=@DTB ORDER BY PAGE_NO"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(EHRInfo.GetEHRInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
