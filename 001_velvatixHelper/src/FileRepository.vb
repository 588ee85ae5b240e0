' Maps string keys to files under a folder tree rooted per application, and reads, writes, checks
' and deletes them as text; it also stores PNG images and raw byte files by id. The root is the
' web application path when an HTTP context exists, otherwise a set value or the user's Documents
' folder, and the app folder is that root joined with the shared product code. Every category
' folder lies under the app folder and is created on first request; log, backup, images, shape and
' app paths are cached in shared fields, while layouts, tiles, mail and variables are rebuilt from
' current context on each call. An instance remembers one category, and its load, save, exists and
' delete methods route keys through GetFullFileName to pick the folder and default extension.
' Folder creation failures are logged, flushed and rethrown, whereas image and shape save or
' remove errors are only logged.
Imports velvatix.Helper.Context

''' <summary>
''' Provide a simple entry methods to persist information on generic repository.
''' </summary>
Public Class FileRepository
    Implements IRepository

    ''' <summary>
    ''' Binds the instance to one category; every instance operation resolves its key inside that
    ''' category's folder.
    ''' </summary>
    Public Sub New(pSubFolder As FileRepositorySubFolder)
        _subfolder = pSubFolder
    End Sub


    ''' <summary>
    ''' With the NA category, keys fall to the Case Else branch of GetFullFileName: the app folder
    ''' plus a default ".xml" extension.
    ''' </summary>
    Public Sub New()
        _subfolder = FileRepositorySubFolder.NA
    End Sub

    ''' <summary>
    ''' Read only by the private GetFullFileName overload, so it fixes the folder for the instance's
    ''' whole lifetime.
    ''' </summary>
    Private _subfolder As FileRepositorySubFolder = FileRepositorySubFolder.NA

    ''' <summary>
    ''' Name of the tiles subfolder, which lives inside the current layouts folder rather than
    ''' directly under the app folder.
    ''' </summary>
    Private Const RF_BaseCode As String = "Tiles"


#Region "Globals"
    ''' <summary>
    ''' Shared by all instances; the RootFolder getter overwrites it, so it is both the set value
    ''' and the last computed root.
    ''' </summary>
    Private Shared _rootFolder As String = String.Empty

    ''' <summary>
    ''' Under a live HTTP context each read recomputes the server path and replaces any value set
    ''' earlier; outside the web a set value is kept, and an empty one falls back to Documents. The
    ''' setter turns null into an empty string, so the next read picks Documents again.
    ''' </summary>
    Public Shared Property RootFolder() As String
        Get
            If Web.HttpContext.Current IsNot Nothing Then
                _rootFolder = System.Web.HttpContext.Current.Server.MapPath("~")
            ElseIf String.IsNullOrEmpty(_rootFolder) Then
                _rootFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If
            Return _rootFolder
        End Get
        Set(value As String)
            _rootFolder = StrUtilities.Nz(value, String.Empty)
        End Set
    End Property

    Private Shared _appBase As String = String.Empty

    ''' <summary>
    ''' Resolved once and cached in _appBase, so changing RootFolder or ProductCode after the first
    ''' successful call does not move the app folder. Example: root "C:\Docs" with product
    ''' "Lanletec" gives "C:\Docs\Lanletec".
    ''' </summary>
    Public Shared Function GetAppFolder() As String
        If String.IsNullOrEmpty(_appBase) Then
            Dim _rootFolder = FileRepository.RootFolder

            If Web.HttpContext.Current IsNot Nothing Then
                _appBase = My.Computer.FileSystem.CombinePath(_rootFolder, _product)
            ElseIf _rootFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments Then
                _appBase = My.Computer.FileSystem.CombinePath(_rootFolder, _product)
            Else
                _appBase = My.Computer.FileSystem.CombinePath(_rootFolder, _product)
            End If

            ' _appBase is already assigned before this check, so the cached value exists even
            ' while the directory is still being created.
            With My.Computer.FileSystem
                If Not .DirectoryExists(_appBase) Then
                    Try
                        TextLogger.Log("Attempt to create folder {0}", _appBase)
                        .CreateDirectory(_appBase)
                        TextLogger.Log("Created folder {0}", _appBase)
                    Catch ex As Exception
                        TextLogger.Log(ex)
                        TextLogger.Flush()
                        Throw
                    End Try
                End If
            End With
        End If
        Return _appBase
    End Function

    ''' <summary>
    ''' Not cached: the path follows UserFolder on every call, and the directory check repeats each
    ''' time.
    ''' </summary>
    Public Shared Function GetMailFolder() As String
        Dim _BaseFolder = UserFolder
        Dim _folder = My.Computer.FileSystem.CombinePath(_BaseFolder, "Mail")
        With My.Computer.FileSystem
            If Not .DirectoryExists(_folder) Then
                Try
                    TextLogger.Log("Attempt to create folder {0}", _folder)
                    .CreateDirectory(_folder)
                    TextLogger.Log("Created folder {0}", _folder)
                Catch ex As Exception
                    TextLogger.Log(ex)
                    TextLogger.Flush()
                    Throw
                End Try
            End If
        End With
        Return _folder
    End Function

    Public Shared Function GetVariablesFolder() As String
        Dim _BaseFolder = UserFolder
        ' The folder name carries the current business-entity code, so each entity keeps separate
        ' variables, e.g. code "X" gives "Variables_X" under the user folder.
        Dim _folder = My.Computer.FileSystem.CombinePath(_BaseFolder, String.Format("Variables_{0}", Context.velvatixContext.CurrentBECode))
        With My.Computer.FileSystem
            If Not .DirectoryExists(_folder) Then
                Try
                    TextLogger.Log("Attempt to create folder {0}", _folder)
                    .CreateDirectory(_folder)
                    TextLogger.Log("Created folder {0}", _folder)
                Catch ex As Exception
                    TextLogger.Log(ex)
                    TextLogger.Flush()
                    Throw
                End Try
            End If
        End With
        Return _folder
    End Function

    ''' <summary>
    ''' Not cached; the caller may pass another subfolder name, which is joined directly under the
    ''' app folder and created if absent.
    ''' </summary>
    Public Shared Function GetTemplateFolder(Optional pDefaultTemplateSubFolder As String = "ReportTemplates") As String
        Dim _folder = ""
        With My.Computer.FileSystem
            _folder = GetAppFolder()
            _folder = .CombinePath(_folder, pDefaultTemplateSubFolder)
            If Not .DirectoryExists(_folder) Then
                Try
                    TextLogger.Log("Attempt to create folder {0}", _folder)
                    .CreateDirectory(_folder)
                Catch ex As Exception
                    TextLogger.Log(ex)
                    TextLogger.Flush()
                    Throw
                End Try
            End If
        End With
        Return _folder
    End Function

    ''' <summary>
    ''' The result is cached in the CSLA client context under "_UserFolder_". In a web context it is
    ''' the app folder plus the current user code; outside the web it is the app folder itself.
    ''' </summary>
    Public Shared Property UserFolder() As String
        Get
            Dim _rtn = StrUtilities.DNz(Csla.ApplicationContext.ClientContext("_UserFolder_"), String.Empty)
            If String.IsNullOrEmpty(_rtn) Then
                If Web.HttpContext.Current IsNot Nothing Then
                    Dim _appBase As String = GetAppFolder()
                    _rtn = My.Computer.FileSystem.CombinePath(_appBase, velvatixContext.CurrentUserCode)
                    If Not My.Computer.FileSystem.DirectoryExists(_rtn) Then
                        Try
                            TextLogger.Log("Attempt to create user folder {0}", _rtn)
                            My.Computer.FileSystem.CreateDirectory(_rtn)
                        Catch ex As Exception
                            TextLogger.Log(ex)
                            TextLogger.Flush()
                            Throw
                        End Try
                        ' The context entry is written only in the branch that had to create the
                        ' folder, so when the user folder already exists the path is rebuilt on
                        ' each read.
                        Csla.ApplicationContext.ClientContext("_UserFolder_") = _rtn
                    End If
                Else
                    ' other: Console, Test, etc 
                    _rtn = GetAppFolder()
                    ' Outside a web context the app folder is stored as the user folder, so mail
                    ' and variables folders sit directly under it.
                    Csla.ApplicationContext.ClientContext("_UserFolder_") = _rtn
                    Return _rtn
                End If
            End If
            Return _rtn
        End Get
        Set(ByVal value As String)
            Dim _lastvalue = StrUtilities.DNz(Csla.ApplicationContext.ClientContext("_UserFolder_"), String.Empty)
            ' Null and empty compare equal here, so setting Nothing over an empty entry writes
            ' nothing; otherwise the value is stored as given, including Nothing.
            If Not _lastvalue.Equals(StrUtilities.Nz(value, String.Empty)) Then
                Csla.ApplicationContext.ClientContext("_UserFolder_") = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Cached after the first call; the path stays fixed even if the app folder would later resolve
    ''' differently.
    ''' </summary>
    Private Shared _logFolder As String = String.Empty
    Public Shared Function GetLogFolder() As String
        If String.IsNullOrEmpty(_logFolder) Then
            Dim _appBase As String = GetAppFolder()
            _logFolder = My.Computer.FileSystem.CombinePath(_appBase, "Log")
            With My.Computer.FileSystem
                If Not .DirectoryExists(_logFolder) Then
                    Try
                        TextLogger.Log("Attempt to create log folder {0}", _logFolder)
                        .CreateDirectory(_logFolder)
                        TextLogger.Log("Create log folder {0}", _logFolder)
                    Catch ex As Exception
                        TextLogger.Log(ex)
                        TextLogger.Flush()
                        Throw
                    End Try
                End If
            End With
        End If
        Return _logFolder
    End Function

    ''' <summary>
    ''' Same caching rule as the log folder: built once from the app folder and then reused.
    ''' </summary>
    Private Shared _bakupFolder As String = String.Empty
    Public Shared Function GetBackupFolder() As String
        If String.IsNullOrEmpty(_bakupFolder) Then
            Dim _appBase As String = GetAppFolder()
            _bakupFolder = My.Computer.FileSystem.CombinePath(_appBase, "Backup")
            With My.Computer.FileSystem
                If Not .DirectoryExists(_bakupFolder) Then
                    Try
                        TextLogger.Log("Attempt to create backup folder {0}", _bakupFolder)
                        .CreateDirectory(_bakupFolder)
                        TextLogger.Log("Create backup folder {0}", _bakupFolder)
                    Catch ex As Exception
                        TextLogger.Log(ex)
                        TextLogger.Flush()
                        Throw
                    End Try
                End If
            End With
        End If
        Return _bakupFolder
    End Function

    ''' <summary>
    ''' Holds the last layouts path for which the directory was ensured, letting repeated calls with
    ''' an unchanged entity code skip the existence check.
    ''' </summary>
    Private Shared _layoutFolder As String = String.Empty
    Public Shared Function GetLayOutFolder() As String


        ' The path is built from the current business-entity code on every call, so switching
        ' entity moves layouts to a new folder. The built name has "*" stripped, so a code such
        ' as "A*" gives "Layouts_A". The folder is checked again whenever the path differs
        ' from the last one built.
        Dim _appBase As String = GetAppFolder()
        ' A null entity code is treated as empty, which yields a folder named just "Layouts_".
        Dim _folder As String = My.Computer.FileSystem.CombinePath(_appBase, "Layouts_" & StrUtilities.Nz(velvatixContext.CurrentBECode, String.Empty).Replace("*", String.Empty))
        If Not _folder.Equals(_layoutFolder) Then
            With My.Computer.FileSystem
                If Not .DirectoryExists(_folder) Then
                    Try
                        TextLogger.Log("Attempt to create Layout folder {0}", _folder)
                        .CreateDirectory(_folder)
                        TextLogger.Log("Create Layout folder {0}", _folder)
                    Catch ex As Exception
                        TextLogger.Log(ex)
                        TextLogger.Flush()
                        Throw
                    End Try
                End If
            End With
            ' Stored only after the directory exists or was created, so a failed creation is
            ' retried on the next call.
            _layoutFolder = _folder
        End If
        Return _folder
    End Function

    ''' <summary>
    ''' The key is normalized first; an empty key returns an empty string without touching any
    ''' folder, and a null key throws from NormalizeFileName. Example: key "Reports\Sales" becomes
    ''' "Reports.Sales", which now contains a dot, so the Layouts case yields
    ''' "...\Layouts_X\Reports.Sales" with no ".layout" added.
    ''' </summary>
    Public Shared Function GetFullFileName(ByVal key As String, subFolder As FileRepositorySubFolder) As String
        Dim final = String.Empty
        key = NormalizeFileName(key)
        If Not String.IsNullOrEmpty(key) Then
            With My.Computer.FileSystem
                Select Case subFolder
                    Case FileRepositorySubFolder.Backup
                        final = GetBackupFolder()
                        final = .CombinePath(final, key)
                        ' A default extension is appended only when the normalized key has no dot
                        ' anywhere, so "a.b" in Backup stays "a.b" rather than "a.b.bak".
                        If Not key.Contains(".") Then
                            final = final & ".bak"
                        End If
                    Case FileRepositorySubFolder.Layouts
                        final = GetLayOutFolder()
                        final = .CombinePath(final, key)
                        If Not key.Contains(".") Then
                            final = final & ".layout"
                        End If
                    Case FileRepositorySubFolder.Log
                        final = GetLogFolder()
                        final = .CombinePath(final, key)
                        If Not key.Contains(".") Then
                            final = final & ".log"
                        End If
                    Case FileRepositorySubFolder.Mail
                        final = GetMailFolder()
                        final = .CombinePath(final, key)
                        If Not key.Contains(".") Then
                            final = final & ".mail"
                        End If
                    ' This default is ".xml", while the image methods in the Images region always
                    ' append ".png", so the two routes name different files for the same id.
                    Case FileRepositorySubFolder.Images
                        final = GetImagesFolder()
                        final = .CombinePath(final, key)
                        If Not key.Contains(".") Then
                            final = final & ".xml"
                        End If
                    Case FileRepositorySubFolder.Variables
                        final = GetVariablesFolder()
                        final = .CombinePath(final, key)
                        If Not key.Contains(".") Then
                            final = final & ".xml"
                        End If
                    Case FileRepositorySubFolder.Tiles
                        final = GetTilesFolder()
                        final = .CombinePath(final, key)
                        If Not key.Contains(".") Then
                            final = final & ".tile"
                        End If
                    ' Reached by NA and any other enum value, placing the file directly in the app
                    ' folder.
                    Case Else
                        final = GetAppFolder()
                        final = .CombinePath(final, key)
                        If Not key.Contains(".") Then
                            final = final & ".xml"
                        End If
                End Select
            End With
        End If
        Return final

    End Function

    ''' <summary>
    ''' Uses the category fixed at construction; the shared overload does the actual work.
    ''' </summary>
    Private Function GetFullFileName(ByVal key As String) As String
        Return GetFullFileName(key, _subfolder)
    End Function

    ''' <summary>
    ''' Public shared field: setting ProductCode on any instance changes it for all instances, but
    ''' GetAppFolder reads it only until its first successful resolution.
    ''' </summary>
    Public Shared _product As String = "Lanletec"
    Public Property ProductCode As String Implements IRepository.ProductCode
        Get
            Return _product
        End Get
        Set(value As String)
            _product = value
        End Set
    End Property


    ''' <summary>
    ''' Creates a throwaway Layouts instance just to reach the private overload, so the result
    ''' follows the current business-entity code.
    ''' </summary>
    Public Shared Function FullLayoutFileName(key As String) As String
        Dim _subFolder As New FileRepository(Helper.FileRepositorySubFolder.Layouts)
        Return _subFolder.GetFullFileName(key)
    End Function

    Public Function LoadFromRepository(ByVal key As String, Optional Decrypt As Boolean = False) As String Implements IRepository.LoadFromRepository
        Try

            With My.Computer.FileSystem
                ' The key is resolved in the instance's category, so the same key read through
                ' instances of different categories reaches different files.
                Dim _target As String = Me.GetFullFileName(key)
                ' A missing file returns an empty string; a read failure is logged and passed
                ' on to the caller.
                If Not .FileExists(_target) Then
                    Return String.Empty
                End If
                Dim sourceFileContent = .ReadAllText(_target)
                Return sourceFileContent
            End With

        Catch ex As Exception
            TextLogger.Log(ex)
            Throw
        End Try
        Return String.Empty
    End Function

    Public Sub SaveToRepository(ByVal Key As String, ByVal value As String, Optional Encrypt As Boolean = False) Implements IRepository.SaveToRepository

        Try
            With My.Computer.FileSystem
                ' This overwrites the whole file. Failures, including a null value, are
                ' logged and passed on to the caller.
                .WriteAllText(Me.GetFullFileName(Key), value.ToString, False)
            End With
        Catch ex As Exception
            TextLogger.Log(ex)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' No exception handling: a null key or a folder creation failure propagates to the caller.
    ''' </summary>
    Public Function DataExists(ByVal key As String) As Boolean Implements IRepository.DataExists
        Return My.Computer.FileSystem.FileExists(Me.GetFullFileName(key))
    End Function

    ''' <summary>
    ''' Unlike load and save, errors are logged and swallowed; DeleteFile raises for a missing file,
    ''' so deleting an absent key only produces a log entry.
    ''' </summary>
    Public Sub DeleteRepositoryEntry(ByVal Key As String)
        Try
            With My.Computer.FileSystem
                .DeleteFile(Me.GetFullFileName(Key))
            End With
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
#End Region

