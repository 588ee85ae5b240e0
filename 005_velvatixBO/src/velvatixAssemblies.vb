' Collects the loaded assemblies whose full name matches the pattern in ad and caches that list in
' a shared field on the first call. Later calls return the same list, so assemblies loaded
' afterwards are not added.
Imports System
Imports System.Collections.Generic
Imports velvatix.Helper

Public Class velvatixAssemblies

    ''' <summary>
    ''' Alternatives anchored at the start of the full name.
    ''' </summary>
    Public Const ad = "^PBO|^PAF|^QDBO|^UsrMan"
    Private Shared _assemblies As List(Of System.Reflection.Assembly) = Nothing

    Public Shared Function GetLanletec_BO_Assemblies() As List(Of System.Reflection.Assembly)
        If _assemblies Is Nothing Then
            _assemblies = New List(Of System.Reflection.Assembly)
            Dim fct_Assms = AppDomain.CurrentDomain.GetAssemblies()
            For Each a As System.Reflection.Assembly In fct_Assms
                If a.FullName.MatchesRegExp(ad, True) Then
                    _assemblies.Add(a)
                End If
            Next
        End If
        Return _assemblies
    End Function

End Class
