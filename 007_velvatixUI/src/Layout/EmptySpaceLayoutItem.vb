' Fills a layout cell with a blank Panel that never shows a caption. Loading designer data sizes
' the panel to the item, and IsTextVisible always reads False whatever is assigned. Visiting skips
' the base class's console trace.
Imports Gizmox.WebGUI.Forms
Imports DevExpress.Utils.Serializing.Helpers

Namespace Layout
    Public Class EmptySpaceLayoutItem
        Inherits LayoutControlItem
        ''' <summary>
        ''' pParent is not passed on, so Parent and Owner stay Nothing.
        ''' </summary>
        Public Sub New(pParent As LayoutItemContainer)
            MyBase.New()
            _control = New Panel()
        End Sub

        Public Overrides Sub ApplyXtraPropertyInfo(Info As XtraPropertyInfo)
            MyBase.ApplyXtraPropertyInfo(Info)
            _control.Size = Me.Size
            Me.IsTextVisible = False
        End Sub

        Public Overrides Property IsTextVisible As Boolean
            Get
                Return False
            End Get
            Set(value As Boolean)
                'Nothing
            End Set
        End Property

        Public Overrides ReadOnly Property TypeName As String
            Get
                Return "EmptySpaceLayoutItem"
            End Get
        End Property


        Public Overrides Sub Accept(visitor As BaseVisitor)
            If visitor.StartVisit(Me) Then
                visitor.Visit(Me)
            End If
            visitor.EndVisit(Me)
        End Sub

    End Class

End Namespace
