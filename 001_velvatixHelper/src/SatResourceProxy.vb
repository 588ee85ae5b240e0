Imports spc.Localizator
Imports system.text.RegularExpressions

Public Module SatResourceProxy


    ''' <summary>
    ''' Force set new culture for current thread
    ''' it gives ability dynamically change selected thread culture
    ''' </summary>
    Public Sub ForceCulture(ByVal _culture As String)
        spc.Localizator.ResourcesProxy.SetCulture(_culture)
    End Sub

    ''' <summary>
    ''' Invalidate cache and force to load resource again
    ''' </summary>
    Public Sub InvalidateCache()
    End Sub

    ''' <summary>
    ''' Returrns virtual storage of 'user' resources
    ''' </summary>
    Public Function UserVocabulary() As Dictionary(Of String, String)
        ' The vocabulary is read from the CSLA client context under "_Vocabulary_". When absent, a
        ' new empty dictionary is returned but not stored there, so entries added to it are not
        ' kept.
        Dim v = Csla.ApplicationContext.ClientContext.Item("_Vocabulary_")
        If v Is Nothing Then
            v = New Dictionary(Of String, String)
        End If

        Return DirectCast(v, Dictionary(Of String, String))
    End Function

    'replace common prefixes with Empty string
    Private Function GetResKey(ByVal text As String) As String
        Return Regex.Replace(text, STR_ResourcePrefix, String.Empty, RegexOptions.IgnoreCase).Trim()
    End Function

    ''' <summary>
    ''' Prefixes are anchored at the start and the Label suffixes at the end. The lookaheads keep
    ''' "labor..." and "table..." whole. With IgnoreCase, "cmd_Save" becomes "Save" and "lbTotal"
    ''' becomes "Total".
    ''' </summary>
    Private Const STR_ResourcePrefix As String = "^act_|^cmd_|^btn|^cmn|^txt|^bts|^lb|^lab(?!or)|^mnu|^mn|^tab(?!le)|^img|^nav|Label[0-9]*$|KryptonLabel[0-9]*$"

    ''' <summary>
    ''' Get translation from 'user' resources
    ''' </summary>
    ''' <param name="Key">Name of the resource</param>
    ''' <returns>Translated text (if exists) or original. Original captions (names) are returned in debug mode</returns>
    ''' <remarks>Look at ResourcesProxy class for detail description </remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ResStr(ByVal Key As String) As String
        'if key is empty - do nothing
        If String.IsNullOrEmpty(Key) Then
            Return String.Empty
        End If

        'if DEBUG mode is on - return key
        If Context.velvatixContext.DebugMode Then
            Return Key
        End If

        'lookup on 'user' resources vocabulary
        Dim vocabulary = UserVocabulary()
        ' Order is exact key, then the Pascal-converted key with its prefix stripped, then the raw
        ' key stripped. Only the first form found is tried; an empty value there falls through to
        ' the base proxy rather than to the next form.
        If vocabulary.ContainsKey(Key) Then
            Dim val = vocabulary(Key)
            If Not String.IsNullOrEmpty(val) Then
                Return val
            End If
        ElseIf UserVocabulary.ContainsKey(GetResKey(Key.PascalConv())) Then
            Dim val = vocabulary(GetResKey(Key.PascalConv()))
            If Not String.IsNullOrEmpty(val) Then
                Return val
            End If
        ElseIf UserVocabulary.ContainsKey(GetResKey(Key)) Then
            Dim val = vocabulary(GetResKey(Key))
            If Not String.IsNullOrEmpty(val) Then
                Return val
            End If
        End If

        Dim result As String = Key
        'custom localization
        If Key.MatchesRegExp("^SPeriod|^STransDate|^SAmount|^SOtherAmt|^SReportAmount|^SReportAmt|^SValue[0-9]*|^SDate|^STime|^SQuantity", True) Then
            Key = Regex.Replace(Key, "^S", String.Empty)
            result = "_" & spc.Localizator.ResourcesProxy.ResStr(Key)
        ElseIf Key.MatchesRegExp("(?<=ANAL_)[A-Z][0-9]$|(?<=ANAL)[A-Z][0-9]$|(?<=Anal)[A-Z][0-9]$|(?<=[\\\/])[A-Z][0-9](?=[\\\/]+)|(?<=[\\\/])[A-Z][0-9]$|^Nc.+[0-9]$|^NC.+[0-9]$|(?<=AnalDesc)[A-Z][0-9]$", True) Then
            ' For keys that match only the path or "Nc" forms, this can be empty, leaving
            ' "Analysis " with a trailing space.
            Dim an = Regex.Match(Key, "[A-Z][0-9]$").Value
            result = spc.Localizator.ResourcesProxy.ResStr("Analysis") & " " & an
        Else
            'otherwise call base ResourcesProxy
            result = spc.Localizator.ResourcesProxy.ResStr(GetResKey(Key))
        End If

        Return result

    End Function

    ''' <summary>
    ''' Request image resource
    ''' </summary>
    ''' <param name="key">Return resource image or empty ("not found") image</param>
    ''' <param name="default_img">Default image - if not found
    ''' It looks like default_img ?? Get image.NotFound</param>
    Public Function ResImg(ByVal key As String, Optional ByVal default_img As System.Drawing.Image = Nothing) As System.Drawing.Image
        ' A trailing "_<digits>" is stripped so numbered controls share one image: "Save_2"
        ' becomes "Save". A file on disk wins over the embedded resource.
        key = Regex.Replace(key, "_[0-9]+$", String.Empty)

        'if file with such name exists - return it
        Dim img = FileRepository.GetFileImage(key, Nothing)
        If img IsNot Nothing Then
            Return img
        End If

        Return spc.Localizator.ResourcesProxy.ResImg(key, default_img)
    End Function

    ''' <summary>
    ''' Returns image linked with key or (if not found) empty or 'not found' image
    ''' </summary>
    ''' <param name="key">image name</param>
    Public Function ResImgOrEmpty(ByVal key As String) As System.Drawing.Image
        key = Regex.Replace(key, "_[0-9]+$", String.Empty)

        'if file with such name exists - return it
        Dim img = FileRepository.GetFileImage(key, Nothing)
        If img IsNot Nothing Then
            Return img
        End If

        Return spc.Localizator.ResourcesProxy.ResImgOrEmpty(key)
    End Function


    ''' <summary>
    ''' Custom image-resources request
    ''' </summary>
    ''' <param name="key">Image-resource unique key</param>
    Public Function ResIco(ByVal key As String) As System.Drawing.Icon
        Return spc.Localizator.ResourcesProxy.ResIco(key)
    End Function

    ''' <summary>
    ''' Returns a list of resinfo
    ''' </summary>
    Public Function GetImageList() As List(Of ResInfo)
        Return spc.Localizator.ResourcesProxy.GetImageList()
    End Function


End Module
