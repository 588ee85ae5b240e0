' <summary> 
' SecureString class is designed to hold strings to sensitive data ike passwords in an encrypted way. 
' </summary> 
' <remarks> 
' SecureString will use ProtectedMemory.Protect() method if operational system supports it (Win2K SP3,WinXPSP1 and up). 
' Otherwise SecureString is just a byte array, but at least the explicit String is not around. 
' </remarks> 
Friend NotInheritable Class SecureString
    ''' <summary>
    ''' ProtectedMemory works only on lengths that are multiples of 16 bytes, so the buffer is
    ''' padded to this unit.
    ''' </summary>
    Private Const BUF_ALLOC_UNIT As Integer = 16
    Private buffer As Byte()
    Private unicodeBytesCount As Integer

    ' <summary> 
    ' Initializes a new instance of the <see cref="SecureString"/> class. 
    ' Takes a String parameter whose value will be copied to an internal byte array and encrypted using ProtectedMemetry.Protect(). 
    ' </summary> 
    ' <param name="dataToSecure">Data you want &quot;secured&quot; into an instance of SecureString</param> 


    Friend Sub New(ByVal dataToSecure As String)
        If dataToSecure Is Nothing Then
            dataToSecure = String.Empty
        End If
        If (dataToSecure.Length = 0) Then
            ' A Nothing buffer marks empty content; GetString checks it before any Unprotect.
            buffer = Nothing
            unicodeBytesCount = 0
            'flag for empty content. 
        Else
            Dim genBuf() As Byte = System.Text.Encoding.Unicode.GetBytes(dataToSecure)
            ' The real length is kept apart from the padding so GetString drops the trailing zero
            ' bytes.
            unicodeBytesCount = genBuf.Length
            Dim allocSize As Integer
            If unicodeBytesCount Mod BUF_ALLOC_UNIT = 0 Then
                allocSize = unicodeBytesCount
            Else
                ' E.g. "abcde" gives 10 bytes, rounded up to 16; exactly 16 bytes stays 16.
                allocSize = (unicodeBytesCount \ BUF_ALLOC_UNIT + 1) * BUF_ALLOC_UNIT
            End If
            buffer = New Byte(allocSize - 1) {}
            genBuf.CopyTo(buffer, 0)
            Security.Cryptography.ProtectedMemory.Protect(buffer, Security.Cryptography.MemoryProtectionScope.SameLogon)
        End If
    End Sub 'New 

    ' <summary> 
    ' Creates a String out of the SecureBug using ProtectedMemory.Unprotect(), and returns it 
    ' </summary> 
    ' <returns>String with a copy of the data in SecureBug</returns> 
    Friend Function GetString() As String
        If (buffer Is Nothing) Then
            Return String.Empty
        Else
            ' Decrypts in place; the Finally below protects the buffer again even if decoding
            ' throws.
            Security.Cryptography.ProtectedMemory.Unprotect(buffer, Security.Cryptography.MemoryProtectionScope.SameLogon)
            Dim ret As String = Nothing
            Try
                ret = System.Text.Encoding.Unicode.GetString(buffer, 0, unicodeBytesCount)
            Finally
                ' WE MUST PROTECT AGAIN 
                Security.Cryptography.ProtectedMemory.Protect(buffer, Security.Cryptography.MemoryProtectionScope.SameLogon)
            End Try
            Return ret
        End If
    End Function 'GetString 

End Class
