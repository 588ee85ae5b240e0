' Separator line item backed by a plain panel. After loading, it trims a serialized 2-pixel
' thickness to 1, records whether it is vertical, and sizes its panel to match. Accept hands it to
' the visitor's separator rendering method.
Option Explicit On
Option Strict On
Imports DevExpress.Utils.Serializing
Imports DevExpress.Utils.Serializing.Helpers

Namespace Layout
  Public Class SeperatorLayoutItem
    Inherits LayoutControlItem

    Private _isVertial As Boolean
    Public Sub New(pParent As LayoutItemContainer)
      _control = New Gizmox.WebGUI.Forms.Panel
    End Sub
    Public Overrides Sub ApplyXtraPropertyInfo(Info As XtraPropertyInfo)
      MyBase.ApplyXtraPropertyInfo(Info)
      ' For example, a size of 2x120 becomes 1x120 and is marked vertical, and 300x2 becomes 300x1
      ' and stays horizontal. Width is checked first, so 2x2 counts as vertical. Any other size is
      ' left unchanged.
      If Size.Width = 2 Then
        Me.Size = New Drawing.Size(1, Me.Size.Height)
        _isVertial = True
      ElseIf Size.Height = 2 Then
        Me.Size = New Drawing.Size(Me.Size.Width, 1)
      End If
      ' The panel is sized after the trim, so it uses the 1-pixel thickness.
      _control.Size = Me.Size
      ' Separators never show caption text.
      IsTextVisible = False
    End Sub

    Public Overrides ReadOnly Property TypeName As String
      Get
        Return "SeperatorLayoutItem"
      End Get
    End Property

    Public Overrides ReadOnly Property ViewInfo() As BaseLayoutItemViewInfo
      Get
        If Me._viewInfo Is Nothing Then
          _viewInfo = New SeperatorLayoutItemViewInfo(Me)
        End If
        Return _viewInfo
      End Get
    End Property

    Public ReadOnly Property ISVertical As Boolean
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
      visitor.RenderSeperatorLayoutItem(Me)
    End Sub

  End Class
End Namespace
