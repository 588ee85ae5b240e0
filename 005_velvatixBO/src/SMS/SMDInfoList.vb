Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper.Context

Namespace SMS
''' <summary>
''' The SMS definitions of the current business entity, cached in a shared field until
''' InvalidateCache or a change of entity.
''' </summary>
<Serializable()> _
Public Class SMDInfoList
    Inherits ReadOnlyListBase(Of SMDInfoList, SMDInfo)

    Private Shared _list As SMDInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetSMDInfoList() As SMDInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of SMDInfoList)(New FilterCriteria(_DTB))
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' Never Nothing: a code that is not defined gets an empty info, which refuses to run.
    ''' </summary>
    Public Shared Function GetSMDInfo(ByVal pCode As String) As SMDInfo
        For Each info As SMDInfo In GetSMDInfoList()
            If info.Code.Equals(If(pCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then Return info
        Next
        Return SMDInfo.EmptySMDInfo(pCode)
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String
        Public Sub New(ByVal pDTB As String)
            DTB = pDTB
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager()
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB"
                    cm.Parameters.AddWithValue("@VELVATIX_DB", criteria.DTB)
                    cm.Parameters.AddWithValue("@VELVATIX_TB", RFMSC_TB.SMSDefinition)
                    Using dr As New SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            Add(SMDInfo.GetSMDInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub
End Class
End Namespace
