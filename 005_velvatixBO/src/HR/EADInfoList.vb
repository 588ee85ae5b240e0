Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's appraisal topics. One full list is cached for the
''' process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class EADInfoList
    Inherits HRInfoListBase(Of EADInfoList, EADInfo)

    Private Shared _list As EADInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(EAD)
        End Get
    End Property

    Protected Overrides Function Commands() As String()
        Return {"Create", "Amend", "Lock", "UnLock", "GenerateList", "Seperator", "Report", "Excel"}
    End Function

    Public Shared Function GetEADInfoList() As EADInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of EADInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing EAD gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetEADInfo(ByVal lineNo As Integer) As EADInfo
        Dim item As EADInfo = Nothing
        If ContainsCode(lineNo, item) Then Return item
        Return EADInfo.EmptyEADInfo(lineNo)
    End Function

    Public Shared Function ContainsCode(ByVal lineNo As Integer, Optional ByRef retInfo As EADInfo = Nothing) As Boolean
        For Each info As EADInfo In GetEADInfoList()
            If info.LineNo = lineNo Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetEADInfoList().GetDataset()
    End Function

    ''' <summary>The topics of one appraisal, in line order.</summary>
    Public Shared Function GetEADInfoListByAppraisalNo(ByVal appraisalNo As Integer) As EADInfoList
        Return Build(From info In GetEADInfoList() Where info.AppraisalNo = appraisalNo Order By info.LineNo)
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
                cm.CommandText = "SELECT * FROM velvatix_EAD WHERE DTB=@DTB ORDER BY LINE_NO"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(EADInfo.GetEADInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
