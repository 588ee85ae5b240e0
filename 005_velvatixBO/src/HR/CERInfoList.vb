Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's employee certificates. One full list is cached
''' for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class CERInfoList
    Inherits HRInfoListBase(Of CERInfoList, CERInfo)

    Private Shared _list As CERInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(CER)
        End Get
    End Property

    Public Shared Function GetCERInfoList() As CERInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of CERInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing CER gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetCERInfo(ByVal cerNo As String) As CERInfo
        Dim item As CERInfo = Nothing
        If ContainsCode(cerNo, item) Then Return item
        Return CERInfo.EmptyCERInfo(cerNo)
    End Function

    Public Shared Function ContainsCode(ByVal cerNo As String, Optional ByRef retInfo As CERInfo = Nothing) As Boolean
        For Each info As CERInfo In GetCERInfoList()
            If info.CerNo.Equals(If(cerNo, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetCERInfoList().GetDataset()
    End Function

    ''' <summary>
    ''' The entries of one employee, in a list of their own.
    ''' </summary>
    Public Shared Function GetCERInfoListByEmpl(ByVal emplCode As String) As CERInfoList
        Return Build(From info In GetCERInfoList() Where info.EmplCode.Equals(If(emplCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase))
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
                cm.CommandText = "SELECT * FROM velvatix_CER WHERE DTB=@DTB ORDER BY CER_NO"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(CERInfo.GetCERInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
