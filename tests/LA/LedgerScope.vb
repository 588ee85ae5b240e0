Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.Tests.Helper

Namespace LA
    ''' <summary>
    ''' The ledger tests' surroundings: business entity LA1, ledger A, user TESTER, and the schema
    ''' installed by DBO once. Each test class derives from it; disposing puts the session's entity,
    ''' ledger, periods and user back.
    ''' </summary>
    Public MustInherit Class LedgerScope
        Implements IDisposable

        Protected Const Entity As String = "LA1"
        Private Shared _installed As Boolean
        Friend ReadOnly Scope As New ClientContextScope("DTB", Entity, "LDG", "A")
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Protected Sub New()
            ' Switching or saving a ledger puts its periods into the session; they are put back too.
            For Each key In {"CP", "MNP"}
                Scope.Set(key, Csla.ApplicationContext.ClientContext(key))
            Next
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            Scope.Dispose()
        End Sub
    End Class
End Namespace
