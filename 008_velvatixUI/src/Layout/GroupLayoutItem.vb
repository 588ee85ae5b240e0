' Layout group node that owns a lazily created web panel, loads padding from the serialized
' layout, and renders itself and then its children through a DefaultRenderVisitor. Accept casts
' the visitor, copies the padding onto the panel and asks the visitor to render the group. Before
' each child accepts, it points the visitor's _container at that panel, so children are rendered
' into this group. The root group, named "Root" in any letter case, never shows borders and is
' never drawn as a group box.
Option Explicit On
Option Strict On
Imports DevExpress.Utils.Serializing
Imports DevExpress.Utils.Serializing.Helpers

Namespace Layout
  Partial Public Class GroupLayoutItem
    Inherits LayoutItemContainer

    ''' <summary>
    ''' Filled only when the group draws borders or is the root; otherwise it keeps its default.
    ''' </summary>
    Private _padding As Padding
    ''' <summary>
    ''' Created on first access through MyGroupPanel, never in the constructor.
    ''' </summary>
    Private _groupPanel As Gizmox.WebGUI.Forms.Panel


    Public Overrides Sub DisposeItem()
      MyBase.DisposeItem()
      ' Clears the panel's child controls after the base disposal; this also creates the panel if
      ' it did not exist yet.
      MyGroupPanel.Controls.Clear()
    End Sub

    Public Overrides ReadOnly Property TypeName As String
      Get
        Return "GroupLayoutItem"
      End Get
    End Property

    Public Overrides Sub ApplyXtraPropertyInfo(Info As Helpers.XtraPropertyInfo)
      MyBase.ApplyXtraPropertyInfo(Info)
      ' GroupBordersVisible is always False for the root, so IsRoot is tested separately to still
      ' load the root's padding.
      If GroupBordersVisible OrElse IsRoot() Then
        _padding = Info.GetValueByKey(Of Padding)("Padding")
      End If
      Dim spec As Image = Info.GetValueByKey(Of Image)("GroupImage")
    End Sub

    Public Function IsRoot() As Boolean
      ' Case-insensitive, so "root" and "ROOT" both count.
      Return Name.Equals("Root", StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Chosen only for a non-root, bordered group with no caption image whose caption is aligned
    ''' Near or Default. For example, a bordered group with a centered caption returns False.
    ''' </summary>
    Public Function RenderAsGroupBox() As Boolean
      If IsRoot() Then Return False
      If GroupBordersVisible = False Then Return False
      If CaptionImage Is Nothing = False Then Return False
      Select Case AppearanceGroup.TextOptions.HAlignment
        Case DevExpress.Utils.HorzAlignment.Near, DevExpress.Utils.HorzAlignment.Default
          Return True
        Case Else
          Return False
      End Select
    End Function

    Public ReadOnly Property Padding As Padding
      Get
        Return _padding
      End Get
    End Property
    ''' <summary>
    ''' The root reports False whatever was stored; the setter still passes the value to the base.
    ''' </summary>
    Public Overrides Property GroupBordersVisible As Boolean
      Get
        If IsRoot() Then Return False
        Return MyBase.GroupBordersVisible
      End Get
      Set(value As Boolean)
        MyBase.GroupBordersVisible = value
      End Set
    End Property

    ''' <summary>
    ''' The panel takes the item's Name at creation; later Name changes are not copied to it.
    ''' </summary>
    Public ReadOnly Property MyGroupPanel As Gizmox.WebGUI.Forms.Panel
      Get
        If _groupPanel Is Nothing Then
          _groupPanel = New Gizmox.WebGUI.Forms.Panel()
          _groupPanel.Name = Name
        End If
        Return _groupPanel
      End Get
    End Property

    ''' <summary>
    ''' A zero width or height in a limit means no limit on that side. Minimums are applied only
    ''' when allowIncreaseControlSize is True. For example, a 300x50 size with a maximum of 200x0
    ''' becomes 200x50.
    ''' </summary>
    Private Function CheckControlConstraints(pSize As System.Drawing.Size, maxSize As System.Drawing.Size, minSize As System.Drawing.Size, ignoreDefaultMinSize As Boolean, allowIncreaseControlSize As Boolean) As System.Drawing.Size
      If MyGroupPanel Is Nothing Then
        Return Drawing.Size.Empty
      End If

      Dim ctrlSize As System.Drawing.Size = pSize
      Dim maxContraintSize As System.Drawing.Size = maxSize
      Dim minContraintSize As System.Drawing.Size = minSize

      Dim unContraintedSize As System.Drawing.Size = [System].Drawing.Size.Empty
      If maxContraintSize.Width <> 0 AndAlso ctrlSize.Width > maxContraintSize.Width Then
        ctrlSize.Width = maxContraintSize.Width
      End If
      If maxContraintSize.Height <> 0 AndAlso ctrlSize.Height > maxContraintSize.Height Then
        ctrlSize.Height = maxContraintSize.Height
      End If
      unContraintedSize = ctrlSize

      If allowIncreaseControlSize Then
        If minContraintSize.Width <> 0 AndAlso ctrlSize.Width < minContraintSize.Width Then
          ctrlSize.Width = minContraintSize.Width
        End If
        If minContraintSize.Height <> 0 AndAlso ctrlSize.Height < minContraintSize.Height Then
          ctrlSize.Height = minContraintSize.Height
        End If
      End If
      Return ctrlSize
    End Function

    ''' <summary>
    ''' Clamps the panel size to this item's MaxSize first (zero means unlimited), then to the
    ''' panel's own MaximumSize. Minimums are not applied because allowIncreaseControlSize is passed
    ''' as False.
    ''' </summary>
    Protected Overridable Function CalcControlSize() As System.Drawing.Size
      Dim ctrlSize As Drawing.Size = MyGroupPanel.Size
      Dim unContraintedSize As Drawing.Size = Drawing.Size.Empty

      If ctrlSize.Width > Me.MaxSize.Width Then
        If Me.MaxSize.Width <> 0 Then
          ctrlSize.Width = Me.MaxSize.Width
        End If
      End If
      If ctrlSize.Height > Me.MaxSize.Height Then
        If MaxSize.Height <> 0 Then
          ctrlSize.Height = MaxSize.Height
        End If
      End If
      unContraintedSize = ctrlSize

      If (Not Me.MyGroupPanel Is Nothing) Then
        unContraintedSize = CheckControlConstraints(ctrlSize, MyGroupPanel.MaximumSize, MyGroupPanel.MinimumSize, False, False)
      End If

      Return unContraintedSize
    End Function

    ''' <summary>
    ''' Integer division rounds down. For example, begin 10, bound 100 and item 30 give 10 + 70\2 =
    ''' 45; an item of 29 gives 10 + 71\2 = 45.
    ''' </summary>
    Protected Function CalcCenterValue(boundBegin As Integer, boundSize As Integer, itemSize As Integer) As Integer
      Return boundBegin + (boundSize - itemSize) \ 2
    End Function
    Protected Friend Overridable Function GetControlReadonlyStatus() As Boolean
      ' Read-only is reported as the panel being disabled.
      Return MyGroupPanel.Enabled = False
    End Function
    Protected Overridable Sub UpdateControlReadonlyStatus(status As DefaultBoolean)
      ' Only DefaultBoolean.False disables the panel. Other values leave Enabled as it is and
      ' never re-enable it.
      Dim value As Boolean = (status = DefaultBoolean.False)
      If value = True Then
        MyGroupPanel.Enabled = False
      End If
    End Sub


    ''' <summary>
    ''' Accepts typed visitor (processing classes RenderLayoutVisitor implementation).
    ''' </summary>
    ''' <param name="visitor">Reference to visitor instance.</param>
    Public Overrides Sub Accept(visitor As BaseVisitor)
      ' DirectCast throws InvalidCastException if the visitor is not a DefaultRenderVisitor.
      Accept_Implementation(DirectCast(visitor, DefaultRenderVisitor))
    End Sub
    Private Sub Accept_Implementation(visitor As DefaultRenderVisitor)
      ' The padding is copied onto the panel before rendering, so the visitor sees it when it lays
      ' out the group.
      Me.MyGroupPanel.Padding = New Gizmox.WebGUI.Forms.Padding(Padding.Left, Padding.Top, Padding.Right, Padding.Bottom)

      visitor.RenderGroupLayoutItem(Me)

      If Me.HasChildren Then
        For Each ditem As BaseLayoutItem In Me.Children
          ' This is reset before every child because a nested container's Accept repoints
          ' _container to its own control.
          visitor._container = Me.MyGroupPanel
          ditem.Accept(visitor)
        Next
      End If
    End Sub
  End Class
End Namespace