#Region "Images folder"

    ''' <summary>
    ''' Cached after the first call, like the log and backup folders.
    ''' </summary>
    Private Shared _imagesFolder As String = String.Empty
    Public Shared Function GetImagesFolder() As String
        If String.IsNullOrEmpty(_imagesFolder) Then
            Dim _appBase As String = GetAppFolder()
            _imagesFolder = My.Computer.FileSystem.CombinePath(_appBase, "ImagesFolder")
            With My.Computer.FileSystem
                If Not .DirectoryExists(_imagesFolder) Then
                    Try
                        TextLogger.Log("Attempt to create images folder {0}", _imagesFolder)
                        .CreateDirectory(_imagesFolder)
                        TextLogger.Log("Create images folder {0}", _imagesFolder)
                    Catch ex As Exception
                        TextLogger.Log(ex)
                        TextLogger.Flush()
                        Throw
                    End Try
                End If
            End With
        End If
        Return _imagesFolder
    End Function

    ''' <summary>
    ''' Backslash becomes dot and colon becomes hash, so a path-like key maps to one file name in a
    ''' single folder: "C:\a\b" becomes "C#.a.b". Forward slashes are left as they are, and a null
    ''' name throws.
    ''' </summary>
    Private Shared Function NormalizeFileName(originalName As String) As String
        Dim _return As String = originalName.Replace("\", ".")
        _return = _return.Replace(":", "#")
        Return _return
    End Function

    ''' <summary>
    ''' Returns the fallback for an empty id, a missing file, or bytes that do not decode as an
    ''' image; callers never see an exception from here.
    ''' </summary>
    Public Shared Function GetFileImage(ByVal _imageId As String, Optional ByVal NotFoundID As System.Drawing.Image = Nothing) As System.Drawing.Image
        If String.IsNullOrEmpty(_imageId) Then
            Return NotFoundID
        End If
        Try
            _imageId = NormalizeFileName(_imageId)
            Dim _filename = My.Computer.FileSystem.CombinePath(GetImagesFolder(), _imageId & ".png")

            If My.Computer.FileSystem.FileExists(_filename) Then
                Try
                    Dim ImageBytes = My.Computer.FileSystem.ReadAllBytes(_filename)
                    ' The stream is left open on success because Image.FromStream needs its source
                    ' stream to stay open for the image's lifetime.
                    Dim ms As New IO.MemoryStream(ImageBytes)
                    Try
                        Dim image = System.Drawing.Image.FromStream(ms)
                        Return image
                    Catch
                        If Not ms Is Nothing Then
                            ms.Dispose()
                        End If
                        Throw
                    End Try
                Catch ex As Exception
                    ' nothing
                End Try
            End If
        Catch ex As Exception
            ' Reached by failures outside the read, such as the images folder failing to be
            ' created.
            TextLogger.Log("Error filename '{0}'", _imageId)
            TextLogger.Log(ex)
        End Try
        Return NotFoundID
    End Function


    ''' <summary>
    ''' Any existing file is deleted before saving, and errors, including a null image, are only
    ''' logged; the path is returned whether or not the save worked.
    ''' </summary>
    Public Shared Function SaveImage2LocalFolder(ByVal _imageId As String, ByVal img As Image) As String
        _imageId = NormalizeFileName(_imageId)
        Dim _filename = My.Computer.FileSystem.CombinePath(GetImagesFolder(), _imageId & ".png")

        Try
            If My.Computer.FileSystem.FileExists(_filename) Then
                My.Computer.FileSystem.DeleteFile(_filename)
            End If
            img.Save(_filename, System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        Return _filename
    End Function

    ''' <summary>
    ''' Returns the computed path whether or not a file was there or the delete succeeded.
    ''' </summary>
    Public Shared Function RemoveImageFromLocalFolder(ByVal _imageId As String) As String
        _imageId = NormalizeFileName(_imageId)
        Dim _filename = My.Computer.FileSystem.CombinePath(GetImagesFolder(), _imageId & ".png")

        Try
            If My.Computer.FileSystem.FileExists(_filename) Then
                My.Computer.FileSystem.DeleteFile(_filename)
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        Return _filename
    End Function


#End Region


#Region "ShapeFiles Folder"
    ''' <summary>
    ''' Cached after the first call, like the images folder.
    ''' </summary>
    Private Shared _shapeFolder As String = String.Empty
    Public Shared Function GetShapeFolder() As String
        If String.IsNullOrEmpty(_shapeFolder) Then
            Dim _appBase As String = GetAppFolder()
            _shapeFolder = My.Computer.FileSystem.CombinePath(_appBase, "ShapeFiles")
            With My.Computer.FileSystem
                If Not .DirectoryExists(_shapeFolder) Then
                    Try
                        TextLogger.Log("Attempt to create shapefiles folder {0}", _shapeFolder)
                        .CreateDirectory(_shapeFolder)
                        TextLogger.Log("Create shapefiles folder {0}", _shapeFolder)
                    Catch ex As Exception
                        TextLogger.Log(ex)
                        TextLogger.Flush()
                        Throw
                    End Try
                End If
            End With
        End If
        Return _shapeFolder
    End Function

    ''' <summary>
    ''' The name is normalized but no extension is added, so callers must include one in pShapeFile.
    ''' </summary>
    Public Shared Function FullShapeFileName(pShapeFile As String) As String
        Return My.Computer.FileSystem.CombinePath(GetShapeFolder(), NormalizeFileName(pShapeFile))
    End Function

    ''' <summary>
    ''' Read failures are swallowed and return the fallback; only errors from resolving the path,
    ''' such as folder creation, are logged.
    ''' </summary>
    Public Shared Function GetShapeFile(ByVal pShapeFile As String, Optional ByVal NotFoundID As Byte() = Nothing) As Byte()
        If String.IsNullOrEmpty(pShapeFile) Then
            Return NotFoundID
        End If
        Try
            Dim _filename = FullShapeFileName(pShapeFile)

            If My.Computer.FileSystem.FileExists(_filename) Then
                Try
                    Dim _fileBytes = My.Computer.FileSystem.ReadAllBytes(_filename)
                    Return _fileBytes
                Catch ex As Exception
                    ' nothing
                End Try
            End If
        Catch ex As Exception
            TextLogger.Log("Error filename '{0}'", pShapeFile)
            TextLogger.Log(ex)
        End Try
        Return NotFoundID
    End Function


    ''' <summary>
    ''' The old file is removed first and errors are only logged; the path is returned even when
    ''' nothing was written.
    ''' </summary>
    Public Shared Function SaveShape2LocalFolder(ByVal pShapeFile As String, ByVal pShape As Byte()) As String
        Dim _filename = FullShapeFileName(pShapeFile)

        Try
            If My.Computer.FileSystem.FileExists(_filename) Then
                My.Computer.FileSystem.DeleteFile(_filename)
            End If
            My.Computer.FileSystem.WriteAllBytes(_filename, pShape, False)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        Return _filename
    End Function

    ''' <summary>
    ''' Returns the path whether or not a file existed or was removed.
    ''' </summary>
    Public Shared Function RemoveShapeFromLocalFolder(ByVal pShapeFile As String) As String
        Dim _filename = FullShapeFileName(pShapeFile)

        Try
            If My.Computer.FileSystem.FileExists(_filename) Then
                My.Computer.FileSystem.DeleteFile(_filename)
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        Return _filename
    End Function

#End Region

#Region "Tiles folder"

    ''' <summary>
    ''' Not cached: the path follows the current layouts folder and thus the business-entity code,
    ''' and a creation failure here propagates without being logged.
    ''' </summary>
    Public Shared Function GetTilesFolder() As String
        Dim _folder As String = My.Computer.FileSystem.CombinePath(GetLayOutFolder(), RF_BaseCode)
        If Not My.Computer.FileSystem.DirectoryExists(_folder) Then
            My.Computer.FileSystem.CreateDirectory(_folder)
        End If
        Return _folder
    End Function


#End Region

End Class
