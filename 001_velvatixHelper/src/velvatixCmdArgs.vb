' Wraps a command for the host application: a short command name plus a parameter dictionary, an
' ID, an optional attached object and alert text, passed along as event data. Instances come from
' a command string such as Name?key=value (optionally with the URL-style prefix), from separate
' command and parameter strings, or from the shared factory methods for alerts. The query methods
' all read the same parameter dictionary held in _RelatedData through GetDictionary or
' GetNonEmptyDictionary. ToUrlCommandString turns the object back into a command string.
' velvatixSettings reads site and connection settings once, from the registry outside a web
' request or from the web configuration inside one.
Imports System.Web
Imports System.Text.RegularExpressions
Imports velvatix.Helper.Context

''' <summary>
''' The parameters live in _RelatedData, typed Object, so members that use dictionary calls on it
''' directly are late-bound, and the typed accessors check its type first.
''' </summary>
<Serializable()> _
Public Class velvatixCmdArgs
    Inherits EventArgs

    Public _ID As String = String.Empty
    Public _shortCut As String = String.Empty
    Public _urlArgs As String = String.Empty
    Public _RelatedData As Object = Nothing
    Public _bo As Object = Nothing
    Public _entity As String = String.Empty
    Public _keepControl As Boolean = True
    Public _cmdInfo As Object
    Public _AlertText As String = String.Empty
    Public _OriginalText As String = String.Empty
    ''' <summary>
    ''' Action from the caller:
    ''' </summary>
    Public _Action As String = String.Empty
    Public _window As String = String.Empty
    Private _isUCPart As Boolean = False
    ''' <summary>
    ''' Nothing until SetOutput is called, and HavingOutput reports exactly that.
    ''' </summary>
    Private _outPutVariable As Object ' Variable which end-user created the command can ask for
    Public ReadOnly Property ShortCut() As String
        Get
            Return _shortCut
        End Get
    End Property


    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = StrUtilities.Nz(value, String.Empty)
        End Set
    End Property

    Public ReadOnly Property BO As Object
        Get
            Return _bo
        End Get
    End Property
    ''' <summary>
    ''' Merge dictionary with current dictionary
    ''' </summary>
    Public Sub Merge(pDic As Dictionary(Of String, String), Optional OverrideOriginal As Boolean = True)

        ' When _RelatedData already holds a dictionary, the same instance comes back and is merged
        ' in place. Any other non-null value is replaced by a new dictionary, so that value is
        ' lost.
        Dim Dic As Dictionary(Of String, String) = GetNonEmptyDictionary()
        Dic.Merge(pDic, OverrideOriginal)
        _RelatedData = Dic
    End Sub
    Public Function GetDictionary() As Dictionary(Of String, String)
        If _RelatedData Is Nothing Then Return Nothing
        If TypeOf _RelatedData Is Dictionary(Of String, String) Then
            With CType(_RelatedData, Dictionary(Of String, String))
                ' An empty dictionary, or one holding only an empty key with an empty value,
                ' counts as no parameters, so callers get Nothing instead of an empty dictionary.
                If .Count = 0 Then Return Nothing
                If .Count = 1 AndAlso .ContainsKey("") AndAlso String.IsNullOrEmpty(.Item("")) Then
                    Return Nothing
                End If
                Return CType(_RelatedData, Dictionary(Of String, String))
            End With
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Never returns Nothing. The returned dictionary is the live one only when _RelatedData
    ''' already holds a dictionary; otherwise changes made to it are not stored.
    ''' </summary>
    Public Function GetNonEmptyDictionary() As Dictionary(Of String, String)
        If _RelatedData Is Nothing Then Return New Dictionary(Of String, String)
        If TypeOf _RelatedData Is Dictionary(Of String, String) Then
            Return CType(_RelatedData, Dictionary(Of String, String))
        Else
            Return New Dictionary(Of String, String)
        End If
    End Function

    Public Function GetValueByKey(key As String, EmptyValue As String) As String
        Dim d = GetDictionary()
        If d Is Nothing Then Return EmptyValue
        ' Tries the key as given and then its lower-case form, so "Mode" finds an entry stored as
        ' "mode". Other case mismatches fall back to EmptyValue.
        If d.ContainsKey(key) Then Return d(key)
        If d.ContainsKey(key.ToLower) Then Return d(key.ToLower)
        Return EmptyValue
    End Function

    Public Function InsertUpdateMode() As String
        Dim d = GetDictionary()
        If d IsNot Nothing Then
            If d.ContainsKey("mode") Then Return d("mode")
            Return String.Empty
        Else
            Return String.Empty
        End If
    End Function
    Public Function ShowInSeperateWindow() As Boolean
        ' The first alternative matches a single character from the class, and the others match
        ' exactly "dialog" or "popup". So "2" or "popup" opens a separate window, and "popups"
        ' does not.
        Dim Pattern$ = "^[1,2,Y]$|^dialog$|^popup$"
        ' The _window field is checked first, so a window value set by the four-argument
        ' constructor wins over the "window" parameter.
        If _window.MatchesRegExp(Pattern, True) Then Return True
        Dim d = GetDictionary()
        If d IsNot Nothing Then
            If d.ContainsKey("window") Then
                Return d("window").MatchesRegExp(Pattern, True)
            End If
            Return False
        Else
            Return False
        End If
    End Function

    Public Function TriggerRefresh() As Boolean
        Dim d = GetDictionary()
        If d IsNot Nothing Then
            ' The pattern is unanchored, so any value containing one of the alternatives counts,
            ' for example "10" or "Yes".
            If d.ContainsKey("refresh") AndAlso d("refresh").MatchesRegExp("Y|1|True", True) Then Return True
            Return False
        Else
            Return False
        End If

    End Function

    Public Function ShowUI() As Boolean
        Dim d = GetDictionary()
        If d IsNot Nothing Then
            ' Only a value starting with N or 0, such as "No" or "0", hides the UI. A missing key
            ' or no parameters at all means show.
            If d.ContainsKey("show") AndAlso d("show").MatchesRegExp("^N|^0", True) Then Return False
            Return True
        Else
            Return True
        End If
    End Function


    Public Function IsCallingModule() As Boolean
        Dim mods = New String() {"LA", "SO", "PO", "IC", "FA", "RE", "CM", "WF", "HR", "CS", "AM", "PS"}
        ' The short command is trimmed and upper-cased first, so " so " matches "SO".
        Return mods.Contains(_shortCut.ToUpper.Trim)
    End Function

    Public Property IsUCPart() As Boolean
        Get
            ' Any "v45" parameter forces True, whatever was assigned through the setter.
            If GetNonEmptyDictionary.ContainsKey("v45") Then Return True
            Return _isUCPart

        End Get
        Set(ByVal value As Boolean)
            _isUCPart = value
        End Set
    End Property


    Public Function GetConfirmationText() As String
        ' The "pfconfirmation" value wins, and "confirmation" is the fallback. Both lookups run
        ' every time because the fallback is passed in as an argument.
        Return GetValueByKey("pfconfirmation", GetValueByKey("confirmation", String.Empty))
    End Function
    ''' <summary>
    ''' Suppress the confirmation
    ''' </summary>
    Public Shared Function SuppressConfirmationText(Url As String) As String
        ' This is a plain text replace, so "pfconfirmation=" also becomes "pfsuppress=", and both
        ' confirmation lookups then miss after reparsing.
        Return Url.Replace("confirmation=", "suppress=")
    End Function
    ''' <summary>
    ''' Suppress refresh
    ''' </summary>
    Public Shared Function SuppressRefresh(Url As String) As String
        Return Url.Replace("refresh=", "refresh_suppress=")
    End Function

    Public Function GetAcknowledmentMsg() As String
        Return GetValueByKey("message", String.Empty)
    End Function


    Public Function Dump() As String
        ' Builds an HTML fragment with localized labels. The attached object is shown by its
        ' type's schema name, or as Empty.
        Return String.Format(SatResourceProxy.ResStr("<b>Short Command</b>:{0}<br><b>Default parameter</b>:{1}<br><b>All parameters:</b>{2}<br><b>Attached object:</b>{3}"), ShortCut, GetDefaultParameter, GetNonEmptyDictionary.DumpToString(), If(_bo Is Nothing, SatResourceProxy.ResStr("Empty"), _bo.GetType.ToClassSchemaName))
    End Function
    Public Function UrlCommand() As String
        ' Uses _urlArgs exactly as received, unlike ToUrlCommandString, which rebuilds the
        ' parameters from the dictionary.
        Return String.Format("lanletec://{0}?{1}", ShortCut, _urlArgs)
    End Function
    Public Function ToUrlCommandString(Optional withLanletecPrefix As Boolean = False) As String
        ' When _RelatedData is a dictionary, the "window" and "id" entries added below are written
        ' into it, so the object keeps them after this call.
        Dim d = GetNonEmptyDictionary()
        If Not d.ContainsKey("window") AndAlso Not String.IsNullOrEmpty(_window) Then
            d.Add("window", _window)
        End If
        If Not d.ContainsKey("id") AndAlso Not String.IsNullOrEmpty(_ID) Then
            d.Add("id", _ID)
        End If
        Dim ps = d.ToParametersString
        Dim r = _shortCut

        ' With no parameters the result is the bare command name, with no trailing "?".
        If Not String.IsNullOrEmpty(ps) Then
            r = String.Format("{0}?{1}", _shortCut, ps)
        End If

        If withLanletecPrefix Then
            Return String.Format("lanletec://{0}", r)
        Else
            Return r
        End If
    End Function

    Public Function GetOutputVariable(Of T)() As T
        ' When the output is missing or of another type, this returns Nothing, which is the
        ' default of T, for example 0 for Integer.
        If TypeOf _outPutVariable Is T Then
            Return CType(_outPutVariable, T)
        Else
            Return Nothing
        End If
    End Function
    Public Sub SetOutput(pvalue As Object)
        _outPutVariable = pvalue
    End Sub
    Public Function HavingOutput() As Boolean
        Return _outPutVariable IsNot Nothing
    End Function
    Public Function GetEntityCode() As String
        ' A "db" parameter overrides the business-entity code of the current context.
        Return GetValueByKey("db", velvatixContext.CurrentBECode())
    End Function

    Public Function GetDefaultParameter() As String
        ' Order of precedence: the _ID field, then the "id" key, then the empty key, then the
        ' first value in enumeration order.
        If Not String.IsNullOrEmpty(_ID) Then Return _ID
        Dim d = GetDictionary()
        If d IsNot Nothing AndAlso d.Count > 0 Then
            If d.ContainsKey("id") Then Return d("id")
            If d.ContainsKey("") Then Return d("")
            Return d.Values(0)
        Else
            Return String.Empty
        End If
    End Function
    Public Function GetFirstParameter() As String
        Dim d = GetDictionary()
        If d IsNot Nothing AndAlso d.Count > 0 Then
            ' Unlike GetDefaultParameter, this ignores _ID and the "id" key.
            Return d.Values(0)
        Else
            Return String.Empty
        End If
    End Function
    Sub New()
    End Sub
    Sub New(ByVal ShortCut As String)
        If Not String.IsNullOrEmpty(ShortCut) Then
            ' Only text with "?" or the prefix is parsed. Any other text becomes the short command
            ' as it stands, with no parameters.
            If ShortCut.Contains("?") OrElse ShortCut.StartsWith("lanletec://", StringComparison.OrdinalIgnoreCase) Then
                ' The prefix is removed case-insensitively. The command is everything before the
                ' first "?", and the parameters are everything after it. For example,
                ' "Order?id=5&window=popup" gives the command "Order" and the parameter text
                ' "id=5&window=popup".
                Dim strippingShortCut$ = Regex.Replace(ShortCut, "^lanletec\:\/\/", String.Empty, RegexOptions.IgnoreCase)
                Dim ShortCutCmd$ = Regex.Match(strippingShortCut$, "^[^\?]+").Value
                Dim params$ = Regex.Match(strippingShortCut$, "(?<=\?).+").Value
                ' Compressed parameter text is decompressed first. In both cases it is then
                ' URL-decoded before _urlArgs is set, so _urlArgs here holds decoded text.
                If Not Compressor.IsCompressedString(params$) Then
                    params$ = HttpUtility.UrlDecode(params$)
                Else
                    params = HttpUtility.UrlDecode(Compressor.Decompress(params))
                End If
                _shortCut = ShortCutCmd$
                _urlArgs = params$
                _RelatedData = params$.SplitToParaDic(True)
                ' These calls are late-bound because _RelatedData is typed Object.
                If _RelatedData IsNot Nothing AndAlso _RelatedData.Count > 0 Then

                    If _RelatedData.ContainsKey("id") Then
                        ' The same precedence as GetDefaultParameter is resolved once here and
                        ' stored in _ID.
                        _ID = _RelatedData("id")
                    ElseIf _RelatedData.ContainsKey("") Then
                        _ID = _RelatedData("")
                    Else
                        'Unitil proved otherwise we assume
                        _ID = CType(_RelatedData, Dictionary(Of String, String)).Values(0)
                    End If
                    If _RelatedData.ContainsKey("caption") Then
                        ' _Caption is the backing field of the auto-implemented Caption property.
                        _Caption = _RelatedData("caption")
                    End If
                    If _RelatedData.ContainsKey("alert") Then
                        _AlertText = _RelatedData("alert")
                    End If
                    If _RelatedData.ContainsKey("action") Then
                        _Action = _RelatedData("action")
                    End If
                End If
            Else
                _shortCut = ShortCut
            End If
        End If
    End Sub
    ''' <summary>
    ''' Form the new argument link with ShortCut and ID
    ''' </summary>
    Sub New(ByVal ShortCut As String, ByVal ID As String)
        _shortCut = StrUtilities.Nz(ShortCut, String.Empty)
        _ID = StrUtilities.Nz(ID, String.Empty)

    End Sub
    ''' <summary>
    ''' Form the new argument link with ShortCut and ID
    ''' </summary>
    Sub New(ByVal ShortCut As String, ByVal ID As Integer)
        _shortCut = StrUtilities.Nz(ShortCut, String.Empty)
        ' The integer is stored as its string form, for example 42 becomes "42".
        _ID = CStr(ID)
    End Sub

    ''' <summary>
    ''' Form the new argument link with ShortCut and BO
    ''' </summary>
    Sub New(ByVal ShortCut As String, ByVal BO As Object)
        ' An empty short command or a Nothing object leaves the field at its default.
        If Not String.IsNullOrEmpty(ShortCut) Then
            _shortCut = ShortCut
        End If
        If BO IsNot Nothing Then
            _bo = BO
        End If

    End Sub

    Public Overrides Function ToString() As String
        Return _shortCut
    End Function


    Public Sub New(ByVal UrlCmd As String, ByVal UrlParams As String, pWindow As String, obj As Object)

        Dim d As String = UrlParams
        _shortCut = UrlCmd
        ' Unlike the single-string constructor, _urlArgs here keeps the text before any decoding.
        _urlArgs = UrlParams
        ' As in the single-string constructor, compressed parameters are decompressed and then
        ' URL-decoded. _urlArgs always keeps the text exactly as passed.
        If Not Compressor.IsCompressedString(UrlParams) Then
            d = HttpUtility.UrlDecode(UrlParams)
        Else
            d = HttpUtility.UrlDecode(Compressor.Decompress(UrlParams))
        End If
        _RelatedData = d.SplitToParaDic(True)
        _bo = obj
        _window = pWindow
        ' _ID is still empty at this point, so GetDefaultParameter resolves it from the parameters
        ' alone.
        _ID = GetDefaultParameter()

    End Sub

    ''' <summary>
    ''' Form the new argument link with URL, caption and alert text
    ''' </summary>
    ''' <param name="pCaption">Caption of link</param>
    ''' <param name="FormatText">Alert text with formatting {0},{1}...</param>
    ''' <param name="params">parameters value</param>
    Public Shared Function LinkToData(URL As String, pCaption As String, FormatText As String, ParamArray params() As Object) As velvatixCmdArgs
        Dim cmd = New velvatixCmdArgs(URL)
        cmd.Caption = pCaption
        ' There is no Try here, unlike NewTextAlert, so a format string that does not fit params
        ' raises the format exception to the caller.
        cmd._AlertText = String.Format(FormatText, params)
        Return cmd
    End Function

    ''' <summary>
    ''' Make a cmd argument object from URL link
    ''' </summary>
    Public Shared Function NewArgsFromURLLink(URL As String) As velvatixCmdArgs
        Return New velvatixCmdArgs(URL)
    End Function

    Public Shared Function NewFileAlert(FileName As String) As velvatixCmdArgs
        ' The alert text uses the FileName extension result, while _ID below keeps the full string
        ' that was passed in.
        Dim _AlertText = String.Format(SatResourceProxy.ResStr("Data has been written to file {0}"), FileName.FileName)
        Dim l = New velvatixCmdArgs("File")
        l.Caption = SatResourceProxy.ResStr("File Created")
        l._AlertText = _AlertText
        l._ID = FileName
        Return l
    End Function

    Public Shared Function DownloadTemplateFileAlert(FileName As String) As velvatixCmdArgs
        Dim _AlertText = String.Format(SatResourceProxy.ResStr("Template file: {0}"), FileName.FileName)
        Dim l = New velvatixCmdArgs("Template")
        l.Caption = SatResourceProxy.ResStr("Template File")
        l._AlertText = _AlertText
        l._ID = FileName
        Return l
    End Function

    ''' <summary>
    ''' Form a text alert argument
    ''' </summary>
    ''' <param name="FormatText">Alert text with formatting {0},{1}...</param>
    ''' <param name="params">parameters value</param>
    Public Shared Function NewTextAlert(FormatText As String, ParamArray params() As Object) As velvatixCmdArgs
        Try
            ' The format text is localized before formatting. _OriginalText keeps the unlocalized
            ' text.
            Dim txt$ = String.Format(SatResourceProxy.ResStr(FormatText), params)
            Dim l = New velvatixCmdArgs("Msg")
            l.Caption = SatResourceProxy.ResStr("Lanletec Message")
            l._AlertText = txt
            l._OriginalText = FormatText
            Return l
        Catch ex As Exception
            TextLogger.Log(ex.Message)
            Dim l = New velvatixCmdArgs("Msg")
            l.Caption = SatResourceProxy.ResStr("Lanletec Message")
            l._AlertText = FormatText
            l._OriginalText = FormatText
            Return l
        End Try
    End Function
    ''' <summary>
    ''' Form a data transfer alert argument
    ''' </summary>
    ''' <param name="FormatText">Alert text with formatting {0},{1}...</param>
    ''' <param name="params">parameters value</param>
    Public Shared Function NewDataTransferAlert(data As Object, FormatText As String, ParamArray params() As Object) As velvatixCmdArgs
        Try
            ' Same pattern as NewTextAlert, with the data attached as _bo for the "DTViewer"
            ' command.
            Dim txt = String.Format(SatResourceProxy.ResStr(FormatText), params)
            Dim l As New velvatixCmdArgs("DTViewer")
            l._bo = data
            l.Caption = SatResourceProxy.ResStr("Data Transfer Message")
            l._AlertText = txt
            l._OriginalText = FormatText
            Return l
        Catch ex As Exception
            TextLogger.Log(ex.Message)
            Dim l As New velvatixCmdArgs("DTViewer")
            l._bo = data
            l.Caption = SatResourceProxy.ResStr("Data Transfer Message")
            l._AlertText = FormatText
            l._OriginalText = FormatText
            Return l
        End Try
    End Function

    Public Property Caption As String = String.Empty

    Public Property ActionCaption As String = String.Empty

    ''' <summary>
    ''' Content Type
    ''' </summary>
    Function MyContainerType() As ContentContainerType
        ' The comparison ignores case, so "tile" maps to TileGroup. Any unlisted command is a
        ' plain Page.
        Dim c = _shortCut.ToUpper()
        If c = "PageGroup".ToUpper Then
            Return ContentContainerType.PageGroup
        ElseIf c = "SplitGroup".ToUpper Then
            Return ContentContainerType.SplitGroup
        ElseIf c = "SlideGroup".ToUpper Then
            Return ContentContainerType.SlideGroup
        ElseIf c = "Tile".ToUpper Then
            Return ContentContainerType.TileGroup
        Else
            Return ContentContainerType.Page
        End If
    End Function

    Private _subArgs As List(Of velvatixCmdArgs)

    ''' <summary>
    ''' Get subargs list
    ''' </summary>
    Function MySubCmdArgs() As List(Of velvatixCmdArgs)
        ' The list is created lazily on first request. Callers add sub-commands through the
        ' returned reference.
        If _subArgs Is Nothing Then
            _subArgs = New List(Of velvatixCmdArgs)
        End If
        Return _subArgs
    End Function

    Public Function HasChidren() As Boolean
        ' Reads the field directly, so checking for children does not create the list.
        Return (_subArgs IsNot Nothing AndAlso _subArgs.Count > 0)
    End Function

End Class

''' <summary>
''' The shared constructor runs once, before the first use of any shared field. If it throws, later
''' access fails with a type initialization error instead of retrying.
''' </summary>
Class velvatixSettings
    Friend Shared _site As String = String.Empty
    Friend Shared _ConStr As String = String.Empty
    Friend Shared _server As String = String.Empty
    Friend Shared _host As String = String.Empty
    Friend Shared _databaseName As String = String.Empty
    Shared Sub New()
        ' Without an HTTP context, settings come from the current user's registry; within a
        ' request, they come from the web configuration.
        If System.Web.HttpContext.Current Is Nothing Then
            Try
                Using regKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\SPC-Technology", False)
                    Dim value = regKey.GetValue("SITE")
                    ' A missing SITE value is created as an empty string. If the subkey itself is
                    ' missing, regKey is Nothing and the Catch leaves the site empty.
                    If value Is Nothing Then
                        _site = String.Empty
                        Using regKey2 = My.Computer.Registry.CurrentUser.CreateSubKey("Software\SPC-Technology", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
                            regKey2.SetValue("SITE", String.Empty)
                        End Using
                    Else
                        _site = value.ToString
                    End If
                End Using
            Catch ex As Exception
                _site = String.Empty
            End Try

            Try
                Dim regKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\SPC-Technology\Lanletec", False)
                ' C1VELVATIX is preferred, and C1 is read only when C1VELVATIX is absent. A
                ' missing key or undecryptable bytes end in VariableNotFoundException.
                Dim value = regKey.GetValue("C1VELVATIX")
                ' C1VELVATIX is preferred, and C1 is read only when C1VELVATIX is absent. A missing key or
                ' undecryptable bytes end in VariableNotFoundException.
                If value Is Nothing Then ' For compatibility with Lanletec 1.6 or earlier
                    value = regKey.GetValue("C1")
                End If
                regKey.Close()
                _ConStr = Crypto.DecryptBytes(CType(value, Byte()))
                ' Takes the Data Source or Server value up to a semicolon, comma or whitespace.
                ' The host is that value cut at the first backslash. For example, "Data
                ' Source=DBHOST\SQL1;Initial Catalog=Sales" gives server "DBHOST\SQL1", host
                ' "DBHOST" and database "Sales".
                _server = Regex.Match(_ConStr, "(?<=Data Source=|Server=)[^;,^\s]+", RegexOptions.IgnoreCase).Value
                _host = Regex.Replace(_server, "\\.*", String.Empty)
                _databaseName = Regex.Match(_ConStr, "(?<=Initial Catalog=|Database=)[^;]+", RegexOptions.IgnoreCase).Value
            Catch ex As Exception
                Throw New VariableNotFoundException("Connection String", Nothing)
            End Try
        Else ' Handle HTTP

            ' Expects a connection string named C1. The database name here also accepts
            ' AttachDbFilename, and SITE comes from the application settings, defaulting to empty.
            _ConStr = Web.Configuration.WebConfigurationManager.ConnectionStrings("C1").ConnectionString
            _server = Regex.Match(_ConStr, "(?<=Data Source=|Server=)[^;,^\s]+", RegexOptions.IgnoreCase).Value
            _host = Regex.Replace(_server, "\\.*", String.Empty)
            _databaseName = Regex.Match(_ConStr, "(?<=Initial Catalog=|Database=|AttachDbFilename=)[^;]+", RegexOptions.IgnoreCase).Value
            _site = StrUtilities.DNz(Web.Configuration.WebConfigurationManager.AppSettings("SITE"), String.Empty)

        End If
    End Sub

End Class
