' Holds a JI and a JISource together as two public fields.
Option Strict Off
Option Explicit On

Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.BO.LA
Namespace LA
Public Class JIWrapper
    Public _JI As JI
    Public _Source As JISource
End Class
End Namespace
