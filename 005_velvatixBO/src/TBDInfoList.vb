Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

''' <summary>
''' A data table a file may be transferred into (TransferIn), by code: a velvatix_RFMSC row of the
''' current entity with table code TBD, whose KEY_FIELDS is the code and LOOKUP the description.
''' </summary>
<Serializable()> _
Public Class TBDInfo
    Inherits ReadOnlyBase(Of TBDInfo)

    Friend Const VELVATIX_TB As String = "TBD"

    Private _code As String = String.Empty
    Private _description As String = String.Empty

    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _description
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

    Friend Sub New(ByVal dr As SafeDataReader)
        _code = dr.GetString("KEY_FIELDS").Trim
        _description = dr.GetString("LOOKUP").Trim
    End Sub
End Class

''' <summary>The data tables of the current entity, cached until InvalidateCache.</summary>
<Serializable()> _
Public Class TBDInfoList
    Inherits ReadOnlyListBase(Of TBDInfoList, TBDInfo)

    Private Shared _list As TBDInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetTBDInfoList() As TBDInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of TBDInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>The description of the table; its code when it has none or is not listed.</summary>
    Public Shared Function GetDescription(ByVal code As String) As String
        Dim info As TBDInfo = GetTBDInfoList().FirstOrDefault(Function(t) t.Code.Equals(If(code, String.Empty).Trim, StringComparison.OrdinalIgnoreCase))
        If info Is Nothing OrElse info.Description.Length = 0 Then Return code
        Return info.Description
    End Function

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB = @VELVATIX_DB AND VELVATIX_TB = @VELVATIX_TB ORDER BY KEY_FIELDS"
                    cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                    cm.Parameters.AddWithValue("@VELVATIX_TB", TBDInfo.VELVATIX_TB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(New TBDInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub
End Class
