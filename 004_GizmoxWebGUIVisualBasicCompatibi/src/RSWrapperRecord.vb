Imports System.ComponentModel

''' <summary>
''' One record of an RSWrapper: the values copied from a recordset row, read and written by
''' field name or through the wrapper's property descriptors.
''' </summary>
Public Class RSWrapperRecord
    Private ReadOnly mobjWrapper As RSWrapper
    Private ReadOnly marrValues As Object()

    Friend Sub New(ByVal objWrapper As RSWrapper, ByVal arrValues As Object())
        mobjWrapper = objWrapper
        marrValues = arrValues
    End Sub

    ''' <summary>The value of a field by name; Nothing when the wrapper has no such field.</summary>
    Public Function GetValue(ByVal strPropertyName As String) As Object
        Dim objProperty = TryCast(mobjWrapper.GetItemProperties().Find(strPropertyName, True), RSWrapperPropertyDescriptor)
        Return If(objProperty Is Nothing, Nothing, GetValue(objProperty))
    End Function

    Friend Function GetValue(ByVal objProperty As RSWrapperPropertyDescriptor) As Object
        Return marrValues(objProperty.Index)
    End Function

    Friend Sub SetValue(ByVal objProperty As RSWrapperPropertyDescriptor, ByVal objValue As Object)
        marrValues(objProperty.Index) = objValue
    End Sub

End Class
