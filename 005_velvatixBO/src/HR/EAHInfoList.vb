Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's employee appraisals. One full list is cached for the
''' process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class EAHInfoList
    Inherits HRInfoListBase(Of EAHInfoList, EAHInfo)

    Private Shared _list As EAHInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(EAH)
        End Get
    End Property

    Protected Overrides Function Commands() As String()
        Return {"Create", "Amend", "Delete", "Lock", "UnLock", "GenerateList", "AmendDetails", "Seperator", "Report", "Excel"}
    End Function

    Public Shared Function GetEAHInfoList() As EAHInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of EAHInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing EAH gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetEAHInfo(ByVal appraisalNo As Integer) As EAHInfo
        Dim item As EAHInfo = Nothing
        If ContainsCode(appraisalNo, item) Then Return item
        Return EAHInfo.EmptyEAHInfo(appraisalNo)
    End Function

    Public Shared Function ContainsCode(ByVal appraisalNo As Integer, Optional ByRef retInfo As EAHInfo = Nothing) As Boolean
        For Each info As EAHInfo In GetEAHInfoList()
            If info.AppraisalNo = appraisalNo Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetEAHInfoList().GetDataset()
    End Function

    ''' <summary>
    ''' The entries of one employee, in a list of their own.
    ''' </summary>
    Public Shared Function GetEAHInfoListByEmpl(ByVal emplCode As String) As EAHInfoList
        Return Build(From info In GetEAHInfoList() Where info.EmplCode.Equals(If(emplCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Shared Function GetEAHInfoListByQD(ByVal qd As SQLBuilder.QD) As EAHInfoList
        Return Build(From key In QueryKeys(qd, "APPRAISAL_NO") Where ContainsCode(key.ToInteger) Select GetEAHInfo(key.ToInteger))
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
                cm.CommandText = "SELECT * FROM velvatix_EAH WHERE DTB=@DTB ORDER BY APPRAISAL_NO"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(EAHInfo.GetEAHInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
