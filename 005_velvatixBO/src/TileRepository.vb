' Specializes LayoutRepository for tile layouts kept as text files in the tile subfolder. It
' overrides how server keys and local paths are derived and how a layout is read locally, and adds
' save and backup helpers.
Imports velvatix.Helper
Public Class TileRepository
    Inherits LayoutRepository

    Protected Overrides Function KeyAtServer(ByVal LayoutId As String) As String
        ' The server key is the id up to the first '#', e.g. 'Main#2' becomes 'Main'.
        Dim baseKey = Text.RegularExpressions.Regex.Match(LayoutId, "[^#]+").Value
        Return Nz(baseKey, LayoutId)
    End Function

    Protected Overrides Function GetFullFileName(ByVal LayoutId As String) As String
        Return FileRepository.GetFullFileName(LayoutId, FileRepositorySubFolder.TileFiles)
    End Function


    ''' <summary>
    ''' Empty or null layouts are ignored, so an existing file is never cleared; otherwise the file
    ''' is overwritten.
    ''' </summary>
    Public Sub SaveLayoutToFile(ByVal LayoutId As String, ByVal layout As String)
        If String.IsNullOrEmpty(layout) Then Return
        Try
            Dim strFile = GetFullFileName(LayoutId)
            My.Computer.FileSystem.WriteAllText(strFile, layout, False)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The existing file is renamed, not copied, so after a backup the layout is gone from its
    ''' usual path until saved again.
    ''' </summary>
    Public Sub BackupLayoutToFile(ByVal LayoutId As String)
        Try
            Dim strFile = GetFullFileName(LayoutId)
            If My.Computer.FileSystem.FileExists(strFile) Then
                My.Computer.FileSystem.RenameFile(strFile, strFile.ShortFileName(False) & Now.ToDateTimeString & "." & strFile.Leaf)
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub


    ''' <summary>
    ''' A missing file yields an empty string rather than Nothing.
    ''' </summary>
    Protected Overrides Function GetLayoutFromLocalFolder(ByVal LayoutId As String) As String
        Dim strFile = GetFullFileName(LayoutId)
        If My.Computer.FileSystem.FileExists(strFile) Then
            Dim Layout As String = My.Computer.FileSystem.ReadAllText(strFile)
            Return Layout
        Else
            Return String.Empty
        End If
    End Function
End Class
