Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.UsrMan

Namespace HR
''' <summary>
''' Read-only list of the current business entity's employees. One full list is cached for the
''' process and reloaded when the entity changes or InvalidateCache is called; the public getters
''' hand out new lists of the employees the user's data access group may see.
''' </summary>
<Serializable()> _
Public Class EMPInfoList
    Inherits HRInfoListBase(Of EMPInfoList, EMPInfo)

    Private Shared _list As EMPInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(EMP)
        End Get
    End Property

    Private Shared Function GetFullList() As EMPInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of EMPInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    ''' <summary>The employees whose data access group the user may see.</summary>
    Public Shared Function GetEMPInfoList() As EMPInfoList
        Return Build(From info In GetFullList() Where DAG.CanAccess(info.DataAccessGroup))
    End Function

    ''' <summary>
    ''' The employees a saved query selects: the query runs as it is written and its EMPL_CODE column
    ''' picks the entries, in the query's order.
    ''' </summary>
    Public Shared Function GetEMPInfoListByQD(ByVal qd As SQLBuilder.QD) As EMPInfoList
        Return Build(From code In QueryKeys(qd, "EMPL_CODE") Where ContainsCode(code) Select GetEMPInfo(code))
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' No access-group check here. A missing employee gives an empty entry that holds only the code,
    ''' never Nothing.
    ''' </summary>
    Public Shared Function GetEMPInfo(ByVal emplCode As String) As EMPInfo
        Dim item As EMPInfo = Nothing
        If ContainsCode(emplCode, item) Then Return item
        Return EMPInfo.EmptyEMPInfo(emplCode)
    End Function

    Public Shared Function ContainsCode(ByVal emplCode As String, Optional ByRef retInfo As EMPInfo = Nothing) As Boolean
        For Each info As EMPInfo In GetFullList()
            If info.EmplCode.Equals(If(emplCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetEMPInfoList().GetDataset()
    End Function

    ''' <summary>
    ''' A copy of the list for display, each analysis code (categories E0 to E9) followed by its
    ''' description; the cached entries keep their codes.
    ''' </summary>
    Public Function Add_E_Code_Descriptions() As EMPInfoList
        Return Build(From info In Me Select info.WithCodeDescriptions())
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
                cm.CommandText = "SELECT * FROM velvatix_EMP WHERE DTB=@DTB ORDER BY EMPL_CODE"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(EMPInfo.GetEMPInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
