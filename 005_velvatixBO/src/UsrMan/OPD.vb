Imports Csla
Imports Csla.Data

Namespace Global.velvatix.UsrMan
''' <summary>
''' One line of an OP: the permission of the group on one key, "Y" or "N"; empty leaves it to the
''' OP's default. The key (Id) is a function, the full name of its business object, or that name
''' and an action after a dot, as the screens ask Permission.isPermited.
''' </summary>
<Serializable()> _
Public Class OPD
    Inherits BusinessBase(Of OPD)

    Private _pos As Integer
    Private _module As String = String.Empty
    Private _function As String = String.Empty
    Private _action As String = String.Empty
    Private _permission As String = String.Empty

    Public ReadOnly Property Pos() As Integer
        Get
            Return _pos
        End Get
    End Property

    Public ReadOnly Property velvatixModule() As String
        Get
            Return _module
        End Get
    End Property

    Public ReadOnly Property velvatixFunction() As String
        Get
            Return _function
        End Get
    End Property

    Public ReadOnly Property Action() As String
        Get
            Return _action
        End Get
    End Property

    Public Property Permission() As String
        Get
            Return _permission
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            value = value.Trim.ToUpper
            If Not _permission.Equals(value) Then
                _permission = value
                PropertyHasChanged("Permission")
            End If
        End Set
    End Property

    Public ReadOnly Property Id() As String
        Get
            Return If(String.IsNullOrEmpty(_action), _function, _function & "." & _action)
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return Id
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Permission", "^[YN]?$"))
    End Sub

    Private Sub New()
        ' require use of factory methods
    End Sub

    Friend Shared Function NewOPD(ByVal pModule As String, ByVal pFunction As String, ByVal pAction As String) As OPD
        Dim item As New OPD With {._module = pModule, ._function = pFunction, ._action = pAction}
        item.MarkOld()
        Return item
    End Function

    Friend Shared Function GetOPD(ByVal dr As SafeDataReader) As OPD
        Dim item As New OPD With {._module = dr.GetString("V_MODULE").Trim, ._function = dr.GetString("V_FUNCTION").Trim,
            ._action = dr.GetString("V_ACTION").Trim, ._permission = dr.GetString("PERMISSION").Trim}
        item.MarkOld()
        Return item
    End Function

    Friend Sub SetPos(ByVal pPos As Integer)
        _pos = pPos
    End Sub

    Friend Sub MarkSaved()
        MarkOld()
    End Sub
End Class

''' <summary>
''' The lines of an OP, in the order of their Pos.
''' </summary>
<Serializable()> _
Public Class OPDList
    Inherits BusinessListBase(Of OPDList, OPD)

    Friend Sub New()
        AllowNew = False
    End Sub
End Class
End Namespace
