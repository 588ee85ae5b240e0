' Stand-in for CSLA .NET's ReadOnlyListBase(Of T, C): a bindable list that refuses changes while
' IsReadOnly is set; the list unlocks itself while it is filled.
Imports System.ComponentModel

Namespace Csla
    <Serializable()>
    Public MustInherit Class ReadOnlyListBase(Of T As ReadOnlyListBase(Of T, C), C)
        Inherits BindingList(Of C)

        Private _isReadOnly As Boolean = True

        Protected Sub New()
            AllowNew = False
            AllowEdit = False
            AllowRemove = False
        End Sub

        Public Property IsReadOnly As Boolean
            Get
                Return _isReadOnly
            End Get
            Protected Set(value As Boolean)
                _isReadOnly = value
            End Set
        End Property

        Private Sub RefuseWhenReadOnly()
            If _isReadOnly Then Throw New NotSupportedException("The list is read only")
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As C)
            RefuseWhenReadOnly()
            MyBase.InsertItem(index, item)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As C)
            RefuseWhenReadOnly()
            MyBase.SetItem(index, item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            RefuseWhenReadOnly()
            MyBase.RemoveItem(index)
        End Sub

        Protected Overrides Sub ClearItems()
            RefuseWhenReadOnly()
            MyBase.ClearItems()
        End Sub

        Protected Overridable Sub DataPortal_Fetch(criteria As Object)
            Throw New NotSupportedException("DataPortal_Fetch is not implemented by " & Me.GetType().Name)
        End Sub
    End Class
End Namespace
