Namespace LA
''' <summary>
''' Controls, tabs and record bindings are all built in InitializeComponent.
''' </summary>
Partial Public Class LILineUI

End Class
End Namespace
