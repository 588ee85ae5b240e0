Imports Csla
Imports Csla.Data

Namespace Global.velvatix.UsrMan
''' <summary>
''' Read-only copy of one OP (without its lines), an item of OPInfoList.
''' </summary>
<Serializable()> _
Public Class OPInfo
    Inherits ReadOnlyBase(Of OPInfo)

    Private _roleId As String = String.Empty
    Private _dtb As String = String.Empty
    Private _defaultPermission As String = String.Empty

    Public ReadOnly Property RoleId() As String
        Get
            Return _roleId
        End Get
    End Property

    Public ReadOnly Property Dtb() As String
        Get
            Return _dtb
        End Get
    End Property

    Public ReadOnly Property DefaultPermission() As String
        Get
            Return _defaultPermission
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _roleId, _dtb)
    End Function

    Friend Shared Function GetOPInfo(ByVal dr As SafeDataReader) As OPInfo
        Return New OPInfo() With {._roleId = dr.GetString("ROLE_ID").Trim, ._dtb = dr.GetString("DTB").Trim,
            ._defaultPermission = dr.GetString("DEFAULT_PERMISSION").Trim}
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub
End Class
End Namespace
