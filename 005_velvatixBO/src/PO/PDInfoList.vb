Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO
''' <summary>
''' The purchase definitions of the current business entity, read once and kept until
''' InvalidateCache or a change of entity.
''' </summary>
<Serializable()> _
Public Class PDInfoList
    Inherits ReadOnlyListBase(Of PDInfoList, PDInfo)

    Private Shared _list As PDInfoList
    Private Shared _DTB As String = String.Empty

    Private Sub New()
    End Sub

    Public Shared Function GetPDInfoList() As PDInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            _DTB = Context.velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of PDInfoList)(New FilterCriteria(_DTB))
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>The definition of a transaction type; an empty one when there is none.</summary>
    Public Shared Function GetPDInfo(ByVal transType As String) As PDInfo
        Dim info As PDInfo = PDInfo.EmptyPDInfo()
        ContainsCode(transType, info)
        Return info
    End Function

    Public Shared Function ContainsCode(ByVal transType As String, Optional ByRef RetInfo As PDInfo = Nothing) As Boolean
        Dim found As PDInfo = GetPDInfoList().FirstOrDefault(Function(item) item.TransType = If(transType, String.Empty).Trim)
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
                cm.CommandText = "SELECT * FROM velvatix_PD WHERE DTB=@DTB ORDER BY TRANS_TYPE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(PDInfo.GetPDInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
