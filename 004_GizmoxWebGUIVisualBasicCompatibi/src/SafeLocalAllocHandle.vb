' Wraps a LocalAlloc block in a SafeHandle so that LocalFree runs when the handle is disposed or
' finalized. AllocHGlobal is the only factory and throws OutOfMemoryException when no memory comes
' back.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles
Imports System.Security
Imports System.Runtime.ConstrainedExecution


Friend NotInheritable Class SafeLocalAllocHandle
    Inherits SafeHandleZeroOrMinusOneIsInvalid

    Private Const LMEM_FIXED As Integer = &H0

    ''' <summary>
    ''' The private parameterless constructor lets the marshaler build the handle that LocalAlloc
    ''' returns; True marks the handle as owning the block.
    ''' </summary>
    Private Sub New()
        MyBase.New(True)
    End Sub


    Friend Shared Function AllocHGlobal(ByVal cb As Integer) As SafeLocalAllocHandle

        Dim h As SafeLocalAllocHandle = LocalAlloc(LMEM_FIXED, CType(cb, IntPtr))
   
        If h.handle.Equals(IntPtr.Zero) Then
            Throw New OutOfMemoryException
        End If
        Return h
    End Function


    Protected Overrides Function ReleaseHandle() As Boolean
        ' LocalFree returns null on success, so any other result reports a failure.
        Return LocalFree(Me.handle) = IntPtr.Zero
    End Function

#Region "PInvoke declarations"

    <DllImport("KERNEL32", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function LocalAlloc(<[In]()> ByVal uFlags As Integer, <[In]()> ByVal sizetdwBytes As IntPtr) As SafeLocalAllocHandle
    End Function


    <ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success), SuppressUnmanagedCodeSecurity(), _
     DllImport("KERNEL32", SetLastError:=True)> _
    Private Shared Function LocalFree(ByVal handle As IntPtr) As IntPtr
    End Function
#End Region

End Class
