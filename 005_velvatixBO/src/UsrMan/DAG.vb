Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Global.velvatix.UsrMan
''' <summary>
''' Data access check of the current user.
''' </summary>
Public Module DAG
    ''' <summary>
    ''' An item with no group, or with a group that is not defined, is seen by everyone, and the
    ''' super user sees everything; a defined group's items are seen as the group says for the
    ''' current user's role.
    ''' </summary>
    Public Function CanAccess(ByVal pDag As String) As Boolean
        If String.IsNullOrEmpty(pDag) OrElse String.IsNullOrEmpty(pDag.Trim) Then Return True
        Dim user As String = velvatixContext.CurrentUserCode
        If Database.SuperUser.Equals(user, StringComparison.OrdinalIgnoreCase) Then Return True
        Dim info As DAInfo = Nothing
        If Not DAInfoList.ContainsCode(pDag, info) Then Return True
        Return info.CanAccess(ODInfoList.GetODInfo(user).RoleId)
    End Function
End Module
End Namespace
