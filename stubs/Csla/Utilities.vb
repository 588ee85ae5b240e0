' Stand-in for CSLA .NET's Utilities: the item type of a list type.
Imports System.Reflection

Namespace Csla
    Public NotInheritable Class Utilities
        Private Sub New()
        End Sub

        ''' <summary>The element type of an array, or the type of a list's Item(Integer); else Nothing.</summary>
        Public Shared Function GetChildItemType(listType As Type) As Type
            If listType.IsArray Then Return listType.GetElementType()
            For Each p In listType.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                Dim ps = p.GetIndexParameters()
                If p.Name = "Item" AndAlso ps.Length = 1 AndAlso ps(0).ParameterType Is GetType(Integer) Then Return p.PropertyType
            Next
            Return Nothing
        End Function
    End Class
End Namespace
