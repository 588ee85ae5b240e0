Imports Csla
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Global.velvatix.UsrMan
''' <summary>
''' Permission check of the current user's role. A role's refusals are kept as FieldAuthorizator
''' keeps its rules: in the repository of the current entity under the role fitted to five
''' characters followed by _Permission, compressed, as fa elements whose k is the permission
''' name and v is Y or N. A name the role does not list is permitted.
''' </summary>
Public Module Permission
    Private Const CacheKey As String = "__permissionDic_"

    Public Function isPermited(ByVal pPermission As String) As Boolean
        Dim v As String = Nothing
        If Not GetPermissionDic().TryGetValue(pPermission, v) Then Return True
        Return Not v.MatchesRegExp("N", True)
    End Function

    ''' <summary>
    ''' The next check reads the role's permissions again.
    ''' </summary>
    Public Sub InvalidateCache()
        ApplicationContext.ClientContext(CacheKey) = Nothing
    End Sub

    ''' <summary>
    ''' Kept per client, and read again when the entity or the role has changed.
    ''' </summary>
    Private Function GetPermissionDic() As Dictionary(Of String, String)
        Dim role As String = ODInfoList.GetODInfo(velvatixContext.CurrentUserCode).RoleId
        Dim key As String = velvatixContext.CurrentBECode & ":" & role
        Dim cached = TryCast(ApplicationContext.ClientContext(CacheKey), Dictionary(Of String, String))
        If cached IsNot Nothing AndAlso key.Equals(ApplicationContext.ClientContext(CacheKey & "For")) Then Return cached

        Dim dic As New Dictionary(Of String, String)
        Dim raw As String = New RFMSCRepository().LoadFromRepository(StrUtilities.FitRight(role, 5, " "c) & "_Permission", False)
        If Not String.IsNullOrEmpty(raw) Then
            For Each item As XElement In XElement.Parse(Compressor.Decompress(raw))...<fa>
                Dim k As String = DNz(item.@k, String.Empty)
                If Not String.IsNullOrEmpty(k) AndAlso Not dic.ContainsKey(k) Then dic.Add(k, DNz(item.@v, String.Empty))
            Next
        End If
        ApplicationContext.ClientContext(CacheKey) = dic
        ApplicationContext.ClientContext(CacheKey & "For") = key
        Return dic
    End Function
End Module
End Namespace
