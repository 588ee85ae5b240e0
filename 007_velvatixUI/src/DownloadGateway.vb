Imports Gizmox.WebGUI.Common.Gateways
Imports Gizmox.WebGUI.Forms

''' <summary>
''' Hands a file to the user's browser as a download: a gateway control of its own writes the
''' file's bytes as an attachment, and the browser is sent to that gateway. The control lives
''' until the download was answered.
''' </summary>
Public Class DownloadGateway
    Inherits Control

    Private ReadOnly _content As Byte()
    Private ReadOnly _fileName As String

    Private Sub New(content As Byte(), fileName As String)
        _content = content
        _fileName = fileName
        Name = "Download"
    End Sub

    ''' <summary>
    ''' Sends a file of the server to the browser under its own name.
    ''' </summary>
    Public Shared Sub Start(fileName As String, owner As Control)
        Start(IO.File.ReadAllBytes(fileName), IO.Path.GetFileName(fileName), owner)
    End Sub

    ''' <summary>
    ''' Sends what a stream holds to the browser under the given file name.
    ''' </summary>
    Public Shared Sub Start(content As IO.MemoryStream, fileName As String, owner As Control)
        Start(content.ToArray(), fileName, owner)
    End Sub

    Private Shared Sub Start(content As Byte(), fileName As String, owner As Control)
        Link.Open(New GatewayReference(New DownloadGateway(content, fileName), "Download"))
    End Sub

    Protected Overrides Function ProcessGatewayRequest(objHostContext As Gizmox.WebGUI.Hosting.HostContext, strAction As String) As Gizmox.WebGUI.Common.Interfaces.IGatewayHandler
        With objHostContext.Response
            .ClearContent()
            .ClearHeaders()
            .ContentType = "application/octet-stream"
            .Headers.Add("Content-Disposition", String.Format("attachment; filename=""{0}""", _fileName))
            .BinaryWrite(_content)
            .Flush()
        End With
        ' The download is answered: the control has done its work.
        Dispose()
        Return Nothing
    End Function
End Class
