Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace SO
''' <summary>
''' The sales definitions of the current business entity, read once and kept until
''' InvalidateCache or a change of entity.
''' </summary>
<Serializable()> _
Public Class SDInfoList
    Inherits ReadOnlyListBase(Of SDInfoList, SDInfo)

    Private Shared _list As SDInfoList
    Private Shared _DTB As String = String.Empty

    Private Sub New()
    End Sub

    Public Shared Function GetSDInfoList() As SDInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            _DTB = Context.velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of SDInfoList)(New FilterCriteria(_DTB))
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>The record of that key; an empty one when there is none.</summary>
    Public Shared Function GetSDInfo(ByVal code As String) As SDInfo
        Dim info As SDInfo = SDInfo.EmptySDInfo()
        ContainsCode(code, info)
        Return info
    End Function

    Public Shared Function ContainsCode(ByVal code As String, Optional ByRef RetInfo As SDInfo = Nothing) As Boolean
        Dim found As SDInfo = GetSDInfoList().FirstOrDefault(Function(item) item.TransType = If(code, String.Empty).Trim)
        If found Is Nothing Then Return False
        RetInfo = found
        Return True
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String
        Public Sub New(ByVal dtb As String)
            Me.DTB = dtb
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_SD WHERE DTB=@DTB ORDER BY TRANS_TYPE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(SDInfo.GetSDInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
