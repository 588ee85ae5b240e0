' Stores and retrieves shape files across three tiers: a local folder, a database resource
' repository holding compressed bytes, and resources built into the assembly. GetShape reads from
' the first tier that has the file and back-fills the tiers it missed, so later reads hit the
' local folder.
Imports velvatix.Helper

Public Class ShapeRepository
    Public Shared Sub DeleteShape(ByVal ShapeId As String)
        If String.IsNullOrEmpty(ShapeId) Then Return
        FileRepository.RemoveShapeFromLocalFolder(ShapeId)
        velvatix.BO.Apps.RES.DeleteRES(Apps.ResType.Shape.ToString, ShapeId)
    End Sub
    Public Shared Sub UploadShape(ByVal ShapeId As String, ByVal pShape As Byte())
        FileRepository.SaveShape2LocalFolder(ShapeId, pShape)
        SaveToDatabase(ShapeId, pShape)
    End Sub
    ''' <summary>
    ''' Found locally: nothing is written. Found in the database: only the local file is written.
    ''' Found only in built-in resources: both the local file and the database are written.
    ''' </summary>
    Public Shared Function GetShape(ByVal ShapeId As String) As Byte()
        Dim copy2localfolder As Boolean = True
        Dim save2Database As Boolean = True
        Dim shapeBytes As Byte() = FileRepository.GetShapeFile(ShapeId, Nothing)
        If shapeBytes Is Nothing Then
            copy2localfolder = False
            shapeBytes = GetShapeFromDatabase(ShapeId)
        End If
        If shapeBytes Is Nothing Then
            save2Database = False
            shapeBytes = GetShapeFromPrebuildResource(ShapeId)
        End If

        If shapeBytes IsNot Nothing Then
            If Not copy2localfolder Then
                My.Computer.FileSystem.WriteAllBytes(FileRepository.FullShapeFileName(ShapeId), shapeBytes, False)
            End If
            If Not save2Database Then
                SaveToDatabase(ShapeId, shapeBytes)
            End If
        End If
        Return shapeBytes
    End Function
    Public Shared Function GetShapeData(ByVal ShapeId As String) As Byte()
        ' Fetches the companion .dbf of a .shp id through the same tiers; Replace swaps every
        ' '.shp' in the id.
        ShapeId = ShapeId.Replace(".shp", ".dbf")
        Return GetShape(ShapeId)
    End Function

    Private Shared Sub SaveToDatabase(ByVal pKey As String, ByVal pBytes As Byte())
        Try
            Dim resRep = New Apps.ResourceRepository(Apps.ResType.Shape)
            resRep.SaveToRepository(pKey, Helper.Compressor.Compress(pBytes), False)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    Private Shared Function GetShapeFromPrebuildResource(ByVal ShapeId As String) As Byte()
        ' Resource names are upper-cased with dots turned into underscores, e.g. 'roads.shp' is
        ' looked up as 'ROADS_SHP'.
        ShapeId = ShapeId.Trim.ToUpper
        Try
            My.Resources.ResourceManager.IgnoreCase = True
            Return DirectCast(My.Resources.ResourceManager.GetObject(ShapeId.Replace(".", "_")), Byte())
        Catch ex As Exception
            TextLogger.Log("Shape {0} does not exists in prebuilt repository", ShapeId)
            TextLogger.Log(ex)
            Return Nothing
        End Try
    End Function
    Private Shared Function GetShapeFromDatabase(ByVal pKey As String) As Byte()
        Dim resRep = New Apps.ResourceRepository(Apps.ResType.Shape)

        Try
            ' Existence is checked before loading; SaveToDatabase compressed the bytes, so they
            ' are decompressed here.
            If Apps.RES.KeyDuplicated(resRep.ProductCode, pKey) Then
                Dim content As String = resRep.LoadFromRepository(pKey, False)
                If Not String.IsNullOrEmpty(content) Then
                    Return Helper.Compressor.Decompress2Bytes(content)
                End If
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        Return Nothing
    End Function
 
End Class
