' Splitter item backed by a panel. It marks itself vertical when its serialized width is 5 and
' hands rendering to the visitor's splitter method.
Option Strict On
Imports DevExpress.Utils.Serializing
Imports DevExpress.Utils.Serializing.Helpers

Namespace Layout

  Public Class SplitterLayoutItem
    Inherits LayoutControlItem
    Private _isVertial As Boolean

    Public Sub New(pParent As LayoutItemContainer)
      _control = New Gizmox.WebGUI.Forms.Panel
    End Sub
    Public Overrides Sub ApplyXtraPropertyInfo(Info As XtraPropertyInfo)
      MyBase.ApplyXtraPropertyInfo(Info)
      IsTextVisible = False
      ' Width is tested first, so a 5x5 splitter counts as vertical. For example, 5x200 is
      ' vertical and 300x5 is horizontal. Any other size leaves IsVertical False.
      If Size.Width = 5 Then
        Me.Size = New Drawing.Size(5, Me.Size.Height)
        _isVertial = True
      ElseIf Size.Height = 5 Then
        Me.Size = New Drawing.Size(Me.Size.Width, 5)
      End If
    End Sub
    Public Overrides ReadOnly Property TypeName As String
      Get
        Return "SplitterLayoutItem"
      End Get
    End Property

    Public ReadOnly Property IsVertical As Boolean
      Get
        Return _isVertial
      End Get
    End Property

    ''' <summary>
    ''' Accepts typed visitor (processing classes RenderLayoutVisitor implementation).
    ''' </summary>
    ''' <param name="visitor">Reference to visitor instance.</param>
    Public Overrides Sub Accept(visitor As BaseVisitor)
      Accept_Implementation(DirectCast(visitor, DefaultRenderVisitor))
    End Sub
    Private Sub Accept_Implementation(visitor As DefaultRenderVisitor)
      ' The visitor receives the item itself and can read IsVertical and Size from it.
      visitor.RenderSplitterLayoutItem(Me)
    End Sub
  End Class
End Namespace
