' Stand-in for Visual WebGUI (Gizmox.WebGUI): Gizmox.WebGUI.Forms.Hosts, the box that hosts an
' ASP.NET control (a chart, a spreadsheet viewer) on a form. The hosted control is made from its
' type and its properties and events are reached by name; before the box is shown it raises
' HostedControlPreRender, as the browser render would. Drawing the hosted control's HTML is the
' browser's part and is not done on the desktop.
Imports SWF = System.Windows.Forms
Imports System.Reflection

Namespace Gizmox.WebGUI.Forms.Hosts

    Public Delegate Sub AspControlEventHandler(sender As Object, e As AspControlEventArgs)

    Public Class AspControlEventArgs
        Inherits EventArgs

        Public Sub New(hostedControl As System.Web.UI.Control)
            Me.HostedControl = hostedControl
        End Sub

        Public ReadOnly Property HostedControl As System.Web.UI.Control
    End Class

    Public MustInherit Class AspControlBoxBase
        Inherits ScrollableControl
        Private mobjHosted As System.Web.UI.Control
        Private ReadOnly mobjEvents As New HostedEvents()
        Private ReadOnly mcolSet As New HashSet(Of String)

        Public Event HostedControlPreRender As AspControlEventHandler

        ''' <summary>The type of the ASP.NET control the box hosts.</summary>
        Protected MustOverride ReadOnly Property HostedControlType As Type

        ''' <summary>Whether the box keeps its size whatever the hosted control asks for.</summary>
        Protected Overridable ReadOnly Property IsFixedSize As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>The markup of the hosted control (a user control's code).</summary>
        Public Property ControlCode As String

        Public ReadOnly Property HostedControl As System.Web.UI.Control
            Get
                If mobjHosted Is Nothing Then mobjHosted = DirectCast(Activator.CreateInstance(HostedControlType), System.Web.UI.Control)
                Return mobjHosted
            End Get
        End Property

        ''' <summary>The handlers added through AddEventHandler, by event name; Nothing for a name with none.</summary>
        Protected Shadows ReadOnly Property Events As HostedEvents
            Get
                Return mobjEvents
            End Get
        End Property

        Private Function HostedProperty(strName As String) As PropertyInfo
            Dim objProperty = HostedControl.GetType().GetProperty(strName)
            If objProperty Is Nothing Then Throw New ArgumentException("The hosted control has no property " & strName & ".", "strName")
            Return objProperty
        End Function

        Protected Function GetProperty(strName As String) As Object
            Return HostedProperty(strName).GetValue(HostedControl)
        End Function

        Protected Sub SetProperty(strName As String, objValue As Object)
            HostedProperty(strName).SetValue(HostedControl, objValue)
            mcolSet.Add(strName)
        End Sub

        ''' <summary>Whether a property was given a value of its own (the designer writes only those).</summary>
        Protected Function ShouldSerialize(strName As String) As Boolean
            Return mcolSet.Contains(strName)
        End Function

        ''' <summary>Gives a property back the value a new hosted control has.</summary>
        Protected Sub Reset(strName As String)
            Dim objFresh = Activator.CreateInstance(HostedControlType)
            Dim objProperty = HostedProperty(strName)
            If objProperty.CanWrite Then objProperty.SetValue(HostedControl, objProperty.GetValue(objFresh))
            mcolSet.Remove(strName)
        End Sub

        ''' <summary>Keeps a handler under an event's name and attaches it to the hosted control's event of that name.</summary>
        Protected Sub AddEventHandler(strName As String, objHandler As [Delegate])
            mobjEvents.Add(strName, objHandler)
            Dim objEvent = HostedControl.GetType().GetEvent(strName)
            If objEvent IsNot Nothing AndAlso objEvent.EventHandlerType Is objHandler.GetType() Then objEvent.AddEventHandler(HostedControl, objHandler)
        End Sub

        Protected Sub RemoveEventHandler(strName As String, objHandler As [Delegate])
            mobjEvents.Remove(strName, objHandler)
            Dim objEvent = HostedControl.GetType().GetEvent(strName)
            If objEvent IsNot Nothing AndAlso objEvent.EventHandlerType Is objHandler.GetType() Then objEvent.RemoveEventHandler(HostedControl, objHandler)
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            OnHostedControlPreRender(New AspControlEventArgs(HostedControl))
        End Sub

        Protected Overridable Sub OnHostedControlPreRender(e As AspControlEventArgs)
            RaiseEvent HostedControlPreRender(Me, e)
        End Sub

        ''' <summary>The handlers of the hosted control's events, kept by event name.</summary>
        Public Class HostedEvents
            Private ReadOnly mobjLists As New Dictionary(Of String, List(Of [Delegate]))

            Default Public ReadOnly Property Item(strName As String) As List(Of [Delegate])
                Get
                    Dim colHandlers As List(Of [Delegate]) = Nothing
                    Return If(mobjLists.TryGetValue(strName, colHandlers) AndAlso colHandlers.Count > 0, colHandlers, Nothing)
                End Get
            End Property

            Friend Sub Add(strName As String, objHandler As [Delegate])
                If Not mobjLists.ContainsKey(strName) Then mobjLists(strName) = New List(Of [Delegate])
                mobjLists(strName).Add(objHandler)
            End Sub

            Friend Sub Remove(strName As String, objHandler As [Delegate])
                If mobjLists.ContainsKey(strName) Then mobjLists(strName).Remove(objHandler)
            End Sub
        End Class
    End Class

End Namespace
