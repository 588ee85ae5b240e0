Imports System.Reflection

''' <summary>
''' Calls a method of an object, or for a shared method of its class, by name: the dialogs that
''' serve every business object class (TransferIn, export) reach NewBO, GetBO, Exists or
''' TransferOut this way.
''' </summary>
Public Module velvatixMethodCaller

    ''' <summary>
    ''' Calls the method that takes as many arguments as given; MissingMethodException where the
    ''' object has none. An exception of the method itself comes out as it was thrown.
    ''' </summary>
    Public Function CallMethod(target As Object, methodName As String, ParamArray args As Object()) As Object
        Dim method As MethodInfo = FindMethod(target, methodName, args.Length)
        If method Is Nothing Then Throw New MissingMethodException(target.GetType.ToString, methodName)
        Try
            Return method.Invoke(If(method.IsStatic, Nothing, target), args)
        Catch ex As TargetInvocationException When ex.InnerException IsNot Nothing
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Throw
        End Try
    End Function

    Friend Function FindMethod(target As Object, methodName As String, argumentCount As Integer) As MethodInfo
        If target Is Nothing Then Return Nothing
        Return target.GetType.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.FlattenHierarchy).
            FirstOrDefault(Function(m) m.Name = methodName AndAlso m.GetParameters.Length = argumentCount)
    End Function

End Module
