' Stand-in for CSLA .NET's BusinessListBase(Of T, C): an editable, bindable list of child business
' objects. A removed child that was saved before is kept as deleted until the list is saved; the
' list's DataPortal_Update writes the children (DeletedList, then the items).
Imports System.ComponentModel

Namespace Csla
    <Serializable()>
    Public MustInherit Class BusinessListBase(Of T As BusinessListBase(Of T, C), C As Core.BusinessBase)
        Inherits BindingList(Of C)
        Implements Core.ISavable

        Private ReadOnly _deletedList As New List(Of C)

        ''' <summary>The children removed from the list that are still in the database.</summary>
        Protected ReadOnly Property DeletedList As List(Of C)
            Get
                Return _deletedList
            End Get
        End Property

        Public ReadOnly Property IsDirty As Boolean
            Get
                Return _deletedList.Count > 0 OrElse Me.Any(Function(child) child.IsDirty)
            End Get
        End Property

        Public ReadOnly Property IsValid As Boolean
            Get
                Return Me.All(Function(child) child.IsValid)
            End Get
        End Property

        Public ReadOnly Property IsSavable As Boolean
            Get
                Return IsDirty AndAlso IsValid
            End Get
        End Property

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim child = Me(index)
            child.PortalMarkDeleted()
            If Not child.IsNew Then _deletedList.Add(child)
            MyBase.RemoveItem(index)
        End Sub

        Protected Overrides Sub ClearItems()
            While Count > 0
                RemoveItem(0)
            End While
        End Sub

        ''' <summary>Keeps the changes of every child's open edit.</summary>
        Public Sub ApplyEdit()
            For Each child In Me
                child.ApplyEdit()
            Next
        End Sub

        ''' <summary>Refuses a list with an invalid child; an unchanged list comes back as it is.</summary>
        Public Overridable Function Save() As T
            If Not IsValid Then Throw New Validation.ValidationException("The object is not valid and can not be saved")
            If Not IsDirty Then Return DirectCast(Me, T)
            DataPortal.UpdateList(Me, Sub()
                                          DataPortal_Update()
                                          _deletedList.Clear()
                                      End Sub)
            Return DirectCast(Me, T)
        End Function

        Private Function SaveObject() As Object Implements Core.ISavable.Save
            Return Save()
        End Function

        Protected Overridable Sub DataPortal_Update()
            Throw New NotSupportedException("DataPortal_Update is not implemented by " & Me.GetType().Name)
        End Sub
    End Class
End Namespace
