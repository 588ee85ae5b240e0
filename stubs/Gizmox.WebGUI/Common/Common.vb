' Stand-in for Visual WebGUI (Gizmox.WebGUI): Gizmox.WebGUI.Common (resource handles, the
' interfaces of the renderer and the gateways) and Gizmox.WebGUI.Hosting (the host's request,
' response and session). On the desktop there is no browser: a resource handle loads its image
' or icon from the site's Resources folder (a blank placeholder where the file is missing), and a
' gateway handle runs the control's gateway into memory and reads the image it wrote.
Imports System.Collections.Specialized
Imports System.IO
Imports Gizmox.WebGUI.Common.Gateways
Imports Gizmox.WebGUI.Hosting

Namespace Gizmox.WebGUI.Common.Interfaces

    ''' <summary>The session a control lives in: its host context, theme and log-on state.</summary>
    Public Interface IContext
        ReadOnly Property HttpContext As HostContext
        Property CurrentTheme As String
        Property IsLoggedOn As Boolean
    End Interface

    ''' <summary>An event sent by the browser to a control (type and attributes).</summary>
    Public Interface IEvent
        ReadOnly Property Type As String
        Default ReadOnly Property Item(name As String) As String
    End Interface

    ''' <summary>What a gateway request may hand back to the host to go on with.</summary>
    Public Interface IGatewayHandler
    End Interface

    ''' <summary>Writes the attributes of a control or cell for the browser.</summary>
    Public Interface IAttributeWriter
        Sub WriteAttributeString(name As String, value As String)
    End Interface

    ''' <summary>A control that writes its own printable HTML.</summary>
    Public Interface IPrintableControl
        Sub Print(objHtmlWriter As System.Web.UI.HtmlTextWriter)
    End Interface

End Namespace

Namespace Gizmox.WebGUI.Common.Gateways

    ''' <summary>The address of a control's gateway: the control and the action it is asked for.</summary>
    Public Class GatewayReference
        Public Sub New(component As Forms.Control, action As String)
            Me.Component = component
            Me.Action = action
        End Sub

        Public ReadOnly Property Component As Forms.Control
        Public ReadOnly Property Action As String

        Public Overrides Function ToString() As String
            Return String.Format("Gateways/{0}/{1}", Component.Name, Action)
        End Function
    End Class

End Namespace

