Imports velvatix.Helper

''' <summary>
''' The business object classes a user command or a script can work on: every class of velvatix.BO
''' and of the other business assemblies (velvatixAssemblies) that a generic screen can host
''' (IGenPartObject). Code is the full class name (a command's CmdContext), LookUp the short name,
''' Description its resource string. The classes do not change while the program runs, so the
''' list is made once.
''' </summary>
<Serializable()> _
Public Class CLSInfoList
    Inherits Csla.ReadOnlyListBase(Of CLSInfoList, SimpleInfo)

    Private Shared _list As CLSInfoList

    Private Sub New()
    End Sub

    Public Shared Function GetCLSInfoList() As CLSInfoList
        If _list Is Nothing Then
            Dim list As New CLSInfoList
            list.IsReadOnly = False
            Dim assemblies = {GetType(CLSInfoList).Assembly}.Concat(velvatixAssemblies.GetLanletec_BO_Assemblies).Distinct
            For Each t As Type In assemblies.SelectMany(Function(a) a.GetTypes).OrderBy(Function(c) c.FullName)
                If t.IsClass AndAlso Not t.IsAbstract AndAlso GetType(IGenPartObject).IsAssignableFrom(t) Then
                    list.Add(New SimpleInfo With {._Code = t.FullName, ._LookUp = t.Name, ._Description = SatResourceProxy.ResStr(t.Name)})
                End If
            Next
            list.IsReadOnly = True
            _list = list
        End If
        Return _list
    End Function

End Class
