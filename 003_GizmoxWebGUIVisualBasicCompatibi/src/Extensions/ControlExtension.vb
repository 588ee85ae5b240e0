Imports System.Runtime.CompilerServices

Namespace Extensions
''' <summary>
''' The Accessible* and InvokeRequired members ignore the control argument and read or write one
''' module-level value shared by all controls.
''' </summary>
Public Module ControlExtension
    ''' <summary>
    ''' Hidden from IntelliSense and marked Obsolete, so migrated code still compiles but gets a
    ''' warning.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    <Obsolete("Not implemented. Added for migration compatibility")>
    <Extension()>
    Public Function AccessibleName(ByVal objControl As Gizmox.WebGUI.Forms.Control) As String
        ' objControl is never read, so this returns the last value any setter stored for any
        ' control, or the empty string if none has been stored yet.
        Return mstrAccessibleName
    End Function

    ''' <summary>
    ''' Visual Basic has no extension properties, so each property here is a Function getter plus a
    ''' Sub setter with the same name, told apart by the extra value parameter.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    <Obsolete("Not implemented. Added for migration compatibility")>
    <Extension()>
    Public Sub AccessibleName(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal strValue As String)
        ' Replaces the single shared value, so the last write through any control wins.
        mstrAccessibleName = strValue
    End Sub

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    <Obsolete("Not implemented. Added for migration compatibility")>
    <Extension()>
    Public Function AccessibleDescription(ByVal objControl As Gizmox.WebGUI.Forms.Control) As String
        ' Shares the behaviour of AccessibleName: the empty string until a setter runs.
        Return mstrAccessibleDescription
    End Function

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    <Obsolete("Not implemented. Added for migration compatibility")>
    <Extension()>
    Public Sub AccessibleDescription(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal strValue As String)
        mstrAccessibleDescription = strValue
    End Sub

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    <Obsolete("Not implemented. Added for migration compatibility")>
    <Extension()>
    Public Function AccessibleRole(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Gizmox.WebGUI.Forms.AccessibleRole
        ' The field has no initializer, so before any set this returns the enum value 0.
        Return menmAccessibleRole
    End Function

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    <Obsolete("Not implemented. Added for migration compatibility")>
    <Extension()>
    Public Sub AccessibleRole(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal roleValue As Gizmox.WebGUI.Forms.AccessibleRole)
        ' One write here changes the role reported for every control.
        menmAccessibleRole = roleValue
    End Sub

    ''' <summary>
    ''' Returns only the stored flag; no thread check is made.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    <Obsolete("Not implemented. Added for migration compatibility")>
    <Extension()>
    Public Function InvokeRequired(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Boolean
        ' False until the setter runs, since a Boolean field without an initializer defaults to
        ' False.
        Return mblnInvokeRequired
    End Function

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    <Obsolete("Not implemented. Added for migration compatibility")>
    <Extension()>
    Public Sub InvokeRequired(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal blnValue As Boolean)
        ' Only changes what InvokeRequired returns; no invocation behaviour is attached to the
        ' flag.
        mblnInvokeRequired = blnValue
    End Sub

    ''' <summary>
    ''' MaskColor and UseMaskColor are kept per control in the ControlDefinitions held in its
    ''' SystemTag.
    ''' </summary>
    <Extension()>
    Public Sub MaskColor(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal objColor As System.Drawing.Color)
        ' The value goes to the definitions object looked up for this control, so, unlike the
        ' Accessible members, it is kept per control.
        Dim objControlDefinitions As ControlDefinitions = ControlDefinitions.GetControlDefinitions(objControl)
        objControlDefinitions.MaskColor = objColor
    End Sub

    <Extension()>
    Public Function MaskColor(ByVal objControl As Gizmox.WebGUI.Forms.Control) As System.Drawing.Color
        ' Reads back the value that the MaskColor setter stored for the same control.
        Dim objControlDefinitions As ControlDefinitions = ControlDefinitions.GetControlDefinitions(objControl)
        Return objControlDefinitions.MaskColor
    End Function

    <Extension()>
    Public Sub UseMaskColor(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal boolValue As Boolean)
        ' Stored next to MaskColor on the same per-control definitions object.
        Dim objControlDefinitions As ControlDefinitions = ControlDefinitions.GetControlDefinitions(objControl)
        objControlDefinitions.UseMaskColor = boolValue
    End Sub

    <Extension()>
    Public Function UseMaskColor(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Boolean
        ' Returns only the stored flag; nothing here applies the mask color.
        Dim objControlDefinitions As ControlDefinitions = ControlDefinitions.GetControlDefinitions(objControl)
        Return objControlDefinitions.UseMaskColor
    End Function

    ''' <summary>
    ''' Module-level, so a value set through one control is returned for every control.
    ''' </summary>
    Private menmAccessibleRole As Gizmox.WebGUI.Forms.AccessibleRole

    ''' <summary>
    ''' Starts as the empty string so the getters never return Nothing before a setter runs, though
    ''' a setter may still store Nothing.
    ''' </summary>
    Private mstrAccessibleName As String = ""
    Private mstrAccessibleDescription As String = ""
    Private mblnInvokeRequired As Boolean 
End Module
End Namespace