Namespace Gizmox.WebGUI.Common.Resources

    ''' <summary>An image or icon that a control shows, given by name rather than by bitmap.</summary>
    Public MustInherit Class ResourceHandle
        Private mobjImage As Image

        ''' <summary>The picture shown where a resource's file is missing.</summary>
        Friend Shared Function Placeholder() As Image
            Return New Bitmap(16, 16)
        End Function

        ''' <summary>Loads the picture, or gives Nothing where there is none.</summary>
        Protected MustOverride Function LoadImage() As Image

        ''' <summary>A picture made in memory, shown as it is.</summary>
        Public Shared Narrowing Operator CType(image As Image) As ResourceHandle
            If image Is Nothing Then Return Nothing
            Return New MemoryImageHandle(image)
        End Operator

        Private Class MemoryImageHandle
            Inherits ResourceHandle
            Private ReadOnly mobjImage As Image

            Public Sub New(objImage As Image)
                mobjImage = objImage
            End Sub

            Protected Overrides Function LoadImage() As Image
                Return mobjImage
            End Function
        End Class

        Friend Function ToImage() As Image
            If mobjImage Is Nothing Then
                Try
                    mobjImage = LoadImage()
                Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is UnauthorizedAccessException
                    mobjImage = Nothing
                End Try
                If mobjImage Is Nothing Then mobjImage = Placeholder()
            End If
            Return mobjImage
        End Function

        Friend Function ToIcon() As Icon
            Dim objBitmap = TryCast(ToImage(), Bitmap)
            If objBitmap Is Nothing Then objBitmap = New Bitmap(ToImage())
            Return Icon.FromHandle(objBitmap.GetHicon())
        End Function

        ''' <summary>Loads a picture file of the site's Resources folder (an .ico as an icon).</summary>
        Protected Shared Function LoadFile(strFolder As String, strName As String) As Image
            If String.IsNullOrEmpty(strName) Then Return Nothing
            Dim strPath = If(Path.IsPathRooted(strName), strName, Path.Combine(Environment.CurrentDirectory, "Resources", strFolder, strName))
            If Not File.Exists(strPath) Then Return Nothing
            If strPath.EndsWith(".ico", StringComparison.OrdinalIgnoreCase) Then
                Using objIcon As New Icon(strPath)
                    Return objIcon.ToBitmap()
                End Using
            End If
            Using objStream As New MemoryStream(File.ReadAllBytes(strPath))
                Return New Bitmap(Image.FromStream(objStream))
            End Using
        End Function
    End Class

    Public Class ImageResourceHandle
        Inherits ResourceHandle

        Public Sub New(name As String)
            File = name
        End Sub

        Public Property File As String

        Protected Overrides Function LoadImage() As Image
            Return LoadFile("Images", File)
        End Function

        Public Overrides Function ToString() As String
            Return File
        End Function
    End Class

    Public Class IconResourceHandle
        Inherits ResourceHandle

        Public Sub New(name As String)
            File = name
        End Sub

        Public Property File As String

        Protected Overrides Function LoadImage() As Image
            Return LoadFile("Icons", File)
        End Function

        Public Overrides Function ToString() As String
            Return File
        End Function
    End Class

    ''' <summary>A picture of a skin (the browser theme); the desktop has no skins, so it is blank.</summary>
    Public Class SkinResourceHandle
        Inherits ResourceHandle

        Public Sub New(skin As Type, name As String)
            Me.Skin = skin
            Me.Name = name
        End Sub

        Public ReadOnly Property Skin As Type
        Public ReadOnly Property Name As String

        Protected Overrides Function LoadImage() As Image
            Return Nothing
        End Function

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>A picture addressed by URL: a local file is loaded, nothing is fetched.</summary>
    Public Class UrlResourceHandle
        Inherits ResourceHandle

        Public Sub New(url As String)
            Me.Url = url
        End Sub

        Public ReadOnly Property Url As String

        Protected Overrides Function LoadImage() As Image
            Dim objUri As Uri = Nothing
            If Uri.TryCreate(Url, UriKind.Absolute, objUri) AndAlso objUri.IsFile Then Return LoadFile("", objUri.LocalPath)
            Return Nothing
        End Function

        Public Overrides Function ToString() As String
            Return Url
        End Function
    End Class

    ''' <summary>A picture that a control's gateway writes: the gateway is run and its output read.</summary>
    Public Class GatewayResourceHandle
        Inherits ResourceHandle

        Public Sub New(reference As GatewayReference)
            Me.Reference = reference
        End Sub

        Public ReadOnly Property Reference As GatewayReference

        Protected Overrides Function LoadImage() As Image
            Dim objContext As New HostContext()
            Reference.Component.RunGateway(objContext, Reference.Action)
            Dim objOutput = objContext.Response.OutputStream
            If objOutput.Length = 0 Then Return Nothing
            objOutput.Position = 0
            Return New Bitmap(Image.FromStream(objOutput))
        End Function

        Public Overrides Function ToString() As String
            Return Reference.ToString()
        End Function
    End Class

    ''' <summary>A file the user uploaded: on the desktop, the file picked in the open dialog.</summary>
    Public Class HttpPostedFileHandle
        Inherits ResourceHandle

        Public Sub New(fileName As String)
            PostedFileName = fileName
        End Sub

        ''' <summary>The path of the uploaded file as the client named it.</summary>
        Public ReadOnly Property PostedFileName As String

        Public ReadOnly Property OriginalFileName As String
            Get
                Return PostedFileName
            End Get
        End Property

        Public ReadOnly Property ContentLength As Integer
            Get
                Return CInt(New FileInfo(PostedFileName).Length)
            End Get
        End Property

        ''' <summary>Stores the uploaded file under a path of the server.</summary>
        Public Sub SaveAs(filename As String)
            File.Copy(PostedFileName, filename, True)
        End Sub

        Protected Overrides Function LoadImage() As Image
            Return LoadFile("", PostedFileName)
        End Function

        Public Overrides Function ToString() As String
            Return PostedFileName
        End Function
    End Class

