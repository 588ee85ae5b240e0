' Stand-in for CSLA .NET's non-generic business object base (Csla.Core.BusinessBase): the object's
' state (IsNew, IsDirty, IsDeleted, IsValid, IsSavable), its validation rules, n-level undo
' (BeginEdit, CancelEdit, ApplyEdit, also reached by data binding through IEditableObject) and the
' data portal methods a business object overrides.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Runtime.Serialization

Namespace Csla.Core
    Public Interface ISavable
        Function Save() As Object
    End Interface

    Public Interface IEditableBusinessObject
        ReadOnly Property IsNew As Boolean
        ReadOnly Property IsDirty As Boolean
        ReadOnly Property IsDeleted As Boolean
    End Interface

    <Serializable()>
    Public MustInherit Class BusinessBase
        Implements IEditableBusinessObject, IEditableObject, INotifyPropertyChanged, IDataErrorInfo

        Private _isNew As Boolean = True
        Private _isDeleted As Boolean
        Private _isDirty As Boolean = True
        Private ReadOnly _stateStack As New Stack(Of Object())
        Private _bindingEdit As Boolean
        <NonSerialized()> Private _validationRules As Validation.ValidationRules
        Private _brokenRules As New Validation.BrokenRulesCollection()
        <NonSerialized()> Private _propertyChanged As PropertyChangedEventHandler

        Protected Sub New()
            AddBusinessRules()
        End Sub

#Region " State "
        Public ReadOnly Property IsNew As Boolean Implements IEditableBusinessObject.IsNew
            Get
                Return _isNew
            End Get
        End Property

        Public ReadOnly Property IsDeleted As Boolean Implements IEditableBusinessObject.IsDeleted
            Get
                Return _isDeleted
            End Get
        End Property

        Public Overridable ReadOnly Property IsDirty As Boolean Implements IEditableBusinessObject.IsDirty
            Get
                Return _isDirty
            End Get
        End Property

        ''' <summary>Valid while no rule of severity Error is broken; warnings do not count.</summary>
        Public Overridable ReadOnly Property IsValid As Boolean
            Get
                Return _brokenRules.ErrorCount = 0
            End Get
        End Property

        Public Overridable ReadOnly Property IsSavable As Boolean
            Get
                Return IsDirty AndAlso IsValid
            End Get
        End Property

        Public Overridable ReadOnly Property BrokenRulesCollection As Validation.BrokenRulesCollection
            Get
                Return _brokenRules
            End Get
        End Property

        Protected Sub MarkNew()
            _isNew = True
            _isDeleted = False
            MarkDirty()
        End Sub

        Protected Sub MarkOld()
            _isNew = False
            MarkClean()
        End Sub

        Protected Sub MarkDeleted()
            _isDeleted = True
            MarkDirty()
        End Sub

        Protected Sub MarkDirty()
            MarkDirty(False)
        End Sub

        Protected Sub MarkDirty(suppressEvent As Boolean)
            _isDirty = True
            If Not suppressEvent Then OnPropertyChanged(String.Empty)
        End Sub

        Protected Sub MarkClean()
            _isDirty = False
            OnPropertyChanged(String.Empty)
        End Sub

        ''' <summary>Marks the object for deletion; the next Save deletes it.</summary>
        Public Overridable Sub Delete()
            MarkDeleted()
        End Sub

        ''' <summary>Called by each property setter after it changed a field.</summary>
        Protected Overridable Sub PropertyHasChanged(propertyName As String)
            ValidationRules.CheckRules(propertyName)
            MarkDirty(True)
            OnPropertyChanged(propertyName)
        End Sub

        ''' <summary>No authorization rules are defined, so every property may be read.</summary>
        Public Overridable Function CanReadProperty(propertyName As String, throwOnFalse As Boolean) As Boolean
            Return True
        End Function

        ''' <summary>No authorization rules are defined, so every property may be written.</summary>
        Public Overridable Function CanWriteProperty(propertyName As String, throwOnFalse As Boolean) As Boolean
            Return True
        End Function
#End Region

#Region " Validation "
        Protected ReadOnly Property ValidationRules As Validation.ValidationRules
            Get
                If _validationRules Is Nothing Then _validationRules = New Validation.ValidationRules(Me, _brokenRules)
                Return _validationRules
            End Get
        End Property

        ''' <summary>Overridden to add the object's rules; runs when the object is made.</summary>
        Protected Overridable Sub AddBusinessRules()
        End Sub

        Private ReadOnly Property ErrorText As String Implements IDataErrorInfo.Error
            Get
                If IsValid Then Return String.Empty
                Return _brokenRules.ToString(Validation.RuleSeverity.Error)
            End Get
        End Property

        Private ReadOnly Property PropertyErrorText(columnName As String) As String Implements IDataErrorInfo.Item
            Get
                Dim rule = _brokenRules.GetFirstBrokenRule(columnName)
                If rule Is Nothing Then Return String.Empty
                Return rule.Description
            End Get
        End Property
#End Region

