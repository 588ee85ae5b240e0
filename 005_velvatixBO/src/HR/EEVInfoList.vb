Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's employee events. One full list is cached for the
''' process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class EEVInfoList
    Inherits HRInfoListBase(Of EEVInfoList, EEVInfo)

    Private Shared _list As EEVInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(EEV)
        End Get
    End Property

    Protected Overrides Function Commands() As String()
        Return {"Create", "Amend", "Delete", "Lock", "Seperator", "Report", "Excel"}
    End Function

    Public Shared Function GetEEVInfoList() As EEVInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of EEVInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing EEV gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetEEVInfo(ByVal lineNo As Integer) As EEVInfo
        Dim item As EEVInfo = Nothing
        If ContainsCode(lineNo, item) Then Return item
        Return EEVInfo.EmptyEEVInfo(lineNo)
    End Function

    Public Shared Function ContainsCode(ByVal lineNo As Integer, Optional ByRef retInfo As EEVInfo = Nothing) As Boolean
        For Each info As EEVInfo In GetEEVInfoList()
            If info.LineNo = lineNo Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetEEVInfoList().GetDataset()
    End Function

    ''' <summary>
    ''' The entries of one employee, in a list of their own.
    ''' </summary>
    Public Shared Function GetEEVInfoListByEmpl(ByVal emplCode As String) As EEVInfoList
        Return Build(From info In GetEEVInfoList() Where info.EmplCode.Equals(If(emplCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Shared Function GetEEVInfoListByQD(ByVal qd As SQLBuilder.QD) As EEVInfoList
        Return Build(From key In QueryKeys(qd, "LINE_NO") Where ContainsCode(key.ToInteger) Select GetEEVInfo(key.ToInteger))
    End Function

    ''' <summary>
    ''' The events whose properties match the filters: a key names a property, with or without
    ''' underscores and in any case ("Event_Type" is EventType), and the entry's value must equal the
    ''' filter's. Keys that name no property (such as "layout" or "window") are left out.
    ''' </summary>
    Public Shared Function GetEEVInfoListByDic(ByVal filters As Dictionary(Of String, String)) As EEVInfoList
        Dim properties = GetType(EEVInfo).GetProperties()
        Dim matches = (From filter In filters
                       Let prop = properties.FirstOrDefault(Function(p) p.Name.Equals(filter.Key.Replace("_", String.Empty), StringComparison.OrdinalIgnoreCase))
                       Where prop IsNot Nothing Select prop, filter.Value).ToList
        Return Build(From info In GetEEVInfoList()
                     Where matches.All(Function(m) Convert.ToString(m.prop.GetValue(info, Nothing)).Equals(If(m.Value, String.Empty).Trim, StringComparison.OrdinalIgnoreCase)))
    End Function

    Public Shared Function EmptyEEVInfoList() As EEVInfoList
        Return Build(New EEVInfo() {})
    End Function

    ''' <summary>A list of the given events, for a sheet that picked them itself.</summary>
    Public Shared Function BuildList(ByVal items As IEnumerable(Of EEVInfo)) As EEVInfoList
        Return Build(items)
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
                cm.CommandText = "SELECT * FROM velvatix_EEV WHERE DTB=@DTB ORDER BY LINE_NO"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(EEVInfo.GetEEVInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
