' Stand-in for CSLA .NET's DataMapper: copies values into an object's writable properties by
' name, converting each value to the property's type.
Imports System.Reflection

Namespace Csla.Data
    Public NotInheritable Class DataMapper
        Private Sub New()
        End Sub

        ''' <summary>Each key names a property of the target.</summary>
        Public Shared Sub Map(source As IDictionary, target As Object, suppressExceptions As Boolean)
            For Each key In source.Keys
                Try
                    SetPropertyValue(target, key.ToString(), source(key))
                Catch ex As Exception
                    If Not suppressExceptions Then Throw
                End Try
            Next
        End Sub

        ''' <summary>Copies each readable property of the source to the target's property of that name.</summary>
        Public Shared Sub Map(source As Object, target As Object, suppressExceptions As Boolean)
            For Each p In source.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                If Not p.CanRead OrElse p.GetIndexParameters().Length > 0 Then Continue For
                Try
                    SetPropertyValue(target, p.Name, p.GetValue(source, Nothing))
                Catch ex As Exception
                    If Not suppressExceptions Then Throw
                End Try
            Next
        End Sub

        ''' <summary>The property name is matched without regard to case.</summary>
        Public Shared Sub SetPropertyValue(target As Object, propertyName As String, value As Object)
            Dim p = target.GetType().GetProperty(propertyName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If p Is Nothing Then Throw New MissingMemberException(target.GetType().Name, propertyName)
            p.SetValue(target, CoerceValue(p.PropertyType, value), Nothing)
        End Sub

        Private Shared Function CoerceValue(propertyType As Type, value As Object) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                If propertyType.IsValueType Then Return Activator.CreateInstance(propertyType)
                Return Nothing
            End If
            If propertyType.IsInstanceOfType(value) Then Return value
            Dim t = If(Nullable.GetUnderlyingType(propertyType), propertyType)
            If t.IsEnum Then
                If TypeOf value Is String Then Return [Enum].Parse(t, CStr(value), True)
                Return [Enum].ToObject(t, value)
            End If
            If t Is GetType(String) Then Return value.ToString()
            If TypeOf value Is String AndAlso CStr(value).Length = 0 AndAlso t.IsValueType Then Return Activator.CreateInstance(t)
            Return Convert.ChangeType(value, t)
        End Function
    End Class
End Namespace
