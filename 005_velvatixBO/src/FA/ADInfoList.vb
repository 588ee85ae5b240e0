Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' Read-only list of the AD rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class ADInfoList
    Inherits ReadOnlyListBase(Of ADInfoList, ADInfo)

    Private Shared _list As ADInfoList
    Private Shared _dic As Dictionary(Of String, ADInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetADInfoList() As ADInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As ADInfoList = DataPortal.Fetch(Of ADInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, ADInfo)
                For Each info As ADInfo In fresh
                    dic(info.Code) = info
                Next
                _list = fresh
                _dic = dic
            End If
            Return _list
        End SyncLock
    End Function

    ''' <summary>The detail pages of one asset, in page order.</summary>
    Public Shared Function GetADInfoListByAssetCode(ByVal assetCode As String) As ADInfoList
        assetCode = If(assetCode, String.Empty).Trim
        Dim result As New ADInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each info As ADInfo In GetADInfoList()
            If info.AssetCode.Equals(assetCode, StringComparison.OrdinalIgnoreCase) Then result.Add(info)
        Next
        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _list = Nothing
            _dic = Nothing
        End SyncLock
    End Sub

    Private Shared Function GetDic() As Dictionary(Of String, ADInfo)
        GetADInfoList()
        Return _dic
    End Function

    ''' <summary>RetInfo is filled when the key is found and left as it was otherwise.</summary>
    Public Shared Function ContainsCode(ByVal assetCode As String, ByVal page As String, Optional ByRef RetInfo As ADInfo = Nothing) As Boolean
        Dim found As ADInfo = Nothing
        If Not GetDic().TryGetValue(String.Format("{0}:{1}", assetCode, page), found) Then Return False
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
                cm.CommandText = "SELECT * FROM velvatix_FA_AD WHERE DTB=@DTB ORDER BY ASSET_CODE, PAGE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(ADInfo.GetADInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
