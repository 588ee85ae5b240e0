Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's labour contracts, each as its latest version.
''' One full list is cached for the process and reloaded when the entity changes or InvalidateCache
''' is called.
''' </summary>
<Serializable()> _
Public Class ELCInfoList
    Inherits HRInfoListBase(Of ELCInfoList, ELCInfo)

    Private Shared _list As ELCInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(ELC)
        End Get
    End Property

    Public Shared Function GetELCInfoList() As ELCInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of ELCInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing ELC gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetELCInfo(ByVal ctrNo As String) As ELCInfo
        Dim item As ELCInfo = Nothing
        If ContainsCode(ctrNo, item) Then Return item
        Return ELCInfo.EmptyELCInfo(ctrNo)
    End Function

    Public Shared Function ContainsCode(ByVal ctrNo As String, Optional ByRef retInfo As ELCInfo = Nothing) As Boolean
        For Each info As ELCInfo In GetELCInfoList()
            If info.CtrNo.Equals(If(ctrNo, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetELCInfoList().GetDataset()
    End Function

    ''' <summary>
    ''' The entries of one employee, in a list of their own.
    ''' </summary>
    Public Shared Function GetELCInfoListByEmpl(ByVal emplCode As String) As ELCInfoList
        Return Build(From info In GetELCInfoList() Where info.EmplCode.Equals(If(emplCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase))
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
                cm.CommandText = "SELECT * FROM velvatix_ELC WHERE DTB=@DTB ORDER BY CTR_NO, VERSION DESC"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    ' A contract is listed as its latest version, the first of its rows.
                    While dr.Read
                        Dim info As ELCInfo = ELCInfo.GetELCInfo(dr)
                        If Count = 0 OrElse Not Me(Count - 1).CtrNo.Equals(info.CtrNo) Then Add(info)
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