End Namespace

Namespace Gizmox.WebGUI.Hosting

    ''' <summary>
    ''' The host's side of one request: the request (the start's address and arguments), the
    ''' response a gateway writes into, and the session. The desktop has one session a process.
    ''' </summary>
    Public Class HostContext
        Public Sub New()
            Request = New HostRequest()
            Response = New HostResponse()
        End Sub

        Public ReadOnly Property Request As HostRequest
        Public ReadOnly Property Response As HostResponse

        Public ReadOnly Property Session As HostSession
            Get
                Return HostSession.Current
            End Get
        End Property
    End Class

    Public Class HostRequest
        Public ReadOnly Property ApplicationPath As String = "/"
        ''' <summary>The page of the start (Main.ashx), as the launcher was asked for it.</summary>
        Public Property Path As String = "/Main.ashx"
        Public ReadOnly Property UserHostAddress As String = "127.0.0.1"
        Public ReadOnly Property Browser As New HostBrowser()

        Public ReadOnly Property QueryString As NameValueCollection
            Get
                Return Forms.VWGContext.Current.Arguments
            End Get
        End Property

        Public ReadOnly Property Url As Uri
            Get
                Dim colArgs = QueryString
                Dim strQuery = String.Join("&", colArgs.AllKeys.Select(Function(k) Uri.EscapeDataString(If(k, "")) & "=" & Uri.EscapeDataString(If(colArgs(k), ""))))
                Return New Uri("http://localhost" & Path & If(strQuery = "", "", "?" & strQuery))
            End Get
        End Property
    End Class

    ''' <summary>The client program: on the desktop, no browser.</summary>
    Public Class HostBrowser
        Public ReadOnly Property Browser As String = "Desktop"
    End Class

    Public Class HostResponse
        Public ReadOnly Property OutputStream As New MemoryStream()
        Public Property ContentType As String = "text/html"
        Public Property Expires As Integer
        Public ReadOnly Property Headers As New NameValueCollection()

        Public Sub ClearContent()
            OutputStream.SetLength(0)
        End Sub

        Public Sub ClearHeaders()
            Headers.Clear()
        End Sub

        Public Sub BinaryWrite(buffer As Byte())
            OutputStream.Write(buffer, 0, buffer.Length)
        End Sub

        Public Sub Write(s As String)
            BinaryWrite(System.Text.Encoding.UTF8.GetBytes(s))
        End Sub

        Public Sub Flush()
            OutputStream.Flush()
        End Sub

        Public Sub [End]()
            OutputStream.Flush()
        End Sub
    End Class

    ''' <summary>The session's values; Abandon ends it and begins a new one.</summary>
    Public Class HostSession
        Private Shared mobjCurrent As New HostSession()
        Private ReadOnly mobjItems As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property SessionID As String = Guid.NewGuid().ToString("N")

        Friend Shared ReadOnly Property Current As HostSession
            Get
                Return mobjCurrent
            End Get
        End Property

        Default Public Property Item(name As String) As Object
            Get
                Dim objValue As Object = Nothing
                mobjItems.TryGetValue(name, objValue)
                Return objValue
            End Get
            Set(value As Object)
                mobjItems(name) = value
            End Set
        End Property

        Public Sub Abandon()
            mobjItems.Clear()
            mobjCurrent = New HostSession()
        End Sub
    End Class

End Namespace
