' Stores images and other resources as text in RES records that are addressed by a ResType name
' and a key, and mirrors images into a local folder through FileRepository. UploadImage picks the
' ResType from the image height, encodes the image as PNG Base64 and saves it. DownloadImage reads
' the text back from the Image type only, rebuilds the image and refreshes the local copy. Both
' shared methods log exceptions instead of throwing them.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports velvatix.BO.Apps
Imports velvatix.Helper

Namespace Apps
Public Class ResourceRepository
    Implements IRepository

    Public Property ProductCode As String Implements IRepository.ProductCode
        Get
            Return _resourceType.ToString
        End Get
        Set(value As String)
            ' The name is parsed back into a ResType value, so a name that matches no ResType
            ' value makes the setter throw.
            _resourceType = ResType.Parse(GetType(ResType), value)
        End Set
    End Property

    Public Sub New(pResType As ResType)
        _resourceType = pResType
    End Sub

    Public Function LoadFromRepository(key As String, Optional Decrypt As Boolean = False) As String Implements IRepository.LoadFromRepository
        Return RES.GetRES(_resourceType.ToString, key).Data
    End Function

    Public Sub SaveToRepository(Key As String, value As String, Optional Encypt As Boolean = False) Implements IRepository.SaveToRepository
        Dim p As RES = RES.NewRES(ProductCode, Key)
        p.Data = value
        p.Save()
    End Sub

    Public Function DataExists(key As String) As Boolean Implements IRepository.DataExists
        Return RES.KeyDuplicated(ProductCode, key)
    End Function

    ''' <summary>
    ''' The single constructor always overwrites this default.
    ''' </summary>
    Private _resourceType As ResType = ResType.Image
    Public Shared Sub UploadImage(pKey As String, pImg As Image)
        Try
            Dim Repository As ResourceRepository = Nothing
            ' The height picks the size bucket. A 40-pixel image goes to Image64, exactly 256 goes
            ' to Image256, and 257 or more goes to the general Image type.
            If pImg.Height <= 16 Then
                Repository = New ResourceRepository(ResType.Image16)
            ElseIf pImg.Height <= 32 Then
                Repository = New ResourceRepository(ResType.Image32)
            ElseIf pImg.Height <= 64 Then
                Repository = New ResourceRepository(ResType.Image64)
            ElseIf pImg.Height <= 128 Then
                Repository = New ResourceRepository(ResType.Image128)
            ElseIf pImg.Height <= 256 Then
                Repository = New ResourceRepository(ResType.Image256)
            Else
                Repository = New ResourceRepository(ResType.Image)
            End If
            ' If this save throws, the local copy is skipped and the error is only logged, so
            ' callers get no signal that it failed.
            Repository.SaveToRepository(pKey, pImg.ToBase64String(ImageFormat.Png), False)
            FileRepository.SaveImage2LocalFolder(pKey, pImg)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    Public Shared Function DownloadImage(pKey As String) As Image
        Dim Repository As New ResourceRepository(ResType.Image)
        Try
            ' The method returns Nothing when the key is absent, when the stored text does not
            ' convert to an image, or when anything throws.
            If RES.KeyDuplicated(Repository.ProductCode, pKey) Then
                Dim Result As Image = Repository.LoadFromRepository(pKey, False).ToImg
                If Result IsNot Nothing Then
                    FileRepository.SaveImage2LocalFolder(pKey, Result)
                    Return Result
                End If
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        Return Nothing
    End Function
End Class
End Namespace
