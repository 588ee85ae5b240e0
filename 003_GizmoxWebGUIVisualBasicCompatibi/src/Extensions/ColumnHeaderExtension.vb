' Declares an extension module that contains no methods at all.
Namespace Extensions
Public Module ColumnHeaderExtension

End Module
End Namespace
