' Label-only layout item backed by a web Label. The label is sized from the serialized layout and
' rendered through the visitor's label method.
Option Explicit On
Option Strict On
Imports DevExpress.Utils.Serializing
Imports DevExpress.Utils.Serializing.Helpers

Namespace Layout
  Public Class SimpleLabelLayoutItem
    Inherits LayoutControlItem

    Public Sub New(pParent As LayoutItemContainer)
      _control = New Gizmox.WebGUI.Forms.Label
    End Sub
    Public Overrides Sub ApplyXtraPropertyInfo(Info As XtraPropertyInfo)
      MyBase.ApplyXtraPropertyInfo(Info)
      ' The label takes the item's size only after the base has loaded it.
      _control.Size = Size
      IsTextVisible = False
    End Sub

    ''' <summary>
    ''' Always returns False and ignores assignments, so the item's caption text can never be
    ''' switched on. This includes the assignment in ApplyXtraPropertyInfo.
    ''' </summary>
    Public Overrides Property IsTextVisible As Boolean
      Get
        Return False
      End Get
      Set(value As Boolean)
      End Set
    End Property

    Public Overrides ReadOnly Property TypeName As String
      Get
        Return "SimpleLabelLayoutItem"
      End Get
    End Property

    ''' <summary>
    ''' Accepts typed visitor (processing classes RenderLayoutVisitor implementation).
    ''' </summary>
    ''' <param name="visitor">Reference to visitor instance.</param>
    Public Overrides Sub Accept(visitor As BaseVisitor)
      ' The cast throws InvalidCastException for any visitor that is not a DefaultRenderVisitor.
      Accept_Implementation(DirectCast(visitor, DefaultRenderVisitor))
    End Sub
    Private Sub Accept_Implementation(visitor As DefaultRenderVisitor)
      visitor.RenderSimpleLabelLayoutItem(Me)
    End Sub

  End Class
End Namespace
