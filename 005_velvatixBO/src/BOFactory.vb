Imports System.ComponentModel
Imports System.Reflection
Imports velvatix.Helper

''' <summary>
''' What the generic screens (import, grids, commands, presets) need to know of a business
''' object type without knowing the type: its properties and keys (the properties marked
''' DataObjectField as primary key), an object as a dictionary, and objects made, fetched and
''' saved through the type's own shared NewBO, GetBO and Save. A business object's ID is its key
''' values joined by ":" (NC's "A1:1001").
''' </summary>
Public NotInheritable Class BOFactory

    Private Sub New()
    End Sub

#Region " Types and properties "
    ''' <summary>
    ''' The business object type of that name: full name (velvatix.BO.HR.EMP), schema name
    ''' (VELVATIX.BO.HR.EMP), name within velvatix.BO (HR.EMP) or class name (EMP), in any letter
    ''' case; Nothing when there is none.
    ''' </summary>
    Public Shared Function GetBOType(ByVal name As String) As Type
        If String.IsNullOrEmpty(name) Then Return Nothing
        name = name.Trim()
        Dim assemblies As New List(Of Assembly) From {GetType(BOFactory).Assembly}
        assemblies.AddRange(velvatixAssemblies.GetLanletec_BO_Assemblies())
        Dim byClassName As Type = Nothing
        Dim inThisNamespace As String = GetType(BOFactory).Namespace & "." & name
        For Each a In assemblies.Distinct()
            For Each t In a.GetTypes()
                If Not t.IsClass OrElse t.IsNested Then Continue For
                If String.Equals(t.FullName, name, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(t.FullName, inThisNamespace, StringComparison.OrdinalIgnoreCase) Then Return t
                If byClassName Is Nothing AndAlso String.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase) Then byClassName = t
            Next
        Next
        Return byClassName
    End Function

    Private Shared Function Properties(ByVal t As Type) As IEnumerable(Of PropertyInfo)
        If t Is Nothing Then Return New PropertyInfo() {}
        Return t.GetProperties(BindingFlags.Public Or BindingFlags.Instance).Where(Function(p) p.CanRead AndAlso p.GetIndexParameters().Length = 0)
    End Function

    Private Shared Function IsWritable(ByVal p As PropertyInfo) As Boolean
        Return p.CanWrite AndAlso p.GetSetMethod() IsNot Nothing
    End Function

    ''' <summary>The public readable properties of the type.</summary>
    Public Shared Function GetPropertyList(ByVal t As Type) As List(Of String)
        Return Properties(t).Select(Function(p) p.Name).ToList()
    End Function

    Public Shared Function GetWritableProperties(ByVal t As Type) As List(Of String)
        Return Properties(t).Where(AddressOf IsWritable).Select(Function(p) p.Name).ToList()
    End Function

    Public Shared Function GetReadonlyProperties(ByVal t As Type) As List(Of String)
        Return Properties(t).Where(Function(p) Not IsWritable(p)).Select(Function(p) p.Name).ToList()
    End Function

    Public Shared Function GetReadonlyProperties(ByVal typeName As String) As List(Of String)
        Return GetReadonlyProperties(GetBOType(typeName))
    End Function

    ''' <summary>The key properties, in the order the type declares them.</summary>
    Public Shared Function GetKeys(ByVal t As Type) As List(Of String)
        Return Properties(t).Where(Function(p) p.GetCustomAttributes(GetType(DataObjectFieldAttribute), True).Cast(Of DataObjectFieldAttribute).Any(Function(a) a.PrimaryKey)).Select(Function(p) p.Name).ToList()
    End Function

    Public Shared Function GetKeys(ByVal typeName As String) As List(Of String)
        Return GetKeys(GetBOType(typeName))
    End Function

    ''' <summary>The properties as a pick list: the name, its caption.</summary>
    Public Shared Function GetPropInfoList(ByVal t As Type) As List(Of SimpleInfo)
        Return GetPropertyList(t).Select(Function(p) New SimpleInfo With {._Code = p, ._Description = SatResourceProxy.ResStr(p)}).ToList()
    End Function

    ''' <summary>The keys of the type of that name as a pick list.</summary>
    Public Shared Function GetKeyInfoList(ByVal typeName As String) As List(Of SimpleInfo)
        Return GetKeys(typeName).Select(Function(p) New SimpleInfo With {._Code = p, ._Description = SatResourceProxy.ResStr(p)}).ToList()
    End Function

    ''' <summary>The variables a command of that context may name: [Property] for each property.</summary>
    Public Shared Function GetVariables(ByVal context As String) As List(Of SimpleInfo)
        Return GetPropertyList(GetBOType(context)).Select(Function(p) New SimpleInfo With {._Code = "[" & p & "]", ._Description = SatResourceProxy.ResStr(p)}).ToList()
    End Function
#End Region

#Region " Objects "
    ''' <summary>
    ''' An object as name and text: a grid row by its bound item, a DataRowView or DataRow by its
    ''' columns, a dictionary by its entries, any other object by its properties.
    ''' </summary>
    Public Shared Function Obj2Dictionary(ByVal obj As Object) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If obj Is Nothing Then Return result
        Dim bound = obj.GetType().GetProperty("DataBoundItem")
        If bound IsNot Nothing Then Return Obj2Dictionary(bound.GetValue(obj, Nothing))
        If TypeOf obj Is DataRowView Then obj = CType(obj, DataRowView).Row
        If TypeOf obj Is DataRow Then
            Dim row = CType(obj, DataRow)
            For Each col As DataColumn In row.Table.Columns
                result(col.ColumnName) = Convert.ToString(row(col))
            Next
        ElseIf TypeOf obj Is IDictionary Then
            For Each entry As DictionaryEntry In CType(obj, IDictionary)
                result(Convert.ToString(entry.Key)) = Convert.ToString(entry.Value)
            Next
        Else
            For Each p In Properties(obj.GetType())
                Try
                    result(p.Name) = Convert.ToString(p.GetValue(obj, Nothing))
                Catch ex As TargetInvocationException
                    ' A property that can't be read now (no current record) is left out.
                End Try
            Next
        End If
        Return result
    End Function

    ''' <summary>Sets the writable properties whose names the dictionary holds (in any letter case).</summary>
    Public Shared Sub ApplyPreset(ByVal obj As Object, ByVal preset As Dictionary(Of String, String))
        If obj Is Nothing OrElse preset Is Nothing Then Return
        Dim values As New Dictionary(Of String, String)(preset, StringComparer.OrdinalIgnoreCase)
        For Each p In GetWritableProperties(obj.GetType())
            If values.ContainsKey(p) Then Csla.Data.DataMapper.SetPropertyValue(obj, p, values(p))
        Next
    End Sub

    ''' <summary>An empty object of the type (its BlankX, else a new instance), to show its columns.</summary>
    Public Shared Function CreateSampleObj(ByVal typeName As String) As Object
        Dim t = GetBOType(typeName)
        If t Is Nothing OrElse t.IsAbstract Then Return Nothing
        Dim blank = t.GetMethod("Blank" & t.Name, BindingFlags.Public Or BindingFlags.Static, Nothing, Type.EmptyTypes, Nothing)
        If blank IsNot Nothing Then Return blank.Invoke(Nothing, Nothing)
        Return Activator.CreateInstance(t, True)
    End Function

    ''' <summary>The ID of the object that a row of values stands for: its key values joined by ":".</summary>
    Friend Shared Function IdOf(ByVal t As Type, ByVal values As Dictionary(Of String, String)) As String
        Dim byName As New Dictionary(Of String, String)(values, StringComparer.OrdinalIgnoreCase)
        Return String.Join(":", GetKeys(t).Select(Function(k) If(byName.ContainsKey(k), byName(k).Trim(), String.Empty)))
    End Function

    ''' <summary>The stored object of that ID (GetBO), or Nothing when there is none.</summary>
    Friend Shared Function FetchBO(ByVal t As Type, ByVal id As String) As Object
        Dim getBO = t.GetMethod("GetBO", BindingFlags.Public Or BindingFlags.Static, Nothing, {GetType(String)}, Nothing)
        If getBO Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Data of type {0} can not be read by key"), t.ToString)
        Dim obj As Object
        Try
            obj = getBO.Invoke(Nothing, {id})
        Catch ex As TargetInvocationException
            Return Nothing
        End Try
        If obj Is Nothing OrElse (TypeOf obj Is Csla.Core.BusinessBase AndAlso CType(obj, Csla.Core.BusinessBase).IsNew) Then Return Nothing
        Return obj
    End Function

    ''' <summary>A new object of that ID (NewBO).</summary>
    Friend Shared Function NewBO(ByVal t As Type, ByVal id As String) As Object
        Dim create = t.GetMethod("NewBO", BindingFlags.Public Or BindingFlags.Static, Nothing, {GetType(String)}, Nothing)
        If create Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Data of type {0} can not be created by key"), t.ToString)
        Return Unwrapped(Function() create.Invoke(Nothing, {id}))
    End Function

    ''' <summary>Saves the object; returns the saved object, as CSLA hands back a new one.</summary>
    Friend Shared Function SaveBO(ByVal obj As Object) As Object
        Return CType(obj, Csla.Core.ISavable).Save()
    End Function

    ''' <summary>Runs a reflected call, giving its own exception rather than the reflection's wrapper.</summary>
    Private Shared Function Unwrapped(ByVal call_ As Func(Of Object)) As Object
        Try
            Return call_()
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function
#End Region

End Class
