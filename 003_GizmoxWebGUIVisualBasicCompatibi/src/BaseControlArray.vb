Imports System.ComponentModel

''' <summary>
''' The base of the control arrays: it keeps the VB6 Index of each control that a form puts in
''' the array, and, once the form has set the indexes up (EndInit, or at once outside BeginInit),
''' has the array hook its events onto each control, so that one handler serves all of them and
''' GetIndex(sender) tells which one raised it.
''' </summary>
Public MustInherit Class BaseControlArray
    Inherits Component
    Implements ISupportInitialize

    Private ReadOnly mobjIndexes As New Dictionary(Of Object, Integer)
    Private ReadOnly mcolPending As New List(Of Object)
    Private mblnInitializing As Boolean

    Protected Sub New()
    End Sub

    Protected Sub New(ByVal Container As IContainer)
        Container.Add(Me)
    End Sub

    ''' <summary>The type of the controls the array holds.</summary>
    Protected MustOverride Function GetControlInstanceType() As Type

    ''' <summary>Attaches the array's event handlers to one of its controls.</summary>
    Protected MustOverride Sub HookUpControlEvents(ByVal o As Object)

    Protected Function BaseCanExtend(ByVal target As Object) As Boolean
        Return target IsNot Nothing AndAlso GetControlInstanceType().IsInstanceOfType(target)
    End Function

    ''' <summary>The index of a control, or -1 when it is not in the array.</summary>
    Protected Function BaseGetIndex(ByVal o As Object) As Integer
        Dim intIndex As Integer
        If o IsNot Nothing AndAlso mobjIndexes.TryGetValue(o, intIndex) Then Return intIndex
        Return -1
    End Function

    ''' <summary>
    ''' Puts a control in the array under an index (a control already in it is moved to the new
    ''' index). Its events are hooked when the form ends its initialisation, or at once.
    ''' </summary>
    Protected Sub BaseSetIndex(ByVal o As Object, ByVal Index As Integer, Optional ByVal fIsInEndInit As Boolean = False)
        If o Is Nothing Then Throw New ArgumentNullException("o")
        If Index < 0 Then Throw New ArgumentOutOfRangeException("Index", Index, "A control array index cannot be negative.")
        Dim objHolder = BaseGetItem(Index)
        If objHolder IsNot Nothing AndAlso objHolder IsNot o Then
            Throw New ArgumentException(String.Format("Index {0} is already used by another control of the array.", Index), "Index")
        End If
        Dim blnNew = Not mobjIndexes.ContainsKey(o)
        mobjIndexes(o) = Index
        If Not blnNew Then Return
        If mblnInitializing AndAlso Not fIsInEndInit Then
            mcolPending.Add(o)
        Else
            HookUpControlEvents(o)
        End If
    End Sub

    Protected Sub BaseResetIndex(ByVal o As Object)
        mobjIndexes.Remove(o)
        mcolPending.Remove(o)
    End Sub

    Protected Function BaseShouldSerializeIndex(ByVal o As Object) As Boolean
        Return mobjIndexes.ContainsKey(o)
    End Function

    ''' <summary>The control under an index, or Nothing when no control has it.</summary>
    Protected Function BaseGetItem(ByVal Index As Integer) As Object
        For Each objEntry In mobjIndexes
            If objEntry.Value = Index Then Return objEntry.Key
        Next
        Return Nothing
    End Function

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        mblnInitializing = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        mblnInitializing = False
        For Each objControl In mcolPending
            HookUpControlEvents(objControl)
        Next
        mcolPending.Clear()
    End Sub

End Class
