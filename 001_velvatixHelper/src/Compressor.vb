' Turns UTF-8 text or raw bytes into GZip-compressed Base64 and back. The Compressor module only
' forwards to GZip's shared methods. DeCompress recognises compressed input by a fixed Base64
' prefix and returns anything else unchanged, so plain and compressed values can sit side by side.
' Decompression failures are logged through TextLogger rather than thrown, and the caller gets
' back the input text or Nothing.
Imports System
Imports System.IO.Compression
Imports System.IO

Public Module Compressor
    ''' <summary>
    ''' Only the leading characters are checked; the rest of the string is not validated as Base64
    ''' or GZip.
    ''' </summary>
    Public Function IsCompressedString(Base64Str As String) As Boolean
        If String.IsNullOrEmpty(Base64Str) Then Return False
        Return Base64Str.StartsWith("H4sIA")
    End Function

    Public Function Compress(Str As String) As String
        Return GZip.Compress(Str)
    End Function

    Public Function Decompress(Base64Str As String) As String
        Return GZip.DeCompress(Base64Str)
    End Function
    Public Function Compress(bytes As Byte()) As String
        Return GZip.Compress(bytes)
    End Function
    Public Function Decompress2Bytes(Base64Str As String) As Byte()
        Return GZip.DeCompress2Bytes(Base64Str)
    End Function

End Module

Public Class GZip
    Public Shared Function Compress(SourceString As String) As String
        ' An empty or Nothing input gives String.Empty rather than the Base64 of an empty GZip
        ' stream.
        If String.IsNullOrEmpty(SourceString) Then Return String.Empty
        Dim bytesPolToSoecr As Byte() = Text.Encoding.UTF8.GetBytes(SourceString)
        Dim bytResult As Byte() = GZipCompress(bytesPolToSoecr)
        Dim base64_out As String = Convert.ToBase64String(bytResult)
        Return base64_out
    End Function

    Public Shared Function Compress(Bytes As Byte()) As String
        Dim bytResult As Byte() = GZipCompress(Bytes)
        Dim base64_out As String = Convert.ToBase64String(bytResult)
        Return base64_out
    End Function

    Public Shared Function DeCompress(Base64String As String) As String
        If String.IsNullOrEmpty(Base64String) Then Return String.Empty
        Dim out As String = Base64String
        ' A string without the compressed prefix is returned as is, so uncompressed stored text
        ' passes through.
        If IsCompressedString(out) Then
            Try
                Dim bytesCompressSource As Byte() = Convert.FromBase64String(Base64String.Trim)
                Dim bytesPolDecompressSource As Byte() = GZipDecompress(bytesCompressSource)
                out = Text.Encoding.UTF8.GetString(bytesPolDecompressSource)
            Catch ex As Exception
                TextLogger.Log(ex)
                TextLogger.Debug("Can not decode following text:")
                TextLogger.Debug(Base64String)
                TextLogger.Flush()
            End Try
        End If
        Return out
    End Function

    Public Shared Function DeCompress2Bytes(Base64String As String) As Byte()
        ' Unlike DeCompress, there is no prefix check here, and an empty input gives Nothing
        ' instead of an empty array.
        If String.IsNullOrEmpty(Base64String) Then Return Nothing
        Dim out As String = Base64String
        Try
            Dim bytesCompressSource As Byte() = Convert.FromBase64String(Base64String.Trim)
            Dim bytesPolDecompressSource As Byte() = GZipDecompress(bytesCompressSource)
            Return bytesPolDecompressSource
        Catch ex As Exception
            TextLogger.Log(ex)
            TextLogger.Debug("Can not decode following text:")
            TextLogger.Debug(Base64String)
            TextLogger.Flush()
        End Try
        Return Nothing
    End Function

    Private Shared Function GZipCompress(data As Byte()) As Byte()
        Try
            Dim ms As MemoryStream = New MemoryStream()
            Dim objStream As Stream = Nothing
            ' The stream is opened with leaveOpen True so that Close can flush the GZip footer
            ' into ms while ms stays readable. Reading ms before Close would give incomplete
            ' output.
            objStream = New GZipStream(ms, CompressionMode.Compress, True)
            objStream.Write(data, 0, data.Length)
            objStream.Close()
            ms.Position = 0
            Dim CompressResult As Byte() = New Byte(CInt(ms.Length - 1)) {}
            ms.Read(CompressResult, 0, CInt(ms.Length))
            Return CompressResult
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Shared Function GZipDecompress(data As Byte()) As Byte()
        Try
            Dim ms As MemoryStream = New MemoryStream(data)
            Dim objStream As Stream = Nothing
            objStream = New GZipStream(ms, CompressionMode.Decompress)
            ' The compressed length serves only as the read chunk size for Stream2ByteArray.
            Dim DeCompressResult As Byte() = Stream2ByteArray(objStream, data.Length)
            Return DeCompressResult
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads until Read returns 0, growing the buffer by dataBlock plus one before each read, then
    ''' trims it to the bytes actually read. With dataBlock 100 and 250 bytes available, reads of
    ''' 100, 100 and 50 followed by 0 give a 250-byte array.
    ''' </summary>
    Public Shared Function Stream2ByteArray(stream As Stream, dataBlock As Integer) As Byte()
        Dim bytValue As Byte()
        Dim bytResult As Byte()
        Dim iIndex As Integer
        iIndex = 0
        Try
            While True
                ReDim Preserve bytValue(iIndex + dataBlock)
                Dim n As Integer = stream.Read(bytValue, iIndex, dataBlock)
                If n = 0 Then
                    Exit While
                Else
                    iIndex = iIndex + n
                End If
            End While
            ' An empty stream leaves iIndex at 0, so ReDim to -1 yields a zero-length array.
            ReDim Preserve bytValue(iIndex - 1)
            bytResult = bytValue
            Return bytResult
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function Stream2String(stream As Stream) As String
        ' The stream is rewound and read from its start regardless of its current position, which
        ' needs a seekable stream.
        stream.Position = 0
        Dim reader As StreamReader = New StreamReader(stream)
        Return (reader.ReadToEnd)
    End Function
End Class
