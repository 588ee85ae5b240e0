Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' Read-only list of the ART rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class ARTInfoList
    Inherits ReadOnlyListBase(Of ARTInfoList, ARTInfo)

    Private Shared _list As ARTInfoList
    Private Shared _dic As Dictionary(Of String, ARTInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetARTInfoList() As ARTInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As ARTInfoList = DataPortal.Fetch(Of ARTInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, ARTInfo)
                For Each info As ARTInfo In fresh
                    dic(info.Code) = info
                Next
                _list = fresh
                _dic = dic
            End If
            Return _list
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _list = Nothing
            _dic = Nothing
        End SyncLock
    End Sub

    Private Shared Function GetDic() As Dictionary(Of String, ARTInfo)
        GetARTInfoList()
        Return _dic
    End Function

    ''' <summary>RetInfo is filled when the key is found and left as it was otherwise.</summary>
    Public Shared Function ContainsCode(ByVal assetTemplate As String, Optional ByRef RetInfo As ARTInfo = Nothing) As Boolean
        Dim found As ARTInfo = Nothing
        If Not GetDic().TryGetValue(assetTemplate, found) Then Return False
        RetInfo = found
        Return True
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String
        Public Sub New(ByVal pDTB As String)
            DTB = pDTB
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_FA_ART WHERE DTB=@DTB ORDER BY ASSET_TEMPLATE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(ARTInfo.GetARTInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
