' Stand-in for CSLA .NET's non-generic business object base (Csla.Core.BusinessBase).
Namespace Csla.Core
    <Serializable()>
    Public MustInherit Class BusinessBase
    End Class
End Namespace
