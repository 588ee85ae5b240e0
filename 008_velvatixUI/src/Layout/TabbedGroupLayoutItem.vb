' Tabbed group node that lazily creates a web TabControl named after the item and reads its
' TextLocation from the serialized layout. Accept has the visitor render the group first. It then
' walks the children, setting the tab control as the visitor's container before each child page
' accepts.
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
Namespace Layout

  Public Class TabbedGroupLayoutItem
    Inherits LayoutItemContainer
    Private _tabControl As Gizmox.WebGUI.Forms.TabControl

    Public Overrides ReadOnly Property TypeName As String
      Get
        Return "TabbedGroupLayoutItem"
      End Get
    End Property

    Public Sub New(pParent As LayoutItemContainer)
      MyBase.New(pParent)
    End Sub

    Public Overrides Sub ApplyXtraPropertyInfo(info As Helpers.XtraPropertyInfo)
      MyBase.ApplyXtraPropertyInfo(info)
      ' TextLocation is read after the base call has applied the common properties.
      TextLocation = info.GetValueByKey(Of Locations)("TextLocation")
    End Sub

    Public ReadOnly Property MyTabControl As Gizmox.WebGUI.Forms.TabControl
      Get
        If _tabControl Is Nothing Then
          _tabControl = New Gizmox.WebGUI.Forms.TabControl()
          _tabControl.Name = Name
        End If
        Return _tabControl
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
      visitor.RenderTabbedGroupLayoutItem(Me)

      If Me.HasChildren Then
        ' The For Each casts every child to TabPageLayoutItem, so a child of any other type throws
        ' InvalidCastException.
        For Each ditem As TabPageLayoutItem In Me.Children
          ' This is reset before every page because each page's Accept repoints _container to its
          ' own TabPage.
          visitor._container = Me.MyTabControl
          ditem.Accept(visitor)
        Next
      End If
    End Sub


  End Class
End Namespace
