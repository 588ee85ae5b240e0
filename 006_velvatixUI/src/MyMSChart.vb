' Wraps the ASP.NET Chart control as a WebGUI control and exposes its settings, collections,
' methods and events as members of this class. Properties hold no values themselves. Each getter,
' setter, ShouldSerialize and Reset passes a fixed string key to the inherited GetProperty,
' SetProperty, ShouldSerialize or Reset, so the key decides which stored value is used, not the
' property name. Methods go straight to the hosted Chart through HostedChart and return its
' results unchanged. Events store and look up handlers by string key through inherited helpers,
' and InitControlCode builds the markup that declares the chart element.
Imports System.Web.UI.DataVisualization.Charting
Imports System.Web.UI.DataVisualization
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms.Hosts
Imports System.IO
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Gizmox.WebGUI.Forms

''' <summary>
''' ToolboxItem(True) puts the control in the designer toolbox. Its only state is the components
''' container. Every value a caller sets goes to the inherited SetProperty under a string key, and
''' every action is forwarded to the Chart returned by HostedChart.
''' </summary>
<ToolboxItem(True)>
Public Class MyMSChart
  Inherits AspControlBoxBase

#Region " Component Designer generated code "

  ''' <summary>
  ''' Stays Nothing until InitializeComponent assigns a new Container. Dispose(Boolean) checks for
  ''' Nothing before disposing it, so both states are handled.
  ''' </summary>
  Private components As System.ComponentModel.IContainer = Nothing

  ''' <summary>
  ''' The body is empty and nothing here calls InitializeComponent, so components keeps its Nothing
  ''' value after construction.
  ''' </summary>
  Public Sub New()

  End Sub

  Private Sub InitializeComponent()
    components = New System.ComponentModel.Container()
  End Sub

#End Region


  ''' <summary>
  ''' Tells the base which ASP.NET type to host. HostedChart converts HostedControl back to
  ''' Charting.Chart, so this type must stay compatible with that conversion, or every forwarding
  ''' method fails when it reaches HostedChart.
  ''' </summary>
  Protected Overrides ReadOnly Property HostedControlType() As System.Type
    Get
      Return GetType(System.Web.UI.DataVisualization.Charting.Chart)
    End Get
  End Property

  ''' <summary>
  ''' Gives the forwarding methods a typed view of the hosted object. The conversion happens on
  ''' return. An object that is not a Chart raises InvalidCastException here, while a Nothing value
  ''' passes through and fails later at the caller's member access.
  ''' </summary>
  Protected ReadOnly Property HostedChart() As Charting.Chart
    Get
      ' No Chart is cached in a field, so each forwarding call converts and uses whatever
      ' HostedControl holds at that moment.
      Return Me.HostedControl
    End Get
  End Property

  ''' <summary>
  ''' Read-only and hidden from both the property grid and designer code, so it needs no
  ''' ShouldSerialize or Reset companion. The value is whatever GetProperty yields for the key, and
  ''' it must convert to String.
  ''' </summary>
  <Browsable(False), Description(""), Category("Misc"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property CurrentImageLocation() As String
    Get
      Return GetProperty("CurrentImageLocation")
    End Get
  End Property


  ''' <summary>
  ''' This is the shape of the settable properties that follow. The getter, the setter and the
  ''' ShouldSerialize and Reset methods below all pass the same literal key. Renaming the property
  ''' leaves the key alone, but editing one of the four strings without the others splits them
  ''' across different keys.
  ''' </summary>
  <Browsable(True), Category("ViewState"), [ReadOnly](False), Description("Gets or sets a value indicating whether the control persists its view state."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property EnableViewState() As Boolean
    Get
      ' If GetProperty hands back an Object, VB converts a Nothing to False on return, while a
      ' value that cannot become a Boolean throws InvalidCastException.
      Return GetProperty("EnableViewState")
    End Get
    Set(ByVal value As Boolean)
      SetProperty("EnableViewState", value)
    End Set
  End Property

  ''' <summary>
  ''' Follows the ShouldSerialize&lt;Property&gt; naming the component model finds by reflection, so
  ''' the designer asks this method whether to write EnableViewState into generated code.
  ''' EditorBrowsable(Never) keeps it out of IntelliSense.
  ''' </summary>
  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeEnableViewState() As Boolean
    ' The answer is whatever the inherited ShouldSerialize decides for the key; this class adds no
    ' default-value comparison of its own.
    Return ShouldSerialize("EnableViewState")
  End Function

  ''' <summary>
  ''' Pairs with the method above under the Reset&lt;Property&gt; convention. The designer's reset
  ''' command calls it, and it hands the same key to the inherited Reset.
  ''' </summary>
  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetEnableViewState()
    Reset("EnableViewState")
  End Sub

  ''' <summary>
  ''' Typed as the SerializationContents flags enumeration, so a combination of flags travels
  ''' through SetProperty as one value.
  ''' </summary>
  <Browsable(True), Category("ViewState"), [ReadOnly](False), Description("Chart content saved in the view state."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property ViewStateContent() As Charting.SerializationContents
    Get
      Return GetProperty("ViewStateContent")
    End Get
    Set(ByVal value As Charting.SerializationContents)
      SetProperty("ViewStateContent", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeViewStateContent() As Boolean
    Return ShouldSerialize("ViewStateContent")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetViewStateContent()
    Reset("ViewStateContent")
  End Sub

  ''' <summary>
  ''' Browsable but marked Hidden, so it can be edited in the property grid, yet the designer writes
  ''' no code for it and a design-time value is not kept in generated code.
  ''' </summary>
  <Browsable(True), Category("ViewState"), [ReadOnly](False), Description("User defined control state data in XML format."), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public Property ViewStateData() As String
    Get
      Return GetProperty("ViewStateData")
    End Get
    Set(ByVal value As String)
      ' The string is forwarded as given. An empty string or Nothing is not normalised, and
      ' nothing here parses or validates the XML.
      SetProperty("ViewStateData", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeViewStateData() As Boolean
    Return ShouldSerialize("ViewStateData")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetViewStateData()
    Reset("ViewStateData")
  End Sub


  <Browsable(True), [ReadOnly](False), Category("Misc"), Description("Gets or sets a flag indicating that non-critical chart exceptions will be suppressed."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property SuppressExceptions() As Boolean
    Get
      Return GetProperty("SuppressExceptions")
    End Get
    Set(ByVal value As Boolean)
      SetProperty("SuppressExceptions", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeSuppressExceptions() As Boolean
    Return ShouldSerialize("SuppressExceptions")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetSuppressExceptions()
    Reset("SuppressExceptions")
  End Sub


  ''' <summary>
  ''' Exposes a collection rather than a settable value. Callers change chart images by adding to or
  ''' removing from the returned collection. There is no setter, ShouldSerialize or Reset for it.
  ''' </summary>
  <Browsable(False), Category("Chart"), Description("Chart named images collection."), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Images() As Charting.NamedImagesCollection
    Get
      Return GetProperty("Images")
    End Get
  End Property

  ''' <summary>
  ''' Reads key Font, not wrpFont; only the key decides what GetProperty returns. Being read-only,
  ''' font changes go through the returned FontInfo object.
  ''' </summary>
  <Browsable(False), Category("Appearance"), Description("The font used for text within the control."), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property wrpFont() As WebControls.FontInfo
    Get
      Return GetProperty("Font")
    End Get
  End Property

  <Browsable(True), Category("Image"), [ReadOnly](False), Description("Chart rendering type. Image tag, input tag, binary data streaming and image map are the options."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property RenderType() As Charting.RenderType
    Get
      Return GetProperty("RenderType")
    End Get
    Set(ByVal value As Charting.RenderType)
      SetProperty("RenderType", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeRenderType() As Boolean
    Return ShouldSerialize("RenderType")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetRenderType()
    Reset("RenderType")
  End Sub

  <Browsable(True), Category("Image"), [ReadOnly](False), Description("Chart image URL. Location where chart image is saved, when image tag is used for rendering."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property ImageLocation() As String
    Get
      Return GetProperty("ImageLocation")
    End Get
    Set(ByVal value As String)
      SetProperty("ImageLocation", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeImageLocation() As Boolean
    Return ShouldSerialize("ImageLocation")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetImageLocation()
    Reset("ImageLocation")
  End Sub

  ''' <summary>
  ''' Uses the WebGUI Forms RightToLeft enumeration rather than a chart type and stores it under key
  ''' RightToLeft. The two companion methods below share that key even though their names differ
  ''' from the property name.
  ''' </summary>
  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description(""), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property wrpRightToLeft() As Gizmox.WebGUI.Forms.RightToLeft
    Get
      Return GetProperty("RightToLeft")
    End Get
    Set(ByVal value As Gizmox.WebGUI.Forms.RightToLeft)
      SetProperty("RightToLeft", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeRightToLeft() As Boolean
    Return ShouldSerialize("RightToLeft")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub wprResetRightToLeft()
    Reset("RightToLeft")
  End Sub

  ''' <summary>
  ''' A read-only collection marked Visible for designer serialization, so series are added through
  ''' the returned collection rather than by assigning a new one.
  ''' </summary>
  <Browsable(False), Category("Chart"), Description("Chart series."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public ReadOnly Property Series() As Charting.SeriesCollection
    Get
      Return GetProperty("Series")
    End Get
  End Property

  ''' <summary>
  ''' Stored under a key separate from PaletteCustomColors. No code in this class compares the two
  ''' or chooses between them.
  ''' </summary>
  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("Colors palette."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property Palette() As Charting.ChartColorPalette
    Get
      Return GetProperty("Palette")
    End Get
    Set(ByVal value As Charting.ChartColorPalette)
      SetProperty("Palette", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializePalette() As Boolean
    Return ShouldSerialize("Palette")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetPalette()
    Reset("Palette")
  End Sub

  ''' <summary>
  ''' Takes and returns a whole array. Changing elements of an array after passing it to the setter
  ''' makes no new SetProperty call, so reassign the property to store a changed array.
  ''' </summary>
  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("Sets or gets an array of custom palette colors. This property has a higher priority than the Palette property."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property PaletteCustomColors() As System.Drawing.Color()
    Get
      Return GetProperty("PaletteCustomColors")
    End Get
    Set(ByVal value As System.Drawing.Color())
      SetProperty("PaletteCustomColors", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializePaletteCustomColors() As Boolean
    Return ShouldSerialize("PaletteCustomColors")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetPaletteCustomColors()
    Reset("PaletteCustomColors")
  End Sub

  ''' <summary>
  ''' Typed as Object so any bindable source can be assigned. Marked Hidden, so a runtime data
  ''' source is never written into designer code. Binding itself is done by DataBind, DataBindTable
  ''' or DataBindCrossTable below, which work on the hosted chart.
  ''' </summary>
  <Browsable(True), Category("Data"), [ReadOnly](False), Description("The data source that is used to populate the items in the list."), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public Property DataSource() As Object
    Get
      Return GetProperty("DataSource")
    End Get
    Set(ByVal value As Object)
      ' The object goes to SetProperty as given; this class neither copies nor validates it.
      SetProperty("DataSource", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeDataSource() As Boolean
    Return ShouldSerialize("DataSource")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetDataSource()
    Reset("DataSource")
  End Sub

  <Browsable(False), Category("Misc"), Description("Control build number."), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property BuildNumber() As String
    Get
      Return GetProperty("BuildNumber")
    End Get
  End Property


  ''' <summary>
  ''' Only returns the serializer. SaveXml and LoadTemplate below call the hosted chart directly and
  ''' do not go through this property.
  ''' </summary>
  <Browsable(False), Category("Serializer"), Description("Chart serializer object."), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Serializer() As Charting.ChartSerializer
    Get
      Return GetProperty("Serializer")
    End Get
  End Property

  <Browsable(True), Category("Image"), [ReadOnly](False), Description("Image type (JPEG, BMP, PNG)."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property ImageType() As Charting.ChartImageType
    Get
      Return GetProperty("ImageType")
    End Get
    Set(ByVal value As Charting.ChartImageType)
      SetProperty("ImageType", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeImageType() As Boolean
    Return ShouldSerialize("ImageType")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetImageType()
    Reset("ImageType")
  End Sub

  ''' <summary>
  ''' No range check happens here, so callers must keep the value within 0 to 100 themselves; any
  ''' Integer reaches SetProperty unchanged.
  ''' </summary>
  <Browsable(True), Category("Image"), [ReadOnly](False), Description("JPEG image compression value (0-100%). "), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property Compression() As Integer
    Get
      Return GetProperty("Compression")
    End Get
    Set(ByVal value As Integer)
      SetProperty("Compression", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeCompression() As Boolean
    Return ShouldSerialize("Compression")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetCompression()
    Reset("Compression")
  End Sub

  <Browsable(True), Category("Map"), [ReadOnly](False), Description("Determines if the map area attributes to be encoded to eliminate browser script execution."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property IsMapAreaAttributesEncoded() As Boolean
    Get
      Return GetProperty("IsMapAreaAttributesEncoded")
    End Get
    Set(ByVal value As Boolean)
      SetProperty("IsMapAreaAttributesEncoded", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeIsMapAreaAttributesEncoded() As Boolean
    Return ShouldSerialize("IsMapAreaAttributesEncoded")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetIsMapAreaAttributesEncoded()
    Reset("IsMapAreaAttributesEncoded")
  End Sub

  <Browsable(True), Category("Map"), [ReadOnly](False), Description("Indicates that chart image map is enabled."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property IsMapEnabled() As Boolean
    Get
      Return GetProperty("IsMapEnabled")
    End Get
    Set(ByVal value As Boolean)
      SetProperty("IsMapEnabled", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeIsMapEnabled() As Boolean
    Return ShouldSerialize("IsMapEnabled")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetIsMapEnabled()
    Reset("IsMapEnabled")
  End Sub

  ''' <summary>
  ''' Read-only like the other collection properties, so map areas are edited through the returned
  ''' collection. Its key is independent of the IsMapEnabled flag above.
  ''' </summary>
  <Browsable(False), Category("Map"), Description("Chart map areas collection."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public ReadOnly Property MapAreas() As Charting.MapAreasCollection
    Get
      Return GetProperty("MapAreas")
    End Get
  End Property

  ''' <summary>
  ''' AntiAliasing, TextAntiAliasingQuality and IsSoftShadows use three separate keys and none reads
  ''' another, so setting AntiAliasing leaves the stored text quality and shadow flag as they were.
  ''' </summary>
  <Browsable(True), Category("Image"), [ReadOnly](False), Description("Specifies whether smoothing (anti-aliasing) is applied while drawing chart."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property AntiAliasing() As Charting.AntiAliasingStyles
    Get
      Return GetProperty("AntiAliasing")
    End Get
    Set(ByVal value As Charting.AntiAliasingStyles)
      SetProperty("AntiAliasing", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeAntiAliasing() As Boolean
    Return ShouldSerialize("AntiAliasing")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetAntiAliasing()
    Reset("AntiAliasing")
  End Sub

  <Browsable(True), Category("Image"), [ReadOnly](False), Description("Sets or gets quality of text anti-aliasing."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property TextAntiAliasingQuality() As Charting.TextAntiAliasingQuality
    Get
      Return GetProperty("TextAntiAliasingQuality")
    End Get
    Set(ByVal value As Charting.TextAntiAliasingQuality)
      SetProperty("TextAntiAliasingQuality", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeTextAntiAliasingQuality() As Boolean
    Return ShouldSerialize("TextAntiAliasingQuality")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetTextAntiAliasingQuality()
    Reset("TextAntiAliasingQuality")
  End Sub

  <Browsable(True), Category("Image"), [ReadOnly](False), Description("Specifies whether smoothing is applied while drawing shadows."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property IsSoftShadows() As Boolean
    Get
      Return GetProperty("IsSoftShadows")
    End Get
    Set(ByVal value As Boolean)
      SetProperty("IsSoftShadows", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeIsSoftShadows() As Boolean
    Return ShouldSerialize("IsSoftShadows")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetIsSoftShadows()
    Reset("IsSoftShadows")
  End Sub

  ''' <summary>
  ''' Like Series, chart areas are changed through the returned collection; there is no setter to
  ''' replace it.
  ''' </summary>
  <Browsable(False), Category("Chart"), Description("Chart areas."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public ReadOnly Property ChartAreas() As Charting.ChartAreaCollection
    Get
      Return GetProperty("ChartAreas")
    End Get
  End Property

  ''' <summary>
  ''' Stores under key BackColor although the property is named wrpBackColor, and its two companions
  ''' carry yet other names. Sharing the key is what keeps all three on one value.
  ''' </summary>
  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("Color of the background of the control."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property wrpBackColor() As System.Drawing.Color
    Get
      Return GetProperty("BackColor")
    End Get
    Set(ByVal value As System.Drawing.Color)
      SetProperty("BackColor", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function wrpShouldSerializeBackColor() As Boolean
    Return ShouldSerialize("BackColor")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub velvatixResetBackColor()
    Reset("BackColor")
  End Sub

  ''' <summary>
  ''' Hidden from the property grid yet marked Visible for designer serialization. The two
  ''' attributes act independently, and the value lives under key ForeColor.
  ''' </summary>
  <Browsable(False), Category("Appearance"), [ReadOnly](False), Description("Color of the text within the control."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property wrpForeColor() As System.Drawing.Color
    Get
      Return GetProperty("ForeColor")
    End Get
    Set(ByVal value As System.Drawing.Color)
      SetProperty("ForeColor", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function wrpShouldSerializeForeColor() As Boolean
    Return ShouldSerialize("ForeColor")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub velvatixResetForeColor()
    Reset("ForeColor")
  End Sub

  ''' <summary>
  ''' WebControls.Unit carries both a number and a unit type, so 400 pixels and 400 percent are
  ''' distinct values. The key is Width.
  ''' </summary>
  <Browsable(True), Category("Image"), [ReadOnly](False), Description("Chart width."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property wrpWidth() As WebControls.Unit
    Get
      Return GetProperty("Width")
    End Get
    Set(ByVal value As WebControls.Unit)
      SetProperty("Width", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeWidth() As Boolean
    Return ShouldSerialize("Width")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetWidth()
    Reset("Width")
  End Sub

  ''' <summary>
  ''' Legends, Titles and Annotations follow the same rule as Series and ChartAreas: read-only and
  ''' designer-Visible, with content changed through the returned collection.
  ''' </summary>
  <Browsable(False), Category("Chart"), Description("Chart legends."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public ReadOnly Property Legends() As Charting.LegendCollection
    Get
      Return GetProperty("Legends")
    End Get
  End Property

  <Browsable(False), Category("Chart"), Description("Chart titles."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public ReadOnly Property Titles() As Charting.TitleCollection
    Get
      Return GetProperty("Titles")
    End Get
  End Property

  <Browsable(False), Category("Chart"), Description("Chart annotation collection."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public ReadOnly Property Annotations() As Charting.AnnotationCollection
    Get
      Return GetProperty("Annotations")
    End Get
  End Property

  ''' <summary>
  ''' Returns a helper object rather than a setting. Marked Hidden, so it is never persisted.
  ''' </summary>
  <Browsable(False), Category("Data"), Description("Series data manipulator."), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property DataManipulator() As Charting.DataManipulator
    Get
      Return GetProperty("DataManipulator")
    End Get
  End Property

  ''' <summary>
  ''' Same Unit handling as wrpWidth, under key Height.
  ''' </summary>
  <Browsable(True), Category("Image"), [ReadOnly](False), Description("Chart height."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property wrpHeight() As WebControls.Unit
    Get
      Return GetProperty("Height")
    End Get
    Set(ByVal value As WebControls.Unit)
      SetProperty("Height", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeHeight() As Boolean
    Return ShouldSerialize("Height")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetHeight()
    Reset("Height")
  End Sub

  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("Gets or sets background hatch style."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property BackHatchStyle() As Charting.ChartHatchStyle
    Get
      Return GetProperty("BackHatchStyle")
    End Get
    Set(ByVal value As Charting.ChartHatchStyle)
      SetProperty("BackHatchStyle", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeBackHatchStyle() As Boolean
    Return ShouldSerialize("BackHatchStyle")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetBackHatchStyle()
    Reset("BackHatchStyle")
  End Sub

  ''' <summary>
  ''' The path or URL is stored as given; nothing here checks that it exists or resolves.
  ''' </summary>
  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("Gets or sets background image path or image URL."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property BackImage() As String
    Get
      Return GetProperty("BackImage")
    End Get
    Set(ByVal value As String)
      SetProperty("BackImage", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeBackImage() As Boolean
    Return ShouldSerialize("BackImage")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetBackImage()
    Reset("BackImage")
  End Sub

  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description(""), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property BackImageWrapMode() As Charting.ChartImageWrapMode
    Get
      Return GetProperty("BackImageWrapMode")
    End Get
    Set(ByVal value As Charting.ChartImageWrapMode)
      SetProperty("BackImageWrapMode", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeBackImageWrapMode() As Boolean
    Return ShouldSerialize("BackImageWrapMode")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetBackImageWrapMode()
    Reset("BackImageWrapMode")
  End Sub

  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("Gets or sets a color drawn as transparent when drawing an image."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property BackImageTransparentColor() As System.Drawing.Color
    Get
      Return GetProperty("BackImageTransparentColor")
    End Get
    Set(ByVal value As System.Drawing.Color)
      SetProperty("BackImageTransparentColor", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeBackImageTransparentColor() As Boolean
    Return ShouldSerialize("BackImageTransparentColor")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetBackImageTransparentColor()
    Reset("BackImageTransparentColor")
  End Sub

  ''' <summary>
  ''' Stored whatever BackImageWrapMode holds; nothing here checks that the two settings go
  ''' together.
  ''' </summary>
  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("Sets or gets background image alignment used by Unscaled wrapping mode."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property BackImageAlignment() As Charting.ChartImageAlignmentStyle
    Get
      Return GetProperty("BackImageAlignment")
    End Get
    Set(ByVal value As Charting.ChartImageAlignmentStyle)
      SetProperty("BackImageAlignment", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeBackImageAlignment() As Boolean
    Return ShouldSerialize("BackImageAlignment")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetBackImageAlignment()
    Reset("BackImageAlignment")
  End Sub

  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("Gets or sets background gradient style."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property BackGradientStyle() As Charting.GradientStyle
    Get
      Return GetProperty("BackGradientStyle")
    End Get
    Set(ByVal value As Charting.GradientStyle)
      SetProperty("BackGradientStyle", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeBackGradientStyle() As Boolean
    Return ShouldSerialize("BackGradientStyle")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetBackGradientStyle()
    Reset("BackGradientStyle")
  End Sub

  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("Gets or sets secondary background color used for a gradient and hatching."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property BackSecondaryColor() As System.Drawing.Color
    Get
      Return GetProperty("BackSecondaryColor")
    End Get
    Set(ByVal value As System.Drawing.Color)
      SetProperty("BackSecondaryColor", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeBackSecondaryColor() As Boolean
    Return ShouldSerialize("BackSecondaryColor")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetBackSecondaryColor()
    Reset("BackSecondaryColor")
  End Sub

  ''' <summary>
  ''' wrpBorderColor, wrpBorderWidth and wrpBorderStyle use keys BorderColor, BorderWidth and
  ''' BorderStyle. These are distinct from the Borderline keys further down, so setting one group
  ''' leaves the other untouched.
  ''' </summary>
  <Browsable(False), Category("Appearance"), [ReadOnly](False), Description("Color of the border around the control."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property wrpBorderColor() As System.Drawing.Color
    Get
      Return GetProperty("BorderColor")
    End Get
    Set(ByVal value As System.Drawing.Color)
      SetProperty("BorderColor", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function wrpShouldSerializeBorderColor() As Boolean
    Return ShouldSerialize("BorderColor")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub wrResetBorderColor()
    Reset("BorderColor")
  End Sub

  <Browsable(False), Category("Appearance"), [ReadOnly](False), Description("Width of the border around the control."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property wrpBorderWidth() As WebControls.Unit
    Get
      Return GetProperty("BorderWidth")
    End Get
    Set(ByVal value As WebControls.Unit)
      SetProperty("BorderWidth", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeBorderWidth() As Boolean
    Return ShouldSerialize("BorderWidth")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub wrResetBorderWidth()
    Reset("BorderWidth")
  End Sub

  <Browsable(False), Category("Appearance"), [ReadOnly](False), Description("Style of the border around the control."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property wrpBorderStyle() As WebControls.BorderStyle
    Get
      Return GetProperty("BorderStyle")
    End Get
    Set(ByVal value As WebControls.BorderStyle)
      SetProperty("BorderStyle", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function wrpShouldSerializeBorderStyle() As Boolean
    Return ShouldSerialize("BorderStyle")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub wrResetBorderStyle()
    Reset("BorderStyle")
  End Sub

  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("Gets or sets border color."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property BorderlineColor() As System.Drawing.Color
    Get
      Return GetProperty("BorderlineColor")
    End Get
    Set(ByVal value As System.Drawing.Color)
      SetProperty("BorderlineColor", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeBorderlineColor() As Boolean
    Return ShouldSerialize("BorderlineColor")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetBorderlineColor()
    Reset("BorderlineColor")
  End Sub

  ''' <summary>
  ''' An Integer, unlike wrpBorderWidth, which takes a Unit. The two are separate keys and are never
  ''' converted into each other.
  ''' </summary>
  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("Chart border width"), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property BorderlineWidth() As Integer
    Get
      Return GetProperty("BorderlineWidth")
    End Get
    Set(ByVal value As Integer)
      SetProperty("BorderlineWidth", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeBorderlineWidth() As Boolean
    Return ShouldSerialize("BorderlineWidth")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetBorderlineWidth()
    Reset("BorderlineWidth")
  End Sub

  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("Gets or sets border style."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property BorderlineDashStyle() As Charting.ChartDashStyle
    Get
      Return GetProperty("BorderlineDashStyle")
    End Get
    Set(ByVal value As Charting.ChartDashStyle)
      SetProperty("BorderlineDashStyle", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeBorderlineDashStyle() As Boolean
    Return ShouldSerialize("BorderlineDashStyle")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetBorderlineDashStyle()
    Reset("BorderlineDashStyle")
  End Sub

  ''' <summary>
  ''' The only property here marked Content, so the designer writes out the members of the
  ''' BorderSkin object rather than a replacement object. Unlike the collections, it also has a
  ''' setter.
  ''' </summary>
  <Browsable(False), Category("Appearance"), [ReadOnly](False), Description("Chart border skin style."), DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
  Public Property BorderSkin() As Charting.BorderSkin
    Get
      ' Assigning replaces the whole BorderSkin object under the key, not only some of its
      ' members.
      Return GetProperty("BorderSkin")
    End Get
    Set(ByVal value As Charting.BorderSkin)
      SetProperty("BorderSkin", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeBorderSkin() As Boolean
    Return ShouldSerialize("BorderSkin")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetBorderSkin()
    Reset("BorderSkin")
  End Sub

  <Browsable(True), Category("Appearance"), [ReadOnly](False), Description("The alternate text displayed when the chart image cannot be shown."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property AlternateText() As String
    Get
      Return GetProperty("AlternateText")
    End Get
    Set(ByVal value As String)
      SetProperty("AlternateText", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeAlternateText() As Boolean
    Return ShouldSerialize("AlternateText")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetAlternateText()
    Reset("AlternateText")
  End Sub

  <Browsable(True), Category("Accessibility"), [ReadOnly](False), Description("The URL containing a more detailed description of the chart image."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property DescriptionUrl() As String
    Get
      Return GetProperty("DescriptionUrl")
    End Get
    Set(ByVal value As String)
      SetProperty("DescriptionUrl", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeDescriptionUrl() As Boolean
    Return ShouldSerialize("DescriptionUrl")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetDescriptionUrl()
    Reset("DescriptionUrl")
  End Sub

  ''' <summary>
  ''' Stored separately from ImageLocation and RenderType; this class enforces no particular
  ''' combination of the three.
  ''' </summary>
  <Browsable(True), Category("Image"), [ReadOnly](False), Description("Chart image storage mode. "), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property ImageStorageMode() As Charting.ImageStorageMode
    Get
      Return GetProperty("ImageStorageMode")
    End Get
    Set(ByVal value As Charting.ImageStorageMode)
      SetProperty("ImageStorageMode", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeImageStorageMode() As Boolean
    Return ShouldSerialize("ImageStorageMode")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetImageStorageMode()
    Reset("ImageStorageMode")
  End Sub

  ''' <summary>
  ''' Forwarded as a plain string. Pairs with DataSource, which it names a table or view within, but
  ''' nothing here checks that the name exists in the source.
  ''' </summary>
  <Browsable(True), Category("Data"), [ReadOnly](False), Description("The table or view used for binding against."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property DataMember() As String
    Get
      Return GetProperty("DataMember")
    End Get
    Set(ByVal value As String)
      SetProperty("DataMember", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeDataMember() As Boolean
    Return ShouldSerialize("DataMember")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetDataMember()
    Reset("DataMember")
  End Sub

  ''' <summary>
  ''' Another plain string. Nothing here stops both DataSource and DataSourceID from being set at
  ''' once.
  ''' </summary>
  <Browsable(True), Category("Data"), [ReadOnly](False), Description("The control ID of an IDataSource that will be used as the data source."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
  Public Property DataSourceID() As String
    Get
      Return GetProperty("DataSourceID")
    End Get
    Set(ByVal value As String)
      SetProperty("DataSourceID", value)
    End Set
  End Property

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Function ShouldSerializeDataSourceID() As Boolean
    Return ShouldSerialize("DataSourceID")
  End Function

  <EditorBrowsable(EditorBrowsableState.Never)> _
  Public Sub ResetDataSourceID()
    Reset("DataSourceID")
  End Sub

  ''' <summary>
  ''' Read-only and typed as the ASP.NET IDataSource interface from the System.Web.UI import.
  ''' Hidden, so it is never persisted.
  ''' </summary>
  <Browsable(False), Category("Misc"), Description(""), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property DataSourceObject() As IDataSource
    Get
      Return GetProperty("DataSourceObject")
    End Get
  End Property


''' <summary>
''' Disposes the components container when disposing is True and the container exists. The base then
''' runs with the same flag, so base cleanup happens whether or not disposing is True.
''' </summary>
Protected Overrides Sub Dispose(ByVal disposing As Boolean)
	' And evaluates both operands, which does no harm here because the second only tests for
	' Nothing.
	If disposing And (components IsNot Nothing) Then
	  components.Dispose()
	End If
	MyBase.Dispose(disposing)
End Sub


  ''' <summary>
  ''' The hosted chart builds the image map HTML for the given map name, and the string comes back
  ''' unchanged.
  ''' </summary>
  Public Function GetHtmlImageMap(ByVal name As String) As String
    Return HostedChart.GetHtmlImageMap(name)
  End Function

  ''' <summary>
  ''' The name goes straight to the chart as the target of the saved XML; no path handling happens
  ''' here.
  ''' </summary>
  Public Sub SaveXml(ByVal name As String)
    HostedChart.SaveXml(name)
  End Sub

  ''' <summary>
  ''' Two overloads accept a template name or a stream and forward either unchanged.
  ''' </summary>
  Public Sub LoadTemplate(ByVal name As String)
    HostedChart.LoadTemplate(name)
  End Sub

  ''' <summary>
  ''' The stream stays the caller's to open and close; this method only hands it on.
  ''' </summary>
  Public Sub LoadTemplate(ByVal stream As System.IO.Stream)
    HostedChart.LoadTemplate(stream)
  End Sub

  ''' <summary>
  ''' Forwarded as is, so palette colors are applied by the hosted chart using whatever palette it
  ''' currently holds.
  ''' </summary>
  Public Sub ApplyPaletteColors()
    HostedChart.ApplyPaletteColors()
  End Sub

  Public Sub ResetAutoValues()
    HostedChart.ResetAutoValues()
  End Sub

  ''' <summary>
  ''' Binds the hosted chart and does not call MyBase.DataBind. It does not raise DataBound itself.
  ''' </summary>
  Public Overloads Sub DataBind()
    HostedChart.DataBind()
  End Sub


  ''' <summary>
  ''' Four overloads cover every combination of an optional series name and an optional
  ''' PointSortOrder. Each passes its arguments to the matching Chart overload unchanged.
  ''' </summary>
  Public Sub AlignDataPointsByAxisLabel()
    HostedChart.AlignDataPointsByAxisLabel()
  End Sub

  Public Sub AlignDataPointsByAxisLabel(ByVal series As String)
    HostedChart.AlignDataPointsByAxisLabel(series)
  End Sub

  Public Sub AlignDataPointsByAxisLabel(ByVal series As String, ByVal sortingOrder As System.Web.UI.DataVisualization.Charting.PointSortOrder)
    HostedChart.AlignDataPointsByAxisLabel(series, sortingOrder)
  End Sub

  Public Sub AlignDataPointsByAxisLabel(ByVal sortingOrder As System.Web.UI.DataVisualization.Charting.PointSortOrder)
    HostedChart.AlignDataPointsByAxisLabel(sortingOrder)
  End Sub

  ''' <summary>
  ''' Both overloads accept any IEnumerable. This one names the field used for X values; the next
  ''' leaves X values to the chart.
  ''' </summary>
  Public Sub DataBindTable(ByVal dataSource As System.Collections.IEnumerable, ByVal xField As String)
    HostedChart.DataBindTable(dataSource, xField)
  End Sub

  Public Sub DataBindTable(ByVal dataSource As System.Collections.IEnumerable)
    HostedChart.DataBindTable(dataSource)
  End Sub

  ''' <summary>
  ''' yFields and otherFields are single strings holding field names, passed through without
  ''' splitting or checking. seriesGroupByField names the field whose values group points into
  ''' series.
  ''' </summary>
  Public Sub DataBindCrossTable(ByVal dataSource As System.Collections.IEnumerable, ByVal seriesGroupByField As String, ByVal xField As String, ByVal yFields As String, ByVal otherFields As String)
    HostedChart.DataBindCrossTable(dataSource, seriesGroupByField, xField, yFields, otherFields)
  End Sub

  ''' <summary>
  ''' Same as the overload above, plus a PointSortOrder that is forwarded unchanged.
  ''' </summary>
  Public Sub DataBindCrossTable(ByVal dataSource As System.Collections.IEnumerable, ByVal seriesGroupByField As String, ByVal xField As String, ByVal yFields As String, ByVal otherFields As String, ByVal sortingOrder As System.Web.UI.DataVisualization.Charting.PointSortOrder)
    HostedChart.DataBindCrossTable(dataSource, seriesGroupByField, xField, yFields, otherFields, sortingOrder)
  End Sub

  ''' <summary>
  ''' Queries the hosted chart, not this wrapper, for the service type and returns whatever the
  ''' chart supplies.
  ''' </summary>
  Public Function wrpGetService(ByVal serviceType As System.Type) As Object
    Return HostedChart.GetService(serviceType)
  End Function

  ''' <summary>
  ''' Disposes the hosted chart. The components container and the base are then released by
  ''' Dispose(Boolean), which this overload calls.
  ''' </summary>
  Public Overloads Sub Dispose()
    ' Runs before Dispose(True), so the chart is released before the components container and the
    ' base cleanup.
    HostedChart.Dispose()
    Dispose(True)
    ' Disposal is complete at this point, so the runtime is told it need not run a finalizer for
    ' this object.
    GC.SuppressFinalize(Me)
  End Sub

  ''' <summary>
  ''' Assigning to the function name sets the return value; it is not a recursive call. x and y are
  ''' passed to the chart unchanged.
  ''' </summary>
  Public Overloads Function HitTest(ByVal x As Integer, ByVal y As Integer) As System.Web.UI.DataVisualization.Charting.HitTestResult
    HitTest = HostedChart.HitTest(x, y)
  End Function

''' <summary>
''' The brackets only escape the identifier, so these overloads share the HitTest name with the
''' unbracketed one and differ only in their parameters.
''' </summary>
Public Overloads Function [HitTest](ByVal x as integer, ByVal y as integer, ByVal ignoreTransparent as Boolean) As System.Web.UI.DataVisualization.Charting.HitTestResult
		HitTest = HostedChart.HitTest(x , y , ignoreTransparent )
End Function

Public Overloads Function [HitTest](ByVal x as integer, ByVal y as integer, ByVal requestedElement as System.Web.UI.DataVisualization.Charting.ChartElementType) As System.Web.UI.DataVisualization.Charting.HitTestResult
		HitTest = HostedChart.HitTest(x , y , requestedElement )
End Function

''' <summary>
''' The only overload returning an array of results. requestedElement is itself an array of element
''' types, forwarded as given.
''' </summary>
Public Overloads Function [HitTest](ByVal x as integer, ByVal y as integer, ByVal ignoreTransparent as Boolean, ByVal requestedElement() as System.Web.UI.DataVisualization.Charting.ChartElementType) As System.Web.UI.DataVisualization.Charting.HitTestResult()
		HitTest = HostedChart.HitTest(x , y , ignoreTransparent , requestedElement )
End Function

''' <summary>
''' chartElement is typed Object so any chart element can be passed. The element type argument tells
''' the chart how to treat it, and the chart's outline for that element is returned.
''' </summary>
Public Function [GetChartElementOutline](ByVal chartElement AS Object, ByVal elementType as System.Web.UI.DataVisualization.Charting.ChartElementType) As System.Web.UI.DataVisualization.Charting.ChartElementOutline
		GetChartElementOutline = HostedChart.GetChartElementOutline(chartElement , elementType )
End Function


''' <summary>
''' Draws onto the caller's Graphics within position. The caller keeps ownership of the Graphics and
''' must dispose it.
''' </summary>
Public Sub Paint(ByVal graphics as System.Drawing.Graphics, ByVal position as System.Drawing.Rectangle)
	HostedChart.Paint(graphics , position )
End Sub

''' <summary>
''' SaveImage overloads take a file name or a stream, each with or without a ChartImageFormat, and
''' pass both unchanged to the hosted chart.
''' </summary>
Public Overloads Sub SaveImage(ByVal imageFileName as String, ByVal format as System.Web.UI.DataVisualization.Charting.ChartImageFormat)
	HostedChart.SaveImage(imageFileName , format )
End Sub

''' <summary>
''' This method does not close the caller's stream; that stays the caller's job.
''' </summary>
Public Overloads Sub SaveImage(ByVal imageStream as System.IO.Stream, ByVal format as System.Web.UI.DataVisualization.Charting.ChartImageFormat)
	HostedChart.SaveImage(imageStream , format )
End Sub

Public Overloads Sub SaveImage(ByVal imageStream as System.IO.Stream)
	HostedChart.SaveImage(imageStream )
End Sub

Public Overloads Sub SaveImage(ByVal imageFileName as String)
	HostedChart.SaveImage(imageFileName )
End Sub



  ''' <summary>
  ''' All events below share this pattern. AddHandler and RemoveHandler store and remove the
  ''' delegate under a string key through inherited helpers, and RaiseEvent reads back from Events
  ''' with the same key, so the three strings in each event must match. Shadows hides any inherited
  ''' member of the same name instead of overriding it.
  ''' </summary>
  <Category("Misc"), Description("Fires after the chart element background was drawn. This event is fired for elements like: ChartPicture, ChartArea and Legend."), Browsable(True)> _
  Public Shadows Custom Event PrePaint As EventHandler(Of Charting.ChartPaintEventArgs)
    AddHandler(ByVal value As EventHandler(Of Charting.ChartPaintEventArgs))
      AddEventHandler("PrePaint", value)
    End AddHandler
    RemoveHandler(ByVal value As EventHandler(Of Charting.ChartPaintEventArgs))
      RemoveEventHandler("PrePaint", value)
    End RemoveHandler
    RaiseEvent(ByVal sender As Object, ByVal e As Charting.ChartPaintEventArgs)
      ' When nothing is stored under the key, the raise does nothing and no handler is called.
      If Events("PrePaint") IsNot Nothing Then
        ' Each stored entry is treated as a Delegate and called in enumeration order. A handler
        ' that throws ends the loop, so later handlers do not run.
        For Each handler As System.Delegate In Events("PrePaint")
          ' DynamicInvoke binds the arguments at run time, so a handler with a mismatched
          ' signature fails here rather than at compile time. An exception thrown inside a handler
          ' arrives wrapped in TargetInvocationException.
          handler.DynamicInvoke(sender, e)
        Next
      End If
    End RaiseEvent
  End Event

  ''' <summary>
  ''' Uses the same argument type as PrePaint but its own key, so handlers added to one are never
  ''' called for the other.
  ''' </summary>
  <Category("Misc"), Description("Called when chart element is painted."), Browsable(True)> _
  Public Shadows Custom Event PostPaint As EventHandler(Of Charting.ChartPaintEventArgs)
    AddHandler(ByVal value As EventHandler(Of Charting.ChartPaintEventArgs))
      AddEventHandler("PostPaint", value)
    End AddHandler
    RemoveHandler(ByVal value As EventHandler(Of Charting.ChartPaintEventArgs))
      RemoveEventHandler("PostPaint", value)
    End RemoveHandler
    RaiseEvent(ByVal sender As Object, ByVal e As Charting.ChartPaintEventArgs)
      If Events("PostPaint") IsNot Nothing Then
        For Each handler As System.Delegate In Events("PostPaint")
          handler.DynamicInvoke(sender, e)
        Next
      End If
    End RaiseEvent
  End Event

  <Description("Fires just before the chart image map is rendered. Use this event to customize the map areas items."), Category("Misc"), Browsable(True)> _
  Public Shadows Custom Event CustomizeMapAreas As EventHandler(Of Charting.CustomizeMapAreasEventArgs)
    AddHandler(ByVal value As EventHandler(Of Charting.CustomizeMapAreasEventArgs))
      AddEventHandler("CustomizeMapAreas", value)
    End AddHandler
    RemoveHandler(ByVal value As EventHandler(Of Charting.CustomizeMapAreasEventArgs))
      RemoveEventHandler("CustomizeMapAreas", value)
    End RemoveHandler
    RaiseEvent(ByVal sender As Object, ByVal e As Charting.CustomizeMapAreasEventArgs)
      If Events("CustomizeMapAreas") IsNot Nothing Then
        For Each handler As System.Delegate In Events("CustomizeMapAreas")
          handler.DynamicInvoke(sender, e)
        Next
      End If
    End RaiseEvent
  End Event

  ''' <summary>
  ''' Declared as plain EventHandler, so the raise passes System.EventArgs and handlers receive no
  ''' chart-specific data.
  ''' </summary>
  <Browsable(True), Description("Fires just before the chart image is drawn. Use this event to customize the chart picture."), Category("Misc")> _
  Public Shadows Custom Event Customize As EventHandler
    AddHandler(ByVal value As EventHandler)
      AddEventHandler("Customize", value)
    End AddHandler
    RemoveHandler(ByVal value As EventHandler)
      RemoveEventHandler("Customize", value)
    End RemoveHandler
    RaiseEvent(ByVal sender As Object, ByVal e As System.EventArgs)
      If Events("Customize") IsNot Nothing Then
        For Each handler As System.Delegate In Events("Customize")
          handler.DynamicInvoke(sender, e)
        Next
      End If
    End RaiseEvent
  End Event

  <Browsable(True), Description("Fires just before the chart legend is drawn. Use this event to customize the chart legend items."), Category("Misc")> _
  Public Shadows Custom Event CustomizeLegend As EventHandler(Of Charting.CustomizeLegendEventArgs)
    AddHandler(ByVal value As EventHandler(Of Charting.CustomizeLegendEventArgs))
      AddEventHandler("CustomizeLegend", value)
    End AddHandler
    RemoveHandler(ByVal value As EventHandler(Of Charting.CustomizeLegendEventArgs))
      RemoveEventHandler("CustomizeLegend", value)
    End RemoveHandler
    RaiseEvent(ByVal sender As Object, ByVal e As Charting.CustomizeLegendEventArgs)
      If Events("CustomizeLegend") IsNot Nothing Then
        For Each handler As System.Delegate In Events("CustomizeLegend")
          handler.DynamicInvoke(sender, e)
        Next
      End If
    End RaiseEvent
  End Event

  ''' <summary>
  ''' Exposed as wrpClick but stored under key Click. All three blocks use Click, which keeps
  ''' adding, removing and raising on the same handlers.
  ''' </summary>
  <Browsable(True), Category("Action"), Description("")> _
  Public Shadows Custom Event wrpClick As System.Web.UI.WebControls.ImageMapEventHandler
    AddHandler(ByVal value As System.Web.UI.WebControls.ImageMapEventHandler)
      AddEventHandler("Click", value)
    End AddHandler
    RemoveHandler(ByVal value As System.Web.UI.WebControls.ImageMapEventHandler)
      RemoveEventHandler("Click", value)
    End RemoveHandler
    RaiseEvent(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.ImageMapEventArgs)
      If Events("Click") IsNot Nothing Then
        For Each handler As System.Delegate In Events("Click")
          handler.DynamicInvoke(sender, e)
        Next
      End If
    End RaiseEvent
  End Event

  ''' <summary>
  ''' Stored under key FormatNumber, and handlers receive FormatNumberEventArgs through the same
  ''' DynamicInvoke loop as the other events.
  ''' </summary>
  <Description("Fires after the chart element background was drawn. This event is fired for elements like: ChartPicture, ChartArea and Legend."), Browsable(True), Category("Misc")> _
  Public Shadows Custom Event FormatNumber As EventHandler(Of Charting.FormatNumberEventArgs)
    AddHandler(ByVal value As EventHandler(Of Charting.FormatNumberEventArgs))
      AddEventHandler("FormatNumber", value)
    End AddHandler
    RemoveHandler(ByVal value As EventHandler(Of Charting.FormatNumberEventArgs))
      RemoveEventHandler("FormatNumber", value)
    End RemoveHandler
    RaiseEvent(ByVal sender As Object, ByVal e As Charting.FormatNumberEventArgs)
      If Events("FormatNumber") IsNot Nothing Then
        For Each handler As System.Delegate In Events("FormatNumber")
          handler.DynamicInvoke(sender, e)
        Next
      End If
    End RaiseEvent
  End Event

  ''' <summary>
  ''' DataBind above forwards to the chart without raising this event, so handlers run only when the
  ''' RaiseEvent block is triggered.
  ''' </summary>
  <Description("Fires after the control has been databound."), Browsable(True), Category("Data")> _
  Public Shadows Custom Event DataBound As EventHandler
    AddHandler(ByVal value As EventHandler)
      AddEventHandler("DataBound", value)
    End AddHandler
    RemoveHandler(ByVal value As EventHandler)
      RemoveEventHandler("DataBound", value)
    End RemoveHandler
    RaiseEvent(ByVal sender As Object, ByVal e As System.EventArgs)
      If Events("DataBound") IsNot Nothing Then
        For Each handler As System.Delegate In Events("DataBound")
          handler.DynamicInvoke(sender, e)
        Next
      End If
    End RaiseEvent
  End Event

''' <summary>
''' Reports a fixed size unconditionally, whatever size values the chart keys hold.
''' </summary>
Protected Overrides ReadOnly Property IsFixedSize() As Boolean
	Get
		Return True
	End Get
End Property

''' <summary>
''' Reads always return False and the setter discards its value, so assigning True has no effect.
''' </summary>
Public Overrides Property AutoScroll() As Boolean
	Get
		Return False
	End Get
	Set(ByVal value As Boolean)
	End Set
End Property

  ''' <summary>
  ''' Builds, in order, the Control directive, then the Register directive that maps the Charting
  ''' namespace in the DataVisualization assembly to the asp tag prefix, then the asp:Chart element.
  ''' The element depends on that prefix already being registered, so the order must stay as is.
  ''' </summary>
  Public Sub InitControlCode()
    Dim strCode As String
    strCode = "<%@ Control Language=""C#""%>"
    ' The Register directive spans two lines, and the Namespace and TagPrefix on the next line
    ' complete it, so the two pieces must stay adjacent.
    strCode += Environment.NewLine + "<%@ Register Assembly=""System.Web.DataVisualization, Version=3.5.0.0, Culture=neutral, PublicKeyToken=31bf3856ad364e35"""
    strCode += Environment.NewLine + "Namespace=""System.Web.UI.DataVisualization.Charting"" TagPrefix=""asp"" %>"
    ' runat=server makes the element a server-side Chart. The id hosted_control_id is written into
    ' the markup exactly as it appears.
    strCode += Environment.NewLine + "<asp:Chart id=""hosted_control_id"" runat=""server"">"
    strCode += Environment.NewLine + "</asp:Chart>"
    ' Assigned only after the whole string is built, so ControlCode never holds a partial
    ' declaration from this method.
    ControlCode = strCode
  End Sub

End Class
