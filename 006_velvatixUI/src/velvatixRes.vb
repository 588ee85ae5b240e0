' Resolves image and icon resources for the UI to WebGUI resource handles, URLs or file paths.
' Images are looked up in the Images folder and icons in the Icons folder under
' Helper.FileRepository.RootFolder, after one leading btn, bts, mnu or cmn prefix is stripped from
' the key. Report images live in a separate folder and are returned as absolute URLs built from
' the current request. UploadImage writes into the same Images folder that ResImg reads.
Imports Gizmox.WebGUI.Common.Resources
Public Class velvatixRes
    ''' <summary>The names of the icons the dialogs show.</summary>
    Public NotInheritable Class IcoConst
        Public Const Range As String = "Range"
        Public Const Question As String = "icoQuestion"
    End Class

    ''' <summary>The icon of the dialogs that ask the user for a value.</summary>
    Public Shared ReadOnly Property IcoQuestion As ResourceHandle
        Get
            ' Resolves to Icons\icoQuestion.ico, since the prefix strip does not touch ico. If
            ' that file is missing, ResIco returns the Default.png image handle.
            Return ResIco(IcoConst.Question)
        End Get
    End Property

    Public Shared Function ReportImagePath() As String
        Return velvatix.BO.FlexcelRepository.GetReportImageFolder()
    End Function
    Public Shared Function ImgPath() As String
        Return Helper.FileRepository.RootFolder & "\Resources\Images\"
    End Function
    Public Shared Function IcoPath() As String
        Return Helper.FileRepository.RootFolder & "\Resources\Icons\"
    End Function
    Private Shared Function GetReportImagesURL() As String
        Dim request = Gizmox.WebGUI.Forms.VWGContext.Current.HttpContext.Request
        Dim u = request.Url
        Dim app_path = request.ApplicationPath
        If app_path.EndsWith("/") = False Then app_path = app_path & "/"
        Dim hostptr = String.Concat(u.Scheme, "://", u.Host, ":", CStr(u.Port), app_path)
        ' Relies on the report folder path starting with RootFolder, so that Replace leaves only
        ' the relative part.
        Dim img_urlpart = ReportImagePath().Replace(Helper.FileRepository.RootFolder, String.Empty)
        Return String.Format("{0}{1}", hostptr, img_urlpart.TrimStart("\"c, "/"c)).Replace("\", "/")
    End Function
    ''' <summary>
    ''' Saves img as ID.png in the report folder and returns its URL. If a file is already there,
    ''' its URL is returned even when img is Nothing or ReplaceOldImage is False, and the file is
    ''' left as it is. With no file and no img, the result is Nothing.
    ''' </summary>
    Public Shared Function ReportImg(ByVal ImageID As String, Optional img As System.Drawing.Image = Nothing, Optional ByVal ReplaceOldImage As Boolean = True) As ResourceHandle
        Dim fn As String
        Dim thekey = ImageID
        fn = My.Computer.FileSystem.CombinePath(ReportImagePath(), thekey & ".png")
        If My.Computer.FileSystem.FileExists(fn) Then
            ' A failed delete or overwrite is logged and Nothing is returned.
            If img IsNot Nothing AndAlso ReplaceOldImage Then
                Try
                    ' Because the file is deleted first, a failed save leaves no file at all. The
                    ' error is logged and Nothing is returned.
                    My.Computer.FileSystem.DeleteFile(fn)
                    img.Save(fn, System.Drawing.Imaging.ImageFormat.Png)
                Catch ex As Exception
                    Helper.TextLogger.Log(ex)
                    Helper.TextLogger.Flush()
                    Return Nothing
                End Try
            End If
            Dim sUrl As String = String.Format("{0}/{1}.png", GetReportImagesURL, thekey)
            Return New UrlResourceHandle(sUrl)
        Else
            If img IsNot Nothing Then
                Try
                    img.Save(fn, System.Drawing.Imaging.ImageFormat.Png)
                    Dim sUrl As String = String.Format("{0}/{1}.png", GetReportImagesURL, thekey)
                    Return New UrlResourceHandle(sUrl)

                Catch ex As Exception
                    Helper.TextLogger.Log("Only png image is supported.")
                    Helper.TextLogger.Log(ex)
                    Helper.TextLogger.Flush()
                    Return Nothing
                End Try
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Tries the full key first, then the prefix-stripped key. If neither file exists, it fetches
    ''' the image through BO.ResourceProxy.GetImg and saves it in the Images folder under the full
    ''' key. default_img is returned when all of these fail. For example, btnSave checks
    ''' Images\btnSave.png, then Images\Save.png.
    ''' </summary>
    Public Shared Function ResImg(ByVal thekey As String, _
                                  Optional ByVal With_Extension As Boolean = False, _
                                  Optional ByVal default_img As ResourceHandle = Nothing) As ResourceHandle
        Dim fn As String
        Dim retKey As String = System.Text.RegularExpressions.Regex.Replace(thekey, "^btn|^bts|^mnu|^cmn", String.Empty)
        ' A dot in the stripped key counts as an extension and overrides With_Extension=False.
        ' Otherwise .png is appended to both keys.
        If retKey.Contains(".") Then With_Extension = True
        If With_Extension = False Then
            retKey = String.Format("{0}.png", retKey)
            thekey = String.Format("{0}.png", thekey)
        End If

        fn = ImgPath() & thekey
        Dim retfn = ImgPath() & retKey
        If My.Computer.FileSystem.FileExists(fn) Then Return New Gizmox.WebGUI.Common.Resources.ImageResourceHandle(thekey)
        ' This check is skipped when no prefix was stripped, because both paths are then
        ' identical.
        If retfn.Equals(fn) = False AndAlso My.Computer.FileSystem.FileExists(retfn) Then
            Return New Gizmox.WebGUI.Common.Resources.ImageResourceHandle(retKey)
        End If

        Dim img = BO.ResourceProxy.GetImg(Helper.spcExtensions.ShortFileName(thekey, True), Nothing)
        If img IsNot Nothing Then
            img.Save(fn, System.Drawing.Imaging.ImageFormat.Png)
            Return New Gizmox.WebGUI.Common.Resources.ImageResourceHandle(thekey)
        End If
        Return default_img
    End Function

    ''' <summary>
    ''' Returns a local file path rather than a web URL, and tries only the stripped key. A missing
    ''' file yields Images\Default.png.
    ''' </summary>
    Public Shared Function ResImgUrl(ByVal key As String, Optional ByVal With_Extension As Boolean = False) As String
        key = System.Text.RegularExpressions.Regex.Replace(key, "^btn|^bts|^mnu|^cmn", String.Empty)
        If With_Extension = False Then key = String.Format("{0}.png", key)
        Dim fn As String = ImgPath() & key
        If My.Computer.FileSystem.FileExists(fn) = False Then Return ImgPath() & "Default.png"
        Return fn
    End Function

    ''' <summary>
    ''' Appends .ico unless With_Extention is True. A missing icon falls back to an image handle for
    ''' Default.png instead of an icon handle.
    ''' </summary>
    Public Shared Function ResIco(ByVal key As String, Optional ByVal With_Extention As Boolean = False) As ResourceHandle
        key = System.Text.RegularExpressions.Regex.Replace(key, "^btn|^bts|^mnu|^cmn", String.Empty)
        If With_Extention = False Then key = String.Format("{0}.ico", key)
        Dim fn As String = IcoPath() & key
        If My.Computer.FileSystem.FileExists(fn) = False Then Return New Gizmox.WebGUI.Common.Resources.ImageResourceHandle("Default.png")
        Return New Gizmox.WebGUI.Common.Resources.IconResourceHandle(key)
    End Function

    ''' <summary>
    ''' Path counterpart of ResIco that falls back to Icons\Default.png.
    ''' </summary>
    Public Shared Function ResIcoUrl(ByVal key As String, Optional ByVal With_Extention As Boolean = False) As String
        key = System.Text.RegularExpressions.Regex.Replace(key, "^btn|^bts|^mnu|^cmn", String.Empty)
        If With_Extention = False Then key = String.Format("{0}.ico", key)
        Dim fn As String = IcoPath() & key
        If My.Computer.FileSystem.FileExists(fn) = False Then Return IcoPath() & "Default.png"
        Return fn
    End Function

    ''' <summary>
    ''' Writes img as imgKey.png in the Images folder, unless a file already exists and
    ''' ReplaceOldImage is False. Errors are only logged, and the result always comes from
    ''' ResImg(imgKey), so a failed write still returns whatever ResImg resolves for that key.
    ''' </summary>
    Public Shared Function UploadImage(ByVal imgKey As String, ByVal img As Image, _
                                       Optional ByVal ReplaceOldImage As Boolean = False) As ResourceHandle
        Try
            Dim fn As String = My.Computer.FileSystem.CombinePath(ImgPath(), imgKey & ".png")
            If Not My.Computer.FileSystem.FileExists(fn) Then
                img.Save(fn, System.Drawing.Imaging.ImageFormat.Png)
            ElseIf ReplaceOldImage Then
                My.Computer.FileSystem.DeleteFile(fn)
                img.Save(fn, System.Drawing.Imaging.ImageFormat.Png)
            End If
        Catch ex As Exception
            Helper.TextLogger.Log(ex)
        End Try

        Return ResImg(imgKey)
    End Function

    ''' <summary>
    ''' A missing file is a no-op. Delete failures are logged and not rethrown.
    ''' </summary>
    Public Shared Sub RemoveImage(ByVal imgKey As String)
        Try
            Dim fn As String = My.Computer.FileSystem.CombinePath(ImgPath(), imgKey & ".png")
            If (My.Computer.FileSystem.FileExists(fn)) Then
                My.Computer.FileSystem.DeleteFile(fn)
            End If
        Catch ex As Exception
            Helper.TextLogger.Log(ex)
        End Try
    End Sub

End Class
