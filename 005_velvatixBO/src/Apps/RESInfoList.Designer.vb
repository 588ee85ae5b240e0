Imports Csla
Imports System.Data.SqlClient
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Apps
<Serializable()> _
Public Class RESInfoList
  Inherits ReadOnlyListBase(Of RESInfoList, RESInfo)

#Region " Business Methods "


#Region " Business Methods BO"

    Public Shared Function TransferOut(Code_From As String, Code_To As String, FileName As String) As Integer
        Dim dt As New DataTable(GetType(RES).ToString)
        Dim oda As New Csla.Data.ObjectAdapter
        For Each d As RESInfo In GetRESInfoList()
            If (d.Code >= Code_From AndAlso d.Code <= Code_To) Then
                oda.Fill(dt, RES.GetBO(d.ToString))
            End If
        Next
        Try
            dt.Columns.Remove("IsNew")
            dt.Columns.Remove("IsValid")
            dt.Columns.Remove("IsSavable")
            dt.Columns.Remove("IsDeleted")
            dt.Columns.Remove("IsDirty")
            dt.Columns.Remove("BrokenRulesCollection")
        Catch ex As Exception
        End Try
        For Each col As DataColumn In dt.Columns
            col.ColumnMapping = MappingType.Attribute
        Next
        dt.WriteXml(FileName)
        Return dt.Rows.Count
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim myList As List(Of RESInfo) = GetRESInfoList().ToList()
        Dim shredder As New ObjectShredder(Of RESInfo)
        Dim dsResult = New List(Of DataTable)
        dsResult.Add(shredder.Shred(myList, Nothing, LoadOption.OverwriteChanges))
        Return dsResult
    End Function

    Private Sub New()
        _DTB = velvatixContext.CurrentBECode()
    End Sub

    ''' <summary>
    '''	Get item from cache by new object instance or add new one to cache and return This if criteria not exists
    ''' </summary>
    ''' <param name="pCode">Criteria's Code property value of object to get</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetRESInfo(pCode As String) As RESInfo
        Dim retInfo As RESInfo = RESInfo.EmptyRESInfo(pCode)
        ContainsCode(pCode, retInfo)
        Return retInfo
    End Function

    ''' <summary>
    '''	Get Description of object in cache by new object instance or add new one to cache and return This if criteria not exists
    ''' </summary>
    ''' <param name="pCode">Criteria's Code property value of object to get</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetDescription(pCode As String) As String
        Return GetRESInfo(pCode).Description
    End Function

    Public Shared Function GetRESInfoList() As RESInfoList
        Dim result As New RESInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False

        For Each info As RESInfo In GetRESInfoList_Full()
            ' Check DAG
            If (velvatix.UsrMan.DAG.CanAccess(info.Dag)) Then
                result.Add(info)
            End If
        Next

        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
    End Function

    Public Shared Function GetRESInfoList_Full() As RESInfoList
        If _list Is Nothing Or _DTB <> velvatixContext.CurrentBECode() Then
            _DTB = velvatixContext.CurrentBECode()
            _resDic = Nothing
            _list = DataPortal.Fetch(Of RESInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    ''' <summary>
    ''' Invalidate cache
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub InvalidateCache()
        _list = Nothing
        _resDic = Nothing
    End Sub

    ''' <summary>
    ''' Check if List contains an Item with Code = pCode
    ''' </summary>
    ''' <param name="pCode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ContainsCode(pCode As String, Optional ByRef RetInfo As RESInfo = Nothing) As Boolean
        RetInfo = RESInfo.EmptyRESInfo(pCode)
        If GetRESDic.ContainsKey(pCode) Then
            RetInfo = GetRESDic()(pCode)
            Return True
        End If
        Return False
    End Function

#End Region
    
#End Region

#Region " Data Access "

    <Serializable()> _
     Private Class FilterCriteria
    End Class

    ''' <summary>
    '''	Load all object
    ''' </summary>
    ''' <param name="criteria">Filter</param>
    ''' <remarks></remarks>
    Private Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
       SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As New SqlConnection(Database.LanletecConnection)
                cn.Open()
                Using cm As SqlCommand = cn.CreateCommand()
                    cm.CommandType = CommandType.Text
                    cm.CommandText = <SqlText>SELECT * FROM velvatix_RESOURCES_<%= _DTB %></SqlText>.Value.Trim()
                    Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Dim info As RESInfo = RESInfo.GetRESInfo(dr)
                            Add(info)
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub

#End Region

#Region "Singleton"
    Private Shared _list As RESInfoList
    Private Shared _resDic As Dictionary(Of String, RESInfo)

    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object
    Private Shared Function GetRESDic() As Dictionary(Of String, RESInfo)
        If _resDic Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode() Then
            Dim dic As New Dictionary(Of String, RESInfo)
            For Each o As RESInfo In GetRESInfoList()
                dic.Add(o.Code, o)
            Next
            _resDic = dic
        End If
        Return _resDic
    End Function
#End Region

End Class
End Namespace
