' Helpers on WebGUI controls: finding the enclosing UIGadget by walking up the Parent chain,
' sending error messages to the nearest UIPart or to ConfirmDialog when there is none, and
' rebuilding Point and Size values from XML with zero values for missing input.
Imports velvatix.Helper
Imports System.Drawing
Imports System.Runtime.CompilerServices
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.UI.Gadget

Namespace Extensions
Public Module ControlExtensions
    ''' <summary>
    ''' Returns the control itself when it is a UIGadget, otherwise climbs the parents recursively;
    ''' a control with no gadget ancestor yields Nothing.
    ''' </summary>
    <Extension>
    Public Function MyGadget(ByVal Ctrl As Gizmox.WebGUI.Forms.Control) As UIGadget
        If TypeOf Ctrl Is UIGadget Then
            Return Ctrl
        ElseIf Ctrl.Parent Is Nothing Then
            Return Nothing
        ElseIf TypeOf Ctrl.Parent Is UIGadget Then
            Return Ctrl.Parent
        Else
            Return MyGadget(Ctrl.Parent)
        End If
    End Function

    <Extension>
    Public Sub AlertError(Ctrl As Gizmox.WebGUI.Forms.Control, ex As Exception)
        ' Without an enclosing UIPart the exception is shown through ConfirmDialog.ShowError
        ' instead of the part's message channel.
        Dim Part As UIPart = Ctrl.GetParent(Of UIPart)
        If Part IsNot Nothing Then
            Part.SendMsg(ex)
        Else
            ConfirmDialog.ShowError(ex)
        End If
    End Sub
    <Extension>
    Public Sub AlertError(Ctrl As Gizmox.WebGUI.Forms.Control, FormatString As String, ParamArray params() As Object)
        Dim Part As UIPart = Ctrl.GetParent(Of UIPart)
        If Part IsNot Nothing Then
            ' Without an enclosing UIPart the formatted message goes to ConfirmDialog.Confirm
            ' rather than ShowError.
            Part.SendMsg(FormatString, params)
        Else
            ConfirmDialog.Confirm(FormatString, params)
        End If
    End Sub

End Module

Public Module DrawingTypeExtensions
    <Extension>
    Public Function RestorePointFromXML(pPoint As System.Xml.Linq.XElement) As Drawing.Point
        If pPoint Is Nothing Then Return New Point(0, 0)
        ' The X and Y attributes are read from the element's first child node, not from the
        ' element itself.
        pPoint = pPoint.FirstNode
        Dim result = New Point(0, 0)
        With result
            .X = DNz(pPoint.@X, 0)
            .Y = DNz(pPoint.@Y, 0)
        End With
        Return result
    End Function
    <Extension>
    Public Function RestoreSizeFromString(psize As String) As Drawing.Size
        If String.IsNullOrEmpty(psize) Then Return New Size(0, 0)
        Try
            Dim sizeNode = XElement.Parse(psize)
            Dim result = New Size(0, 0)
            With result
                .Width = DNz(sizeNode.@width, 0)
                .Height = DNz(sizeNode.@height, 0)
            End With
            Return result
        Catch ex As Exception
            Return New Size(0, 0)
        End Try
    End Function
End Module
End Namespace
