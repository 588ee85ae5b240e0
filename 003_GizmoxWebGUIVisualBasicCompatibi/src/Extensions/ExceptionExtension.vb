' Placeholders whose signatures let converted calls compile; each one throws
' NotImplementedException when called.
Imports System.Runtime.CompilerServices
Namespace Extensions
Public Module ExceptionExtension

  ''' <summary>
  ''' Obsolete makes every call site produce a compiler warning, which flags these unimplemented
  ''' calls.
  ''' </summary>
  <Obsolete("Not implemented. Added for migration compatibility")> _
  Public Function GetNumberFromException(ByVal err As Exception) As Integer
    Throw New NotImplementedException
  End Function
  <Obsolete("Not implemented. Added for migration compatibility")> _
  Public Function GetHelpContextFromException(ByVal err As Exception) As Integer
    Throw New NotImplementedException
  End Function

  <Obsolete("Not implemented. Added for migration compatibility")> _
  Public Function GetLastDllErrorFromException(ByVal err As Exception) As Integer
    Throw New NotImplementedException
  End Function

End Module
End Namespace
