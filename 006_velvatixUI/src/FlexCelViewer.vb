' Hosts the FlexCel ASP.NET viewer, FlexCelAspViewer, inside a WebGUI control so that a workbook
' can be shown as HTML in a form. The caller assigns the workbook to the public _xls field. On
' every pre-render of the hosted viewer, the handler at the bottom copies that workbook into the
' viewer's HTML exporter and sets its image folder, so _xls must be set before the control
' renders. The export and image options are designer properties that store their values by name
' through the base class's GetProperty and SetProperty. The two events keep their handlers in the
' base Events store, also by name.
Imports Gizmox.WebGUI.Forms.Hosts
Imports FlexCel.XlsAdapter
Imports FlexCel.AspNet
Imports FlexCel.Render
Imports System.ComponentModel

<ToolboxItem(True)> _
Public Class FlexCelViewer
    Inherits AspControlBoxBase
    ''' <summary>
    ''' Container released in Dispose. It stays Nothing until InitializeComponent runs, and Dispose
    ''' checks for that.
    ''' </summary>
    Dim components As System.ComponentModel.IContainer = Nothing
    ''' <summary>
    ''' Workbook shown by the viewer. It is read at each pre-render, so assigning a different
    ''' workbook takes effect on the next render.
    ''' </summary>
    Public _xls As XlsFile
    Public Sub New()

    End Sub

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()

    End Sub

    ''' <summary>
    ''' Declares FlexCelAspViewer as the type of the hosted ASP.NET control. HostedFlexCelAspViewer
    ''' converts HostedControl to this type, so the two must agree.
    ''' </summary>
    Protected Overrides ReadOnly Property HostedControlType As System.Type
        Get
            Return GetType(FlexCelAspViewer)
        End Get
    End Property

    ''' <summary>
    ''' Gives typed access to the hosted viewer. HostedControl is converted implicitly, so any other
    ''' control type stored there fails with an InvalidCastException.
    ''' </summary>
    Protected ReadOnly Property HostedFlexCelAspViewer As FlexCelAspViewer
        Get
            Return HostedControl
        End Get
    End Property

    ''' <summary>
    ''' Read-only and hidden from the property grid. The value is fetched by the name HtmlExport
    ''' through GetProperty and has no setter or Reset pair, so it can only be adjusted through the
    ''' returned object.
    ''' </summary>
    <Browsable(False), _
      Category("Engine"), _
      DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), _
      Description("Component that will do the actual conversion from an Excel file to HTML. Most of the export settings should be changed in this component.")> _
    Public ReadOnly Property HtmlExport() As FlexCelAspExport
        Get
            Return GetProperty("HtmlExport")
        End Get
    End Property

    ''' <summary>
    ''' Like every option below, the value is stored and read under a string key equal to the
    ''' property name. The getter, setter, ShouldSerialize and Reset members all address the same
    ''' stored entry, so those four strings must stay identical.
    ''' </summary>
    <Browsable(True), _
    Category("Behavior"), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), _
    [ReadOnly](False), _
    Description("Defines how many sheets will be exported.")> _
    Public Property SheetExport() As THtmlSheetExport
        Get
            Return GetProperty("SheetExport")
        End Get
        Set(value As THtmlSheetExport)
            SetProperty("SheetExport", value)
        End Set
    End Property
    ''' <summary>
    ''' The component designer finds this by the ShouldSerialize-plus-property-name convention and
    ''' uses it to decide whether SheetExport is written to designer code. EditorBrowsable Never
    ''' hides it from code completion.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function ShouldSerializeSheetExport() As Boolean
        Return ShouldSerialize("SheetExport")
    End Function
    ''' <summary>
    ''' The designer finds this by the Reset-plus-property-name convention and uses it when the
    ''' property grid resets SheetExport to its default.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ResetSheetExport()
        Reset("SheetExport")
    End Sub

    ''' <summary>
    ''' Holds the text placed between sheets when several are exported. The same ShouldSerialize and
    ''' Reset pattern follows for this option and each remaining one.
    ''' </summary>
    <Browsable(True), _
    Category("Behavior"), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), _
    [ReadOnly](False), _
    Description("Defines a separator between multiple sheets when exporting all visible sheets. You can use for example &lt;hr&gt; here to write an horizontal ruler between sheets.")> _
    Public Property SheetSeparator As String
        Get
            Return GetProperty("SheetSeparator")
        End Get
        Set(value As String)
            SetProperty("SheetSeparator", value)
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function ShouldSerializeSheetSeparator() As Boolean
        Return ShouldSerialize("SheetSeparator")
    End Function
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ResetSheetSeparator()
        Reset("SheetSeparator")
    End Sub


    ''' <summary>
    ''' The pre-render handler assigns the fixed folder Resources/Generated directly to the hosted
    ''' viewer's RelativeImagePath on every render.
    ''' </summary>
    <Browsable(True), _
    Category("Images"), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), _
    [ReadOnly](False), _
      Description("Path where the images will be stored, relative to the path where the page is in. Try to use a different folder for the images, so it is easier to delete them later.")> _
    Public Property RelativeImagePath As String
        Get
            Return GetProperty("RelativeImagePath")
        End Get
        Set(value As String)
            SetProperty("RelativeImagePath", value)
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function ShouldSerializeRelativeImagePath() As Boolean
        Return ShouldSerialize("RelativeImagePath")
    End Function
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ResetRelativeImagePath()
        Reset("RelativeImagePath")
    End Sub

    <Browsable(True), _
        Category("Images"), _
        DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), _
        [ReadOnly](False), _
        Description("How the images will be served to the browser. See the PDF documentation on creating HTML files for more information.")> _
    Public Property ImageExportMode() As TImageExportMode
        Get
            Return GetProperty("ImageExportMode")
        End Get
        Set(value As TImageExportMode)
            SetProperty("ImageExportMode", value)
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function ShouldSerializeImageExportMode() As Boolean
        Return ShouldSerialize("ImageExportMode")
    End Function
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ResetImageExportMode()
        Reset("ImageExportMode")
    End Sub


    <Browsable(True), _
        Category("Images"), _
        DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), _
        [ReadOnly](False), _
        Description("Time in minutes that temporary images will live in the server before being deleted. Set it to 0 or a negative value to not delete any temporary image.")> _
    Public Property ImageTimeout() As Integer
        Get
            Return GetProperty("ImageTimeout")
        End Get
        Set(value As Integer)
            SetProperty("ImageTimeout", value)
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function ShouldSerializeImageTimeout() As Boolean
        Return ShouldSerialize("ImageTimeout")
    End Function
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ResetImageTimeout()
        Reset("ImageTimeout")
    End Sub

    <Browsable(True), _
      Category("Images"), _
      DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), _
      [ReadOnly](False), _
      Description("Maximum number of temporary images in the images folder.")> _
    Public Property MaxTemporaryImages() As Integer
        Get
            Return GetProperty("MaxTemporaryImages")
        End Get
        Set(value As Integer)
            SetProperty("MaxTemporaryImages", value)
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function ShouldSerializeMaxTemporaryImages() As Boolean
        Return ShouldSerialize("MaxTemporaryImages")
    End Function
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ResetMaxTemporaryImages()
        Reset("MaxTemporaryImages")
    End Sub


    <Browsable(True), _
    Category("Images"), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), _
    [ReadOnly](False), _
    Description("Name for the ImageHandler used to return images when ImageExportMode is not TImageExportMode.TemporaryFiles")> _
    Public Property ImageHandlerName As String
        Get
            Return GetProperty("ImageHandlerName")
        End Get
        Set(value As String)
            SetProperty("ImageHandlerName", value)
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function ShouldSerializeImageHandlerName() As Boolean
        Return ShouldSerialize("ImageHandlerName")
    End Function
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ResetImageHandlerName()
        Reset("ImageHandlerName")
    End Sub

    <Browsable(True), _
      Category("Images"), _
      DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), _
      [ReadOnly](False), _
      Description("Name for the parameter used to return the image in the URL. This parameter will appear in the url as: http://server/.../flexcelviewer.ashx?IMAGEPARAMETERNAME=Imagename")> _
    Public Property ImageParameterName As String
        Get
            Return GetProperty("ImageParameterName")
        End Get
        Set(value As String)
            SetProperty("ImageParameterName", value)
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function ShouldSerializeImageParameterName() As Boolean
        Return ShouldSerialize("ImageParameterName")
    End Function
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ResetImageParameterName()
        Reset("ImageParameterName")
    End Sub

    ''' <summary>
    ''' Releases the components container only when disposing is True and the container exists, then
    ''' always calls the base Dispose.
    ''' </summary>
    Protected Overrides Sub Dispose(disposing As Boolean)
        If (disposing And components IsNot Nothing) Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' A custom event backed by the base class's named handler store instead of a delegate field.
    ''' Handlers live under the key ImageLink, so the add, remove and raise blocks must all use that
    ''' same key.
    ''' </summary>
    <Category("Images"), _
      Browsable(True), _
      Description("Use this event to customize the links in the HTML file when using TImageExportMode.CustomStorage.")> _
    Public Custom Event ImageLink As ImageLinkEventHandler
        AddHandler(value As ImageLinkEventHandler)
            AddEventHandler("ImageLink", value)
        End AddHandler
        RemoveHandler(value As ImageLinkEventHandler)
            RemoveEventHandler("ImageLink", value)
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As ImageLinkEventArgs)
            ' When Events has no ImageLink entry, raising does nothing. Otherwise each stored
            ' delegate is invoked late-bound through DynamicInvoke, in enumeration order. An
            ' exception thrown by a handler surfaces wrapped in a TargetInvocationException and
            ' stops the remaining handlers.
            If Events("ImageLink") IsNot Nothing Then
                For Each handler As System.Delegate In Events("ImageLink")
                    handler.DynamicInvoke(sender, e)
                Next
            End If
        End RaiseEvent
    End Event

    ''' <summary>
    ''' Follows the same named-store pattern as ImageLink, under the key SaveImage. Raising invokes
    ''' each stored handler through DynamicInvoke, with the same exception wrapping.
    ''' </summary>
    <Category("Images"), _
    Browsable(True), _
    Description("Use this event to save the images into other place.")> _
    Public Custom Event SaveImage As SaveImageEventHandler
        AddHandler(value As SaveImageEventHandler)
            AddEventHandler("SaveImage", value)
        End AddHandler
        RemoveHandler(value As SaveImageEventHandler)
            RemoveEventHandler("SaveImage", value)
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As SaveImageEventArgs)
            If Events("SaveImage") IsNot Nothing Then
                For Each handler As System.Delegate In Events("SaveImage")
                    handler.DynamicInvoke(sender, e)
                Next
            End If
        End RaiseEvent
    End Event

    ''' <summary>
    ''' Runs before each render of the hosted viewer, so the viewer exports whatever workbook _xls
    ''' holds at that moment.
    ''' </summary>
    Private Sub FlexCelViewer_HostedControlPreRender(sender As Object, e As AspControlEventArgs) Handles MyBase.HostedControlPreRender
        ' The exporter is cast to FlexCelHtmlExport to assign Workbook, and CType throws
        ' InvalidCastException if HtmlExport holds another type. For example, loading a new
        ' XlsFile into _xls and refreshing hands that file to the exporter here on the next
        ' render.
        CType(HostedFlexCelAspViewer.HtmlExport, FlexCelHtmlExport).Workbook = _xls
        ' Assigns a fixed image folder, relative to the page, on every pre-render, whatever the
        ' RelativeImagePath property above holds.
        Me.HostedFlexCelAspViewer.RelativeImagePath = "Resources/Generated"
    End Sub

End Class
