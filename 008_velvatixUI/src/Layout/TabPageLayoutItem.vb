' Tab page node of a tabbed group. It lazily creates a web TabPage named after the item and reads
' the name of its owning tabbed group and its padding from the serialized layout. It renders
' itself first and then its children. Before each child accepts, the visitor's _container is
' pointed at this tab page, so the children land on the page.
Option Explicit On
Option Strict On

Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports System.Windows.Forms
Imports DevExpress.Utils.Serializing
Imports DevExpress.Utils.Serializing.Helpers
Imports DevExpress.Utils.Extensions
Imports Gizmox.WebGUI.Common
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web.HttpContext
Imports System.IO.Path
Imports System.Web.HttpServerUtility
Imports DevExpress.XtraEditors

Namespace Layout

  Partial Public Class TabPageLayoutItem
    Inherits LayoutItemContainer
    Private _tabPage As Gizmox.WebGUI.Forms.TabPage
    Private _padding As Padding

    Public Overrides ReadOnly Property TypeName As String
      Get
        Return "TabPageLayoutItem"
      End Get
    End Property

    Public Overrides Sub ApplyXtraPropertyInfo(info As Helpers.XtraPropertyInfo)
      MyBase.ApplyXtraPropertyInfo(info)
      ' LayoutParser builds this class only when this same key is non-empty, so the value links
      ' the page to its tabbed group by name.
      _parentName = info.GetValueByKey("TabbedGroupParentName")
      _padding = info.GetValueByKey(Of Padding)("Padding")
    End Sub

    Public ReadOnly Property MyTabPage As Gizmox.WebGUI.Forms.TabPage
      Get
        ' Created once on first access, taking the item's Name at that moment.
        If _tabPage Is Nothing Then
          _tabPage = New Gizmox.WebGUI.Forms.TabPage()
          _tabPage.Name = Name
        End If
        Return _tabPage
      End Get
    End Property

    Public ReadOnly Property Padding As Padding
      Get
        Return _padding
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
      visitor.RenderTabPageLayoutItem(Me)

      If Me.HasChildren Then
        For Each ditem As BaseLayoutItem In Me.Children
          ' This is reset before every child because a nested container's Accept repoints
          ' _container to its own control.
          visitor._container = Me.MyTabPage
          ditem.Accept(visitor)
        Next
      End If
    End Sub

  End Class
End Namespace
