Imports Gizmox.WebGUI.Forms
Imports System.ComponentModel

''' <summary>
''' Designer component that makes the controls bound to a binding source show the value the
''' business object keeps after a write: once a control has written its value into the object,
''' the binding reads it back, so a value the object's setter changed (upper-cased, rounded,
''' refused) is what the user sees.
''' </summary>
<ProvideProperty("ReadValuesOnChange", GetType(BindingSource))> _
Public Class BindingSourceRefresh
    Inherits System.ComponentModel.Component
    Implements IExtenderProvider

    Private ReadOnly _sources As New Dictionary(Of BindingSource, Boolean)

    Public Sub New()
    End Sub

    Public Sub New(container As IContainer)
        If container IsNot Nothing Then container.Add(Me)
    End Sub

    Public Function CanExtend(extendee As Object) As Boolean Implements IExtenderProvider.CanExtend
        Return TypeOf extendee Is BindingSource
    End Function

    Public Function GetReadValuesOnChange(source As BindingSource) As Boolean
        Dim value As Boolean
        Return _sources.TryGetValue(source, value) AndAlso value
    End Function

    ''' <summary>
    ''' Turns the read-back on or off for one binding source.
    ''' </summary>
    Public Sub SetReadValuesOnChange(source As BindingSource, value As Boolean)
        If source Is Nothing Then Return
        RemoveHandler source.BindingComplete, AddressOf Source_BindingComplete
        _sources(source) = value
        If value Then AddHandler source.BindingComplete, AddressOf Source_BindingComplete
    End Sub

    ''' <summary>
    ''' Only a write into the data source that succeeded is read back.
    ''' </summary>
    Private Sub Source_BindingComplete(sender As Object, e As System.Windows.Forms.BindingCompleteEventArgs)
        If e.BindingCompleteContext = System.Windows.Forms.BindingCompleteContext.DataSourceUpdate AndAlso _
           e.BindingCompleteState = System.Windows.Forms.BindingCompleteState.Success AndAlso e.Binding IsNot Nothing Then
            e.Binding.ReadValue()
        End If
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            For Each source In _sources.Keys
                RemoveHandler source.BindingComplete, AddressOf Source_BindingComplete
            Next
            _sources.Clear()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
