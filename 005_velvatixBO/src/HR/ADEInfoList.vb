Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's advance expense lines. One full list is cached
''' for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class ADEInfoList
    Inherits HRInfoListBase(Of ADEInfoList, ADEInfo)

    Private Shared _list As ADEInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(ADE)
        End Get
    End Property

    Public Shared Function GetADEInfoList() As ADEInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of ADEInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing ADE gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetADEInfo(ByVal lineNo As Integer) As ADEInfo
        Dim item As ADEInfo = Nothing
        If ContainsCode(lineNo, item) Then Return item
        Return ADEInfo.EmptyADEInfo(lineNo)
    End Function

    Public Shared Function ContainsCode(ByVal lineNo As Integer, Optional ByRef retInfo As ADEInfo = Nothing) As Boolean
        For Each info As ADEInfo In GetADEInfoList()
            If info.LineNo = lineNo Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>The lines of the list as one table for the reports.</summary>
    Public Function GetMyReportDataset() As List(Of DataTable)
        Return GetDataset()
    End Function

    ''' <summary>The expense lines of one advance, in line order.</summary>
    Public Shared Function GetADEInfoListByADH_No(ByVal advNo As String) As ADEInfoList
        Return Build(From info In GetADEInfoList() Where info.AdvNo.Equals(If(advNo, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Order By info.LineNo)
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
                cm.CommandText = "SELECT * FROM velvatix_ADE WHERE DTB=@DTB ORDER BY LINE_NO"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(ADEInfo.GetADEInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
