' Resolves images by key through a chain of sources and defines a regex for stripping control-name
' prefixes from resource keys.
Imports spc.Localizator
Imports velvatix.Helper
Imports System.Text.RegularExpressions
Public Module ResourceProxy
    ''' <summary>
    ''' Case-insensitive; the lookaheads keep words like 'labor' and 'table' intact. Example:
    ''' 'btnSave' becomes 'Save'.
    ''' </summary>
    Const STR_ResourcePrefix = "^act_|^cmd_|^btn|^cmn|^txt|^bts|^lb|^lab(?!or)|^mnu|^mn|^tab(?!le)|^img|^nav|Label[0-9]*$|KryptonLabel[0-9]*$"
    Private Function GetResKey(ByVal text As String) As String
        Dim replaced_key As String = Regex.Replace(text, STR_ResourcePrefix, "", RegexOptions.IgnoreCase)
        Return replaced_key.Trim
    End Function
    ''' <summary>
    ''' Lookup order is local files, then the database (only for a real BE code), then built-in
    ''' resources, which are also cached locally. The default is returned only when all of them
    ''' miss.
    ''' </summary>
    Public Function GetImg(ByVal key As String, Optional ByVal default_img As System.Drawing.Image = Nothing) As System.Drawing.Image
        Dim img As System.Drawing.Image = velvatix.Helper.FileRepository.GetFileImage(key, Nothing)
        If img IsNot Nothing Then Return img
        Dim EN_DB As String = Context.velvatixContext.CurrentBECode
        If Not (String.IsNullOrEmpty(EN_DB) OrElse EN_DB = "***") Then img = Apps.ResourceRepository.DownloadImage(key)
        If img IsNot Nothing Then Return img
        img = ResourcesProxy.ResImg(key, Nothing)
        If img IsNot Nothing Then velvatix.Helper.FileRepository.SaveImage2LocalFolder(key, img) Else img = default_img
        Return img
    End Function
  
End Module
