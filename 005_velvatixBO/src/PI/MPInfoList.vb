Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' Read-only list of the MP rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class MPInfoList
    Inherits ReadOnlyListBase(Of MPInfoList, MPInfo)

    Private Shared _list As MPInfoList
    Private Shared _dic As Dictionary(Of String, MPInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetMPInfoList() As MPInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As MPInfoList = DataPortal.Fetch(Of MPInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, MPInfo)
                For Each info As MPInfo In fresh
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

    Private Shared Function GetDic() As Dictionary(Of String, MPInfo)
        GetMPInfoList()
        Return _dic
    End Function

    ''' <summary>RetInfo is filled when the code is found and left as it was otherwise.</summary>
    Public Shared Function ContainsCode(ByVal code As String, Optional ByRef RetInfo As MPInfo = Nothing) As Boolean
        If String.IsNullOrEmpty(code) Then Return False
        Dim found As MPInfo = Nothing
        If Not GetDic().TryGetValue(code, found) Then Return False
        RetInfo = found
        Return True
    End Function

    ''' <summary>The presets of the movement type, or empty ones (presetting nothing) for a type without.</summary>
    Public Shared Function GetMPInfo(ByVal movementType As String) As MPInfo
        Dim info As MPInfo = Nothing
        If ContainsCode(If(movementType, String.Empty).Trim, info) Then Return info
        Return MPInfo.EmptyMPInfo()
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
                cm.CommandText = "SELECT * FROM velvatix_PI_MP WHERE DTB=@DTB ORDER BY MVMNT_TYPE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(MPInfo.GetMPInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
