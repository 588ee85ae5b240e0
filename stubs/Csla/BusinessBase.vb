' Stand-in for CSLA .NET's BusinessBase(Of T): an editable business object that saves itself
' through the data portal and copies itself (Clone).
Namespace Csla
    <Serializable()>
    Public MustInherit Class BusinessBase(Of T As BusinessBase(Of T))
        Inherits Core.BusinessBase
        Implements Core.ISavable

        ''' <summary>
        ''' Refuses an object still in an edit (BeginEdit without ApplyEdit) and an invalid one that
        ''' is not deleted; an object with no changes comes back as it is.
        ''' </summary>
        Public Overridable Function Save() As T
            If EditLevel > 0 Then
                Throw New Validation.ValidationException("The object is still being edited and can not be saved")
            End If
            If Not IsValid AndAlso Not IsDeleted Then
                Throw New Validation.ValidationException("The object is not valid and can not be saved")
            End If
            If Not IsDirty Then Return DirectCast(Me, T)
            Return DirectCast(DataPortal.Update(Me), T)
        End Function

        Private Function SaveObject() As Object Implements Core.ISavable.Save
            Return Save()
        End Function

        Public Overridable Function Clone() As T
            Return DirectCast(GetClone(), T)
        End Function
    End Class
End Namespace
