' Stand-in for CSLA .NET's data portal, run in the calling process: Create, Fetch and Delete make
' the business object with its private constructor and call its DataPortal_Create, _Fetch or
' _Delete whose parameter takes the criteria (Delete finds the class from the type that declares
' the criteria class); Update (reached by Save) calls DataPortal_Insert, _Update or _DeleteSelf as
' the object's state says. While the object's data portal code runs, ExecutionLocation is Server.
Imports System.Reflection
Imports System.Runtime.ExceptionServices

Namespace Csla
    Public NotInheritable Class DataPortal
        Private Sub New()
        End Sub

        Public Shared Function Create(Of T)(criteria As Object) As T
            Dim obj = NewObject(GetType(T))
            Invoke(obj, Sub()
                            Dim bo = TryCast(obj, Core.BusinessBase)
                            If bo IsNot Nothing Then bo.PortalMarkNew()
                            CallByCriteria(obj, "DataPortal_Create", criteria)
                        End Sub)
            Return DirectCast(obj, T)
        End Function

        ''' <summary>The object comes back as its DataPortal_Fetch leaves it (it marks itself old).</summary>
        Public Shared Function Fetch(Of T)(criteria As Object) As T
            Dim obj = NewObject(GetType(T))
            Invoke(obj, Sub() CallByCriteria(obj, "DataPortal_Fetch", criteria))
            Return DirectCast(obj, T)
        End Function

        Public Shared Sub Delete(criteria As Object)
            Dim objectType = criteria.GetType().DeclaringType
            If objectType Is Nothing Then
                Throw New ArgumentException("The criteria class must be nested in its business object class")
            End If
            Dim obj = NewObject(objectType)
            Invoke(obj, Sub() CallByCriteria(obj, "DataPortal_Delete", criteria))
        End Sub

        Public Shared Function Update(obj As Object) As Object
            Dim bo = DirectCast(obj, Core.BusinessBase)
            Invoke(obj, AddressOf bo.PortalUpdate)
            Return obj
        End Function

        ''' <summary>An editable list's save: its own update runs inside the portal.</summary>
        Friend Shared Sub UpdateList(list As Object, update As Action)
            Invoke(list, update)
        End Sub

        Private Shared Function NewObject(objectType As Type) As Object
            Return Activator.CreateInstance(objectType, True)
        End Function

        <ThreadStatic()> Private Shared _depth As Integer

        Friend Shared ReadOnly Property InPortal As Boolean
            Get
                Return _depth > 0
            End Get
        End Property

        Private Shared Sub Invoke(obj As Object, operation As Action)
            Dim e As New DataPortalEventArgs()
            _depth += 1
            Try
                CallIfDeclared(obj, "DataPortal_OnDataPortalInvoke", e)
                operation()
                CallIfDeclared(obj, "DataPortal_OnDataPortalInvokeComplete", e)
            Catch ex As TargetInvocationException
                ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Finally
                _depth -= 1
            End Try
        End Sub

        Private Const AnyInstance As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly

        ''' <summary>
        ''' Calls the method of that name whose one parameter takes the criteria, looking from the
        ''' object's own class down to its bases; an exact parameter type wins over a wider one.
        ''' </summary>
        Private Shared Sub CallByCriteria(obj As Object, methodName As String, criteria As Object)
            Dim criteriaType = If(criteria Is Nothing, GetType(Object), criteria.GetType())
            Dim t = obj.GetType()
            Dim fallback As MethodInfo = Nothing
            While t IsNot Nothing
                For Each m In t.GetMethods(AnyInstance)
                    If m.Name <> methodName Then Continue For
                    Dim ps = m.GetParameters()
                    If ps.Length <> 1 Then Continue For
                    If ps(0).ParameterType Is criteriaType Then
                        m.Invoke(obj, New Object() {criteria})
                        Return
                    End If
                    If fallback Is Nothing AndAlso ps(0).ParameterType.IsAssignableFrom(criteriaType) Then fallback = m
                Next
                t = t.BaseType
            End While
            If fallback Is Nothing Then Throw New NotSupportedException(methodName & " is not implemented by " & obj.GetType().Name)
            fallback.Invoke(obj, New Object() {criteria})
        End Sub

        Private Shared Sub CallIfDeclared(obj As Object, methodName As String, e As DataPortalEventArgs)
            Dim m = obj.GetType().GetMethod(methodName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, New Type() {GetType(DataPortalEventArgs)}, Nothing)
            If m IsNot Nothing Then m.Invoke(obj, New Object() {e})
        End Sub
    End Class

    Public Class DataPortalEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>Marks a data portal method that runs on the client; here everything runs locally.</summary>
    <AttributeUsage(AttributeTargets.Method)>
    Public NotInheritable Class RunLocalAttribute
        Inherits Attribute
    End Class
End Namespace
