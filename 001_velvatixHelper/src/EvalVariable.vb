''' <summary>
''' A value with its type, as a variable bag hands it out.
''' </summary>
Public Class EvalVariable
    Implements iEvalValue

    Private ReadOnly _value As Object
    Private ReadOnly _type As Type

    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Implements iEvalValue.ValueChanged

    Public Sub New(ByVal value As Object, ByVal systemType As Type)
        _value = value
        _type = systemType
    End Sub

    Public ReadOnly Property Value As Object Implements iEvalValue.Value
        Get
            Return _value
        End Get
    End Property

    Public ReadOnly Property SystemType As Type Implements iEvalValue.SystemType
        Get
            Return _type
        End Get
    End Property
End Class
