Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports System.Data.SqlClient

Namespace Apps
''' <summary>
''' One application developer, a row of velvatix_APPS_DEVELOPER keyed by DEVELOPER_ID. DEVInfoList
''' exports it through GetBO.
''' </summary>
<Serializable()> _
Public Class DEV
    Inherits BusinessBase(Of DEV)

    Private _developerId As String = String.Empty
    Private _description As String = String.Empty

    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property DeveloperId() As String
        Get
            Return _developerId
        End Get
    End Property

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Description", True)
            If value Is Nothing Then value = String.Empty
            If Not _description.Equals(value) Then
                _description = value
                PropertyHasChanged("Description")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _developerId
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>
    ''' When no row matches, the object comes back new with only the id set.
    ''' </summary>
    Public Shared Function GetBO(ByVal ID As String) As DEV
        Return DataPortal.Fetch(Of DEV)(New Criteria(ID.Trim))
    End Function

    <Serializable()> _
    Private Class Criteria
        Public _developerId As String = String.Empty
        Public Sub New(ByVal pDeveloperId As String)
            _developerId = pDeveloperId
        End Sub
    End Class

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _developerId = criteria._developerId
        Using cn As ConnectionManager = ConnectionManager.GetManager()
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_APPS_DEVELOPER WHERE DEVELOPER_ID=@DEVELOPER_ID"
                cm.Parameters.AddWithValue("@DEVELOPER_ID", _developerId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then
                        _description = dr.GetString("DESCRIPTION").TrimEnd
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub
End Class

''' <summary>
''' Read-only copy of one velvatix_APPS_DEVELOPER row, an item of DEVInfoList. Its code is the
''' developer id.
''' </summary>
<Serializable()> _
Public Class DEVInfo
    Inherits ReadOnlyBase(Of DEVInfo)

    Private _developerId As String = String.Empty
    Private _description As String = String.Empty

    Public ReadOnly Property Code() As String
        Get
            Return _developerId
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _description
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _developerId
    End Function

    Friend Shared Function GetDEVInfo(ByVal dr As SafeDataReader) As DEVInfo
        Return New DEVInfo() With {._developerId = dr.GetString("DEVELOPER_ID").TrimEnd, ._description = dr.GetString("DESCRIPTION").TrimEnd}
    End Function

    ''' <summary>
    ''' Placeholder holding only the id, the not-found result of DEVInfoList.
    ''' </summary>
    Friend Shared Function EmptyDEVInfo(ByVal pDeveloperId As String) As DEVInfo
        Return New DEVInfo() With {._developerId = pDeveloperId}
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub
End Class
End Namespace
