Imports System.Data.SqlClient
Imports Csla
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Global.velvatix.UsrMan
''' <summary>
''' Permission check of the current user: the OP of the user's operator group in the current
''' business entity decides. A key with a line of "Y" or "N" takes it, any other key the OP's
''' default; a group with no OP in the entity, and the super user, may do everything.
''' </summary>
Public Module Permission
    Private Const CacheKey As String = "__permissionDic_"
    Private Const DefaultKey As String = "*"

    Public Function isPermited(ByVal pPermission As String) As Boolean
        If Database.SuperUser.Equals(velvatixContext.CurrentUserCode, StringComparison.OrdinalIgnoreCase) Then Return True
        Dim permissions As Dictionary(Of String, String) = GetPermissionDic()
        Dim v As String = Nothing
        If Not permissions.TryGetValue(If(pPermission, String.Empty).Trim, v) Then permissions.TryGetValue(DefaultKey, v)
        Return Not "N".Equals(v)
    End Function

    ''' <summary>
    ''' The next check reads the permissions again.
    ''' </summary>
    Public Sub InvalidateCache()
        ApplicationContext.ClientContext(CacheKey) = Nothing
    End Sub

    ''' <summary>
    ''' The lines of the OP by key, and its default under "*"; kept per client, and read again when
    ''' the entity or the role has changed.
    ''' </summary>
    Private Function GetPermissionDic() As Dictionary(Of String, String)
        Dim role As String = ODInfoList.GetODInfo(velvatixContext.CurrentUserCode).RoleId
        Dim key As String = velvatixContext.CurrentBECode & ":" & role
        Dim cached = TryCast(ApplicationContext.ClientContext(CacheKey), Dictionary(Of String, String))
        If cached IsNot Nothing AndAlso key.Equals(ApplicationContext.ClientContext(CacheKey & "For")) Then Return cached

        Dim dic As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT DEFAULT_PERMISSION FROM velvatix_OP WHERE ROLE_ID=@ROLE_ID AND DTB=@DTB"
                cm.Parameters.AddWithValue("@ROLE_ID", role)
                cm.Parameters.AddWithValue("@DTB", velvatixContext.CurrentBECode)
                Dim found As Object = cm.ExecuteScalar
                If found IsNot Nothing Then dic(DefaultKey) = StrUtilities.DNz(found, String.Empty).ToString.Trim
            End Using
            If dic.ContainsKey(DefaultKey) Then
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT PERMISSION_KEY, PERMISSION FROM velvatix_OPD WHERE ROLE_ID=@ROLE_ID AND DTB=@DTB"
                    cm.Parameters.AddWithValue("@ROLE_ID", role)
                    cm.Parameters.AddWithValue("@DTB", velvatixContext.CurrentBECode)
                    Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            dic(dr.GetString("PERMISSION_KEY").Trim) = dr.GetString("PERMISSION").Trim
                        End While
                    End Using
                End Using
            End If
        End Using
        ApplicationContext.ClientContext(CacheKey) = dic
        ApplicationContext.ClientContext(CacheKey & "For") = key
        Return dic
    End Function
End Module
End Namespace
