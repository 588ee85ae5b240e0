' Leaf layout item that ties one web control to a layout entry by name. ApplyXtraPropertyInfo
' stores the serialized ControlName. At render time, Accept looks up its own Name in the visitor's
' item dictionary, takes the Control of the matching LayoutControlItem, and only then asks the
' visitor to render it. Items that are not in the dictionary, or that map to a value that is not a
' LayoutControlItem, are skipped without rendering.
Option Explicit On
Option Strict On
Imports DevExpress.Utils.Serializing
Imports DevExpress.Utils.Serializing.Helpers

Namespace Layout
  Public Class LayoutControlItem
    Inherits BaseLayoutItem
    Protected _control As Gizmox.WebGUI.Forms.Control
    Private _controlName As String
    Protected Friend Overridable Function GetControlReadonlyStatus() As Boolean
      ' Text boxes report their ReadOnly flag; any other control counts as read-only when it is
      ' disabled.
      Dim tb As Gizmox.WebGUI.Forms.TextBoxBase = TryCast(_control, Gizmox.WebGUI.Forms.TextBoxBase)
      If tb IsNot Nothing Then
        Return tb.ReadOnly
      Else
        Return _control.Enabled = False
      End If
    End Function
    Protected Overridable Sub UpdateControlReadonlyStatus(status As DefaultBoolean)
      ' DefaultBoolean.False maps to ReadOnly True. Only text boxes are changed, and only when the
      ' flag actually differs.
      Dim value As Boolean = (status = DefaultBoolean.False)
      Dim tb As Gizmox.WebGUI.Forms.TextBoxBase = TryCast(_control, Gizmox.WebGUI.Forms.TextBoxBase)
      If tb IsNot Nothing Then
        If tb.ReadOnly <> value Then
          tb.ReadOnly = value
        End If
      End If
    End Sub

    Public Sub New()
      ' Passes Nothing as the parent; LayoutParser.BuildLayoutItem sets _owner from the parent
      ' afterwards.
      MyBase.New(Nothing)
    End Sub


    Public Overrides Sub ApplyXtraPropertyInfo(Info As Helpers.XtraPropertyInfo)
      MyBase.ApplyXtraPropertyInfo(Info)
      _controlName = Info.GetValueByKey("ControlName")
    End Sub

    Public Overrides ReadOnly Property TypeName As String
      Get
        Return "LayoutControlItem"
      End Get
    End Property

    Public Overrides ReadOnly Property ViewInfo As BaseLayoutItemViewInfo
      Get
        ' The view info is created once on first access and reused after that.
        If Me._viewInfo Is Nothing Then
          _viewInfo = New BaseLayoutItemViewInfo(Me)
        End If
        Return _viewInfo
      End Get
    End Property

    Public Overridable Property ControlName As String
      Get
        Return _controlName
      End Get
      Set(value As String)
        _controlName = value
      End Set
    End Property

    Public Overridable Property Control As Gizmox.WebGUI.Forms.Control
      Get
        Return _control
      End Get
      Set(value As Gizmox.WebGUI.Forms.Control)
        Try
          ' RemoveControl runs only when a different control replaces an existing one. Assigning
          ' the same control again skips it.
          If Not _control Is Nothing AndAlso Not _control.Equals(value) Then
            RemoveControl()
          End If
          _control = value
          If Not _control Is Nothing Then
            ' The new control's Name overwrites ControlName, and its docking is cleared so that it
            ' is not docked to its container.
            ControlName = _control.Name
            _control.Dock = Gizmox.WebGUI.Forms.DockStyle.None
            SubscribeControlEvents()
          End If
        Catch ex As Exception
          ' Any exception in the setter is logged and swallowed, so callers see no failure.
          velvatix.Helper.TextLogger.Log(ex)
        End Try
      End Set
    End Property


    Private Sub RemoveControl()
    End Sub

    Private Sub SubscribeControlEvents()
    End Sub

    ''' <summary>
    ''' Accepts typed visitor (processing classes RenderLayoutVisitor implementation).
    ''' </summary>
    ''' <param name="visitor">Reference to visitor instance.</param>
    Public Overrides Sub Accept(visitor As BaseVisitor)
      Accept_Implementation(DirectCast(visitor, DefaultRenderVisitor))
    End Sub
    Private Sub Accept_Implementation(visitor As DefaultRenderVisitor)
      ' The dictionary is keyed by item Name, and its entries supply the live controls for the
      ' items rebuilt from the layout.
      Dim lookupDic As Dictionary(Of String, BaseLayoutItem) = visitor.GetBaseLayoutItemDic()

      ' The ContainsKey guard avoids a KeyNotFoundException for layout entries that have no live
      ' counterpart.
      If lookupDic.ContainsKey(Me.Name) Then
        Dim itm As LayoutControlItem = TryCast(lookupDic(Me.Name), LayoutControlItem)
        If Not itm Is Nothing Then
          Me.Control = itm.Control
          visitor.RenderLayoutControlItem(Me)
        End If

      End If
    End Sub

  End Class
End Namespace
