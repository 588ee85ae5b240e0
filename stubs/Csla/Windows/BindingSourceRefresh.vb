' Stand-in for CSLA .NET's BindingSourceRefresh: the component the forms' designers place; it
' only joins the form's component container.
Imports System.ComponentModel

Namespace Csla.Windows
    Public Class BindingSourceRefresh
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace
