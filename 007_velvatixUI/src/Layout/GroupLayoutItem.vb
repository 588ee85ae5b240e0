' Represents a layout group whose children are laid out inside a lazily created Panel. The item
' named "Root", in any letter case, is treated specially: its borders always read as hidden, yet
' its padding is still loaded. RenderAsGroupBox decides from borders, caption image and caption
' alignment whether the group is drawn as a plain group box. Accept visits the group and then each
' child, pointing the visitor's container at this group's panel before each one.
Imports DevExpress.Utils
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports DevExpress.Utils.Serializing.Helpers
Namespace Layout
    Public Class GroupLayoutItem
        Inherits LayoutItemContainer


#Region "Disposing "

        ''' <summary>
        ''' Accessing MyGroupPanel here creates the panel if it did not exist yet, and then empties
        ''' it.
        ''' </summary>
        Public Overrides Sub DisposeItem()
            MyBase.DisposeItem()
            MyGroupPanel.Controls.Clear()

        End Sub

#End Region

#Region " Constructors "
        Public Sub New(pParent As LayoutItemContainer)
            MyBase.New(pParent)
        End Sub

        Public Overrides ReadOnly Property TypeName As String
            Get
                Return "GroupLayoutItem"
            End Get
        End Property

        Private _padding As Padding

        Public Overrides Sub ApplyXtraPropertyInfo(Info As XtraPropertyInfo)
            MyBase.ApplyXtraPropertyInfo(Info)
            ' The root's GroupBordersVisible always reads False, so the IsRoot test is what lets
            ' the root load padding. Other groups without borders keep a zero Padding.
            If Me.GroupBordersVisible OrElse Me.IsRoot Then
                _padding = Info.GetValueByKey(Of Padding)("Padding")
            End If
            Dim GroupImage As System.Drawing.Image = Info.GetValueByKey(Of System.Drawing.Image)("GroupImage")
        End Sub
#End Region


#Region "Looks rendering helpers"
        ''' <summary>
        ''' Root status depends only on the name, so renaming the item changes it.
        ''' </summary>
        Public Function IsRoot() As Boolean
            Return Name.Equals("Root", StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>
        ''' Returns True only for a non-root group with visible borders, no caption image, and
        ''' caption alignment Default or Near. Any other alignment, or a caption image, returns
        ''' False.
        ''' </summary>
        Public Function RenderAsGroupBox() As Boolean
            If IsRoot() Then Return False
            If Not Me.GroupBordersVisible Then Return False
            If Not (Me.CaptionImage Is Nothing) Then Return False
            If AppearanceGroup.TextOptions.HAlignment = HorzAlignment.Default OrElse AppearanceGroup.TextOptions.HAlignment = HorzAlignment.Near Then
                Return True
            Else
                Return False
            End If
        End Function

        Public ReadOnly Property Padding As Padding
            Get
                Return _padding
            End Get
        End Property

        ''' <summary>
        ''' Only the getter is overridden. The stored value can be True for the root, but it always
        ''' reads as False.
        ''' </summary>
        Public Overrides Property GroupBordersVisible() As Boolean
            Set(value As Boolean)
                MyBase.GroupBordersVisible = value
            End Set
            Get
                If Me.IsRoot Then
                    Return False
                End If
                Return MyBase.GroupBordersVisible
            End Get
        End Property
#End Region

        Private _groupPanel As Panel
        ''' <summary>
        ''' The panel is created on first access and named after the group at that moment. Later
        ''' changes to Name do not rename it.
        ''' </summary>
        Public ReadOnly Property MyGroupPanel As Panel
            Get
                If _groupPanel Is Nothing Then
                    _groupPanel = New Panel()
                    _groupPanel.Name = Name
                End If
                Return _groupPanel
            End Get
        End Property


#Region "Calculation of control and text locations"

        ''' <summary>
        ''' Caps each dimension at maxSize where that is non-zero. The minimum is applied only when
        ''' allowIncreaseControlSize is True. For 300x80 with maxSize 250x0, the result is 250x80.
        ''' </summary>
        Private Function CheckControlConstraints(ByVal size__1 As Size, ByVal maxSize As Size, ByVal minSize As Size, ByVal ignoreDefaultMinSize As Boolean, ByVal allowIncreaseControlSize As Boolean) As Size
            If MyGroupPanel Is Nothing Then Return Size.Empty
            Dim resultSize As Size = size__1
            Dim minDefaultSize As Size = minSize
            Dim controlMinSize As Size = Size.Empty
            If maxSize.Width <> 0 AndAlso resultSize.Width > maxSize.Width Then
                resultSize.Width = maxSize.Width
            End If
            If maxSize.Height <> 0 AndAlso resultSize.Height > maxSize.Height Then
                resultSize.Height = maxSize.Height
            End If

            controlMinSize = resultSize
            If allowIncreaseControlSize Then
                If minDefaultSize.Width <> 0 AndAlso resultSize.Width < minDefaultSize.Width Then
                    resultSize.Width = minDefaultSize.Width
                End If
                If minDefaultSize.Height <> 0 AndAlso resultSize.Height < minDefaultSize.Height Then
                    resultSize.Height = minDefaultSize.Height
                End If
            End If
            Return resultSize
        End Function

        ''' <summary>
        ''' Applies the item's MaxSize first and then the panel's own MaximumSize. A 400x200 panel
        ''' with MaxSize 300x0 and no panel maximum gives 300x200. The minimum is never applied,
        ''' because the increase flag is False.
        ''' </summary>
        Protected Overridable Function CalcControlSize() As Size
            Dim result = MyGroupPanel.Size
            Dim controlMinSize As Size = Size.Empty

            If result.Width > MaxSize.Width Then
                If MaxSize.Width <> 0 Then
                    result.Width = MaxSize.Width
                End If
            End If
            If result.Height > MaxSize.Height Then
                If MaxSize.Height <> 0 Then
                    result.Height = MaxSize.Height
                End If
            End If
            controlMinSize = result
            If Not MyGroupPanel Is Nothing Then
                controlMinSize = CheckControlConstraints(result, MyGroupPanel.MaximumSize, MyGroupPanel.MinimumSize, False, False)
            End If

            Return controlMinSize
        End Function
        ''' <summary>
        ''' Calculate the center position of a bound item based on its size.
        ''' If the size is larger than the bounds, the minimum value is returned.
        ''' </summary>
        ''' <param name="boundBegin">Start position of the generating bounds.</param>
        ''' <param name="boundSize">Length of the generating bounds.</param>
        ''' <param name="itemSize">Length of the item to be generated and centered.</param>
        ''' <returns>Start position of the centered item.</returns>
        Protected Function CalcCenterValue(ByVal boundBegin As Integer, ByVal boundSize As Integer, ByVal itemSize As Integer) As Integer
            ' Integer division truncates. With begin 10, bounds 100 and item 40, the start is 40.
            ' With item 120, the start is 0, which is 10 before the bound begins.
            Return boundBegin + (boundSize - itemSize) \ 2
        End Function

#End Region


        Protected Friend Overridable Function GetControlReadonlyStatus() As Boolean
            ' A group reports read-only exactly when its panel is disabled.
            Return Not MyGroupPanel.Enabled
        End Function


        Protected Overridable Sub UpdateControlReadonlyStatus(status As DefaultBoolean)
            ' Only a False status disables the panel, and nothing here enables it again.
            Dim ro As Boolean = status = DefaultBoolean.False
            If ro Then
                MyGroupPanel.Enabled = False
            End If
        End Sub

        Public Overrides Sub Accept(visitor As BaseVisitor)
            If visitor.StartVisit(Me) Then
                visitor.Visit(Me)
            End If
            visitor.EndVisit(Me)

            ' Children are visited after this group's EndVisit. The container is reset before each
            ' child because a nested group's Accept points the visitor at its own panel.
            If Me.HasChildren Then
                For Each child As BaseLayoutItem In Children
                    visitor._container = MyGroupPanel
                    child.Accept(visitor)
                Next
            End If
        End Sub
    End Class
End Namespace
