' Stores named groups of string key/value settings, each serialized to Base64 under its SettingId
' in the repository tagged "SET", and keeps a shared cache of groups already read. SaveSetting
' takes a dictionary, a SettingId/Key/Value table or command arguments. The table and argument
' forms funnel into the dictionary form, which merges with the stored group, writes it back and
' replaces the cache entry. GetCurrentSettingOf serves from the cache and loads on a miss, while
' the table builders read the repository directly.
Imports velvatix.Helper
Imports velvatix.BO.Security.Authorization
Imports velvatix.BO.BusinessRules
Imports Csla.Validation

Namespace Apps
  Public Class Setting

    Private Const STR_SET As String = "SET"

    Private Shared _settings As Dictionary(Of String, Dictionary(Of String, String))
    Private Shared ReadOnly _lock As New Object

    Public Shared Sub InvalidateCached()
      _settings = Nothing
    End Sub

    ''' <summary>
    ''' The stored group is read fresh from the repository, not from the cache, and merged with dic
    ''' before the whole group is written back. All of this runs under _lock.
    ''' </summary>
    Public Shared Sub SaveSetting(ByVal SettingId As String, ByVal dic As Dictionary(Of String, String))
      SyncLock _lock
        If _settings Is Nothing Then _settings = New Dictionary(Of String, Dictionary(Of String, String))

        Dim sstorage As Dictionary(Of String, String) = GetSettingDicFromDatabase(SettingId)
        sstorage.Merge(dic, True)
        Dim repo As New RFMSCRepository(STR_SET)
        repo.SaveToRepository(SettingId, sstorage.Base64Serializer, False)
        ' Replaces any cached copy with the merged dictionary so later reads see the saved values.
        If _settings.ContainsKey(SettingId) Then _settings.Remove(SettingId)
        If Not _settings.ContainsKey(SettingId) Then _settings.Add(SettingId, sstorage)
      End SyncLock

    End Sub
    ''' <summary>
    ''' Groups rows by SettingId into one dictionary per group and saves each non-empty group. Rows
    ''' with a blank SettingId or Key are skipped, keys are lowercased and the last row wins. For
    ''' example, ("Mail","Host","a") followed by ("Mail","HOST","b") saves host=b under Mail.
    ''' </summary>
    Public Shared Sub SaveSetting(ByVal setting_table As DataTable)
      Const SettingId As String = "SettingId"
      Const strKey As String = "Key"
      Const strValue As String = "Value"
      Dim cols As Dictionary(Of String, Int32) = setting_table.MyColumns
      If cols.ContainsKey(SettingId) AndAlso cols.ContainsKey(strKey) AndAlso cols.ContainsKey(strValue) Then
        Dim setDic As Dictionary(Of String, Dictionary(Of String, String)) = New Dictionary(Of String, Dictionary(Of String, String))
        For Each r As Object In setting_table.Rows
          Dim key As String = DNz(r(cols(SettingId)), String.Empty)
          If String.IsNullOrEmpty(key) Then Continue For
          Dim rdic As Dictionary(Of String, String) = Nothing
          If Not setDic.ContainsKey(key) Then
            rdic = New Dictionary(Of String, String)
            setDic.Add(key, rdic)
          Else
            rdic = setDic(key)
          End If
          Dim _k As String = DNz(r(cols(strKey)), String.Empty).ToLower
          Dim _v As String = DNz(r(cols(strValue)), String.Empty)
          If String.IsNullOrEmpty(_k) Then Continue For
          If rdic.ContainsKey(_k) Then
            rdic(_k) = _v
          Else
            rdic.Add(_k, _v)
          End If
        Next
        For Each kv As KeyValuePair(Of String, Dictionary(Of String, String)) In setDic
          If kv.Value.Count > 0 Then SaveSetting(kv.Key, kv.Value)
        Next
      Else
        ' Stops with a business-rule error unless all three column names are present.
        ExceptionThower.BusinessRuleStop("Setting tbale must have atleast 3 columns: SettingId/Key/Value")
      End If
    End Sub

    Public Shared Sub SaveSetting(ByVal args As velvatixCmdArgs)
      ' Only arguments whose ShortCut matches "setting" are handled. A DataTable payload takes
      ' priority over the default parameter and dictionary, and an empty dictionary saves nothing.
      If args Is Nothing OrElse Not args.ShortCut.MatchesRegExp("setting", True) Then Exit Sub
      If args.BO IsNot Nothing AndAlso TypeOf args.BO Is DataTable Then
        SaveSetting(CType(args.BO, DataTable))
        Exit Sub
      End If
      Dim dflt As String = args.GetDefaultParameter()
      Dim _dic As Dictionary(Of String, String) = args.GetDictionary()
      If _dic IsNot Nothing AndAlso _dic.Count > 0 Then
        SaveSetting(dflt, _dic)
        Exit Sub
      End If
    End Sub

    ''' <summary>
    ''' Loads and caches a group on first request. The returned dictionary is the cached instance
    ''' itself, and an unknown id caches an empty dictionary.
    ''' </summary>
    Public Shared Function GetCurrentSettingOf(ByVal SettingId As String) As Dictionary(Of String, String)
      Dim strdic As New Dictionary(Of String, String)
      If _settings Is Nothing Then _settings = New Dictionary(Of String, Dictionary(Of String, String))
      If _settings.ContainsKey(SettingId) Then
        strdic = _settings(SettingId)
      Else
        strdic = GetSettingDicFromDatabase(SettingId)
        _settings.Add(SettingId, strdic)
      End If
      Return strdic
    End Function

    ''' <summary>
    ''' Missing, empty or unreadable data all yield an empty dictionary. A deserialization exception
    ''' is logged, and a result of another type is treated as empty.
    ''' </summary>
    Private Shared Function GetSettingDicFromDatabase(ByVal SettingId As String) As Dictionary(Of String, String)
      Dim repo As New RFMSCRepository(STR_SET)
      Dim str As String = repo.LoadFromRepository(SettingId, False)
      If Not String.IsNullOrEmpty(str) Then
        Try
          Dim dic As Dictionary(Of String, String) = TryCast(str.Base64DeSerializer(), Dictionary(Of String, String))
          If dic Is Nothing Then dic = New Dictionary(Of String, String)
          Return dic
        Catch ex As Exception
          TextLogger.Log("Setting {0} can not be converted to dictionary", SettingId)
        End Try

      End If
      Return New Dictionary(Of String, String)
    End Function

    Private Shared Function GetAllSettings() As List(Of String)
      Dim lst As New List(Of String)
      ' Lists the trimmed SettingId of every repository row tagged "SET".
      Dim sql As String = <Script>SELECT [KEY_FIELDS] FROM [dbo].velvatix_RFMSC WHERE [VELVATIX_TB]='<%= STR_SET %>'</Script>.Value
      Dim tbl As DataTable = SQLCommander.Extract(sql, "", 0)
      For Each r1 As Object In tbl.Rows
        lst.Add(Trim(DNz(r1(0).ToString, String.Empty)))
      Next
      Return lst
    End Function


    ''' <summary>
    ''' Flattens every stored group into SettingId/Key/Value rows, one row per key, read straight
    ''' from the repository.
    ''' </summary>
    Public Shared Function GetSettingTable() As DataTable
      Dim dt As New DataTable("Settings")
      dt.Columns.Add("SettingId", GetType(String))
      dt.Columns.Add("Key", GetType(String))
      dt.Columns.Add("Value", GetType(String))
      For Each settingId As String In GetAllSettings()
        Dim strdic As Dictionary(Of String, String) = GetSettingDicFromDatabase(settingId)
        For Each kvps As KeyValuePair(Of String, String) In strdic
          Dim dr As DataRow = dt.NewRow
          dr.Item("SettingId") = settingId
          dr.Item("Key") = kvps.Key
          dr.Item("Value") = kvps.Value
          dt.Rows.Add(dr)
        Next
      Next
      Return dt
    End Function


    ''' <summary>
    ''' When parsing settingId yields at least one parameter, only that group is listed, looked up
    ''' with the whole settingId string as its key. Otherwise every group is listed, as in the
    ''' parameterless overload.
    ''' </summary>
    Public Shared Function GetSettingTable(ByVal settingId As String) As DataTable
      Dim ParaDic As Dictionary(Of String, String) = settingId.SplitToParaDic(True)
      Dim dt As New DataTable("Settings")
      dt.Columns.Add("SettingId", GetType(String))
      dt.Columns.Add("Key", GetType(String))
      dt.Columns.Add("Value", GetType(String))

      If ParaDic.Count > 0 Then
        Dim strdic As Dictionary(Of String, String) = GetSettingDicFromDatabase(settingId)
        For Each kvps As KeyValuePair(Of String, String) In strdic
          Dim dr As DataRow = dt.NewRow
          dr.Item("SettingId") = settingId
          dr.Item("Key") = kvps.Key
          dr.Item("Value") = kvps.Value
          dt.Rows.Add(dr)
        Next
      Else
        For Each _setId As String In GetAllSettings()
          Dim strdic As Dictionary(Of String, String) = GetSettingDicFromDatabase(_setId)
          For Each kvps As KeyValuePair(Of String, String) In strdic
            Dim dr As DataRow = dt.NewRow
            dr.Item("SettingId") = _setId
            dr.Item("Key") = kvps.Key
            dr.Item("Value") = kvps.Value
            dt.Rows.Add(dr)
          Next
        Next
      End If

      Return dt
    End Function


  End Class
End Namespace
