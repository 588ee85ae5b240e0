Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' One component of an assembled item: so many (Quantity) of item ComponentIRCode go into one of
''' the assembly, taken from Location when it names one. A component that is itself assembled has
''' its own components (myChildrens).
''' </summary>
<Serializable()> _
Public Class ASTComponent
    Private ReadOnly _componentIRCode As String
    Private ReadOnly _location As String
    Private ReadOnly _quantity As Decimal
    Private ReadOnly _children As ASTInfoList

    Friend Sub New(ByVal componentIRCode As String, ByVal location As String, ByVal quantity As Decimal, ByVal children As ASTInfoList)
        _componentIRCode = componentIRCode
        _location = location
        _quantity = quantity
        _children = children
    End Sub

    Public ReadOnly Property ComponentIRCode() As String
        Get
            Return _componentIRCode
        End Get
    End Property

    ''' <summary>The component item's description.</summary>
    Public ReadOnly Property ComponentName() As String
        Get
            Return IRInfoList.GetDescription(_componentIRCode)
        End Get
    End Property

    Public ReadOnly Property Location() As String
        Get
            Return _location
        End Get
    End Property

    Public ReadOnly Property Quantity() As Decimal
        Get
            Return _quantity
        End Get
    End Property

    Public ReadOnly Property hasChild() As Boolean
        Get
            Return _children.Count > 0
        End Get
    End Property

    Public ReadOnly Property myChildrens() As ASTInfoList
        Get
            Return _children
        End Get
    End Property
End Class
End Namespace
