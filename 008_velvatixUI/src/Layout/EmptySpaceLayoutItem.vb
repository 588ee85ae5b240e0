' Lays out a blank slot backed by a WebGUI Panel: loading layout data sizes the panel to the item,
' its caption is never shown, and rendering goes to the visitor's RenderEmptySpaceLayoutItem.
Imports velvatix.Helper

Namespace Layout
Public Class EmptySpaceLayoutItem
    Inherits LayoutControlItem

    Public Sub New(pParent As LayoutItemContainer)
       MyBase.New()
        _control = New Gizmox.WebGUI.Forms.Panel()
    End Sub

    Public Overrides Sub ApplyXtraPropertyInfo(Info As DevExpress.Utils.Serializing.Helpers.XtraPropertyInfo)
        MyBase.ApplyXtraPropertyInfo(Info)
        _control.Size = Me.Size
        Me.IsTextVisible = False
    End Sub

    ''' <summary>
    ''' Always reports False and ignores writes, so a loaded TextVisible value has no effect through
    ''' this property.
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
            Return "EmptySpaceLayoutItem"
        End Get
    End Property

    Public Overrides Sub Accept(visitor As BaseVisitor)
        ' The visitor must be a DefaultRenderVisitor; any other type makes the CType cast throw.
        Accept_Implementation(CType(visitor, DefaultRenderVisitor))
    End Sub

    Private Sub Accept_Implementation(visitor As DefaultRenderVisitor)
        visitor.RenderEmptySpaceLayoutItem(Me)
    End Sub
End Class

End Namespace
