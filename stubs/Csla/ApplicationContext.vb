' Stand-in for CSLA .NET's ApplicationContext: the client, global and local context dictionaries
' and the current principal. ClientContext lives for the session (the web session where there
' is one, else the process); LocalContext belongs to the thread. ExecutionLocation is Server while
' the data portal runs a business object's data portal code, Client elsewhere.
Imports System.Collections.Specialized
Imports System.Security.Principal

Namespace Csla
    Public NotInheritable Class ApplicationContext
        Private Shared ReadOnly _client As New HybridDictionary()
        Private Shared ReadOnly _global As New HybridDictionary()
        <ThreadStatic()> Private Shared _local As HybridDictionary

        Private Sub New()
        End Sub

        Private Shared Function FromSession(name As String, fallback As HybridDictionary) As HybridDictionary
            Dim ctx = System.Web.HttpContext.Current
            If ctx Is Nothing OrElse ctx.Session Is Nothing Then Return fallback
            Dim d = TryCast(ctx.Session(name), HybridDictionary)
            If d Is Nothing Then
                d = New HybridDictionary()
                ctx.Session(name) = d
            End If
            Return d
        End Function

        Public Shared ReadOnly Property ClientContext As HybridDictionary
            Get
                Return FromSession("Csla.ClientContext", _client)
            End Get
        End Property

        Public Shared ReadOnly Property GlobalContext As HybridDictionary
            Get
                Return FromSession("Csla.GlobalContext", _global)
            End Get
        End Property

        Public Shared ReadOnly Property LocalContext As HybridDictionary
            Get
                If _local Is Nothing Then _local = New HybridDictionary()
                Return _local
            End Get
        End Property

        Public Enum ExecutionLocations
            Client
            Server
        End Enum

        Public Shared ReadOnly Property ExecutionLocation As ExecutionLocations
            Get
                Return If(DataPortal.InPortal, ExecutionLocations.Server, ExecutionLocations.Client)
            End Get
        End Property

        Public Shared Property User As IPrincipal
            Get
                Return System.Threading.Thread.CurrentPrincipal
            End Get
            Set(value As IPrincipal)
                System.Threading.Thread.CurrentPrincipal = value
            End Set
        End Property
    End Class
End Namespace
