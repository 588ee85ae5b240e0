' Chooses the current user's home dashboard, falling back from the user's own default to the
' role's default, then to the business entity's home.
Imports velvatix.Helper
Imports velvatix.BO.PS
Imports velvatix.BO.SQLBuilder
Imports System.Reflection
Imports System.Xml.Serialization

Public Module Home
    Public Function GetHomePage() As String
        Dim od As UsrMan.ODInfo = UsrMan.ODInfoList.GetODInfo(Context.velvatixContext.CurrentUserCode)
        Dim dashboard As String = od.DefaultDashboard
        If String.IsNullOrEmpty(dashboard) Then
            dashboard = UsrMan.OGInfoList.GetOGInfo(od.RoleId).DefaultDashboard
        End If
        If String.IsNullOrEmpty(dashboard) Then
            ' Reached only when both the user and role defaults are null or empty.
            dashboard = CType(Context.velvatixContext.CurrentBusinessEntity, DBInfo).HomeDB
        End If
        Return dashboard
    End Function

End Module
