Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Common.Gateways
Imports Gizmox.WebGUI.Forms

''' <summary>
''' Control used only as a gateway endpoint that streams one in-memory image to the browser as PNG.
''' </summary>
Public Class DynamicImage
    Inherits Control

    Dim _img As Image

    Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The control is created only to build the gateway handle. It is not disposed here, so it can
    ''' still serve the gateway request made after the handle is returned.
    ''' </summary>
    Public Shared Function GetResourceHandlerOf(Img As Image) As ResourceHandle

        Dim dynI As New DynamicImage()
        dynI._img = Img
        Return dynI.GetFormImageResourceHandler

    End Function

    ''' <summary>
    ''' Get the image resource handle
    ''' </summary>
    Private Function GetFormImageResourceHandler() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Dim objGatewayReference As New GatewayReference(Me, "ResImg")
        Return New GatewayResourceHandle(objGatewayReference)
    End Function

    Protected Overrides Function ProcessGatewayRequest(objHostContext As Gizmox.WebGUI.Hosting.HostContext, strAction As String) As Gizmox.WebGUI.Common.Interfaces.IGatewayHandler

        ' With no image set, nothing is written and the response body stays empty.
        If _img Is Nothing = False Then
            _img.Save(objHostContext.Response.OutputStream, Imaging.ImageFormat.Png)
        End If

        Return Nothing

    End Function


End Class