#Region " n-level undo "
        Protected ReadOnly Property EditLevel As Integer
            Get
                Return _stateStack.Count
            End Get
        End Property

        ' The fields the undo copies: every instance field of the derived classes, and the
        ' object's state (new, deleted, dirty, broken rules).
        Private Function UndoableFields() As List(Of FieldInfo)
            Dim fields As New List(Of FieldInfo)
            Dim t As Type = Me.GetType()
            While t IsNot GetType(BusinessBase)
                For Each f In t.GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
                    If Not GetType([Delegate]).IsAssignableFrom(f.FieldType) Then fields.Add(f)
                Next
                t = t.BaseType
            End While
            Return fields
        End Function

        Public Sub BeginEdit()
            Dim fields = UndoableFields()
            Dim state(fields.Count + 3) As Object
            For i = 0 To fields.Count - 1
                state(i) = fields(i).GetValue(Me)
            Next
            state(fields.Count) = _isNew
            state(fields.Count + 1) = _isDeleted
            state(fields.Count + 2) = _isDirty
            state(fields.Count + 3) = _brokenRules.ToArray()
            _stateStack.Push(state)
        End Sub

        ''' <summary>Puts back the values saved by the matching BeginEdit; nothing to undo at level 0.</summary>
        Public Sub CancelEdit()
            _bindingEdit = False
            If _stateStack.Count = 0 Then Return
            Dim state = _stateStack.Pop()
            Dim fields = UndoableFields()
            For i = 0 To fields.Count - 1
                fields(i).SetValue(Me, state(i))
            Next
            _isNew = CBool(state(fields.Count))
            _isDeleted = CBool(state(fields.Count + 1))
            _isDirty = CBool(state(fields.Count + 2))
            _brokenRules.Clear()
            For Each rule As Validation.BrokenRule In CType(state(fields.Count + 3), Validation.BrokenRule())
                _brokenRules.Add(rule)
            Next
            OnPropertyChanged(String.Empty)
        End Sub

        ''' <summary>Keeps the changes made since the matching BeginEdit; nothing to do at level 0.</summary>
        Public Sub ApplyEdit()
            _bindingEdit = False
            If _stateStack.Count > 0 Then _stateStack.Pop()
        End Sub

        Private Sub BindingBeginEdit() Implements IEditableObject.BeginEdit
            If _bindingEdit Then Return
            BeginEdit()
            _bindingEdit = True
        End Sub

        Private Sub BindingCancelEdit() Implements IEditableObject.CancelEdit
            If _bindingEdit Then CancelEdit()
        End Sub

        Private Sub BindingEndEdit() Implements IEditableObject.EndEdit
            If _bindingEdit Then ApplyEdit()
        End Sub
#End Region

#Region " Events and serialization "
        Public Custom Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
            AddHandler(value As PropertyChangedEventHandler)
                _propertyChanged = CType([Delegate].Combine(_propertyChanged, value), PropertyChangedEventHandler)
            End AddHandler
            RemoveHandler(value As PropertyChangedEventHandler)
                _propertyChanged = CType([Delegate].Remove(_propertyChanged, value), PropertyChangedEventHandler)
            End RemoveHandler
            RaiseEvent(sender As Object, e As PropertyChangedEventArgs)
                If _propertyChanged IsNot Nothing Then _propertyChanged.Invoke(sender, e)
            End RaiseEvent
        End Event

        Protected Overridable Sub OnPropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub

        <OnDeserialized()>
        Private Sub OnDeserializedHandler(context As StreamingContext)
            _validationRules = Nothing
            AddBusinessRules()
            OnDeserialized(context)
        End Sub

        ''' <summary>Runs after a copy (Clone) is read back: handlers are added again here.</summary>
        Protected Overridable Sub OnDeserialized(context As StreamingContext)
        End Sub

        Protected Function GetClone() As Object
            Using buffer As New IO.MemoryStream()
                Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                formatter.Serialize(buffer, Me)
                buffer.Position = 0
                Return formatter.Deserialize(buffer)
            End Using
        End Function
#End Region

#Region " Data portal methods "
        Protected Overridable Sub DataPortal_Create(criteria As Object)
            Throw New NotSupportedException("DataPortal_Create is not implemented by " & Me.GetType().Name)
        End Sub

        Protected Overridable Sub DataPortal_Fetch(criteria As Object)
            Throw New NotSupportedException("DataPortal_Fetch is not implemented by " & Me.GetType().Name)
        End Sub

        Protected Overridable Sub DataPortal_Insert()
            Throw New NotSupportedException("DataPortal_Insert is not implemented by " & Me.GetType().Name)
        End Sub

        Protected Overridable Sub DataPortal_Update()
            Throw New NotSupportedException("DataPortal_Update is not implemented by " & Me.GetType().Name)
        End Sub

        Protected Overridable Sub DataPortal_DeleteSelf()
            Throw New NotSupportedException("DataPortal_DeleteSelf is not implemented by " & Me.GetType().Name)
        End Sub

        Protected Overridable Sub DataPortal_Delete(criteria As Object)
            Throw New NotSupportedException("DataPortal_Delete is not implemented by " & Me.GetType().Name)
        End Sub

        Protected Overridable Sub DataPortal_OnDataPortalInvoke(e As DataPortalEventArgs)
        End Sub

        Protected Overridable Sub DataPortal_OnDataPortalInvokeComplete(e As DataPortalEventArgs)
        End Sub

        ''' <summary>The data portal's update: inserts, updates or deletes as the state says.</summary>
        Friend Sub PortalUpdate()
            If _isDeleted Then
                If Not _isNew Then DataPortal_DeleteSelf()
                MarkNew()
            ElseIf _isNew Then
                DataPortal_Insert()
                MarkOld()
            Else
                DataPortal_Update()
                MarkOld()
            End If
        End Sub

        Friend Sub PortalMarkNew()
            MarkNew()
        End Sub

        Friend Sub PortalMarkDeleted()
            MarkDeleted()
        End Sub
#End Region

        Public Overrides Function ToString() As String
            Dim id = GetIdValue()
            If id Is Nothing Then Return MyBase.ToString()
            Return id.ToString()
        End Function

        ''' <summary>The object's key; ToString gives it as text.</summary>
        Protected Overridable Function GetIdValue() As Object
            Return Nothing
        End Function
    End Class
End Namespace
