' Defines an abstract base for control arrays that builds on BaseControlArray and redeclares a
' fixed set of control events with Shadows, so code using this type binds to these declarations
' rather than any same-named base member.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms

Public MustInherit Class BaseOcxArray
    Inherits BaseControlArray

#Region " Myform cycle Events "

    ''' <summary>
    ''' Shadows hides every base member of the same name, whatever its signature, not only a
    ''' matching event.
    ''' </summary>
    Public Shadows Event CausesValidationChanged As EventHandler
    Public Shadows Event ClientSizeChanged As EventHandler
    ''' <summary>
    ''' Browsable(False) hides this one event from the designer's property grid, unlike the other
    ''' events in this region.
    ''' </summary>
    <Browsable(False)>
    Public Shadows Event ContextMenuChanged As EventHandler
    Public Shadows Event ContextMenuStripChanged As EventHandler
    Public Shadows Event ControlAdded As ControlEventHandler
    Public Shadows Event ControlRemoved As ControlEventHandler
    Public Shadows Event DockChanged As EventHandler
    Public Shadows Event Enter As EventHandler
    Public Shadows Event Leave As EventHandler
    Public Shadows Event LocationChanged As EventHandler
    Public Shadows Event MarginChanged As EventHandler
    Public Shadows Event MouseCaptureChanged As EventHandler
    Public Shadows Event Move As EventHandler
    Public Shadows Event PaddingChanged As EventHandler
    Public Shadows Event ParentChanged As EventHandler
    Public Shadows Event RegionChanged As EventHandler
    Public Shadows Event Resize As EventHandler
    Public Shadows Event SizeChanged As EventHandler
    Public Shadows Event SystemColorsChanged As EventHandler
    Public Shadows Event Validated As EventHandler
    Public Shadows Event Validating As CancelEventHandler
    Public Shadows Event VisibleChanged As EventHandler

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Both constructors are Protected, so only derived classes can create instances.
    ''' </summary>
    Protected Sub New()
    End Sub

    ''' <summary>
    ''' The container goes straight to BaseControlArray's constructor.
    ''' </summary>
    Protected Sub New(ByVal Container As IContainer)
        MyBase.New(Container)
    End Sub

#End Region

End Class
