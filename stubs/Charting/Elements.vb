' Stand-in for the ASP.NET chart control's elements (System.Web.UI.DataVisualization.Charting,
' which Mono lacks): series and their points, chart areas with their axes, legends, titles, the
' collections that hold them, and the enums and event arguments the project names. Written from
' the project's callers; only what they use.
Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D

Namespace System.Web.UI.DataVisualization.Charting

#Region " Enums "
    <Flags()>
    Public Enum SerializationContents
        [Default] = 1
        Data = 2
        Appearance = 4
        All = 7
    End Enum

    Public Enum SerializationFormat
        Xml
    End Enum

    Public Enum RenderType
        ImageTag
        BinaryStreaming
        ImageMap
    End Enum

    Public Enum ImageStorageMode
        UseHttpHandler
        UseImageLocation
    End Enum

    Public Enum ChartImageType
        Png
        Jpeg
        Bmp
    End Enum

    Public Enum ChartImageFormat
        Png
        Jpeg
        Bmp
        Gif
        Tiff
    End Enum

    Public Enum ChartColorPalette
        None
        BrightPastel
    End Enum

    <Flags()>
    Public Enum AntiAliasingStyles
        None = 0
        Text = 1
        Graphics = 2
        All = 3
    End Enum

    Public Enum TextAntiAliasingQuality
        Normal
        High
        SystemDefault
    End Enum

    Public Enum ChartHatchStyle
        None
    End Enum

    Public Enum ChartImageWrapMode
        Tile
        Scaled
    End Enum

    Public Enum ChartImageAlignmentStyle
        TopLeft
        Center
    End Enum

    Public Enum GradientStyle
        None
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Solid
        Dash
        Dot
    End Enum

    Public Enum ChartElementType
        [Nothing]
        Title
        PlottingArea
        DataPoint
        Legend
        LegendItem
    End Enum

    Public Enum PointSortOrder
        Ascending
        Descending
    End Enum

    Public Enum SeriesChartType
        Column
        Bar
        Line
        Spline
        Area
        Point
        Pie
        Doughnut
    End Enum

    Public Enum Docking
        Top
        Right
        Bottom
        Left
    End Enum
#End Region

#Region " Named elements and their collections "
    ''' <summary>An element that a collection finds by its name.</summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String = String.Empty
    End Class

    Public Class ChartNamedElementCollection(Of T As {ChartNamedElement, New})
        Inherits List(Of T)

        ''' <summary>Adds a new element of that name and gives it back.</summary>
        Public Overloads Function Add(ByVal name As String) As T
            Dim element As New T With {.Name = name}
            Add(element)
            Return element
        End Function

        ''' <summary>The element of that name, or Nothing.</summary>
        Public Function FindByName(ByVal name As String) As T
            Return Find(Function(e) e.Name = name)
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                Return FindByName(name)
            End Get
        End Property
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)
    End Class

    Public Class ChartAreaCollection
        Inherits ChartNamedElementCollection(Of ChartArea)
    End Class

    Public Class LegendCollection
        Inherits ChartNamedElementCollection(Of Legend)
    End Class

    Public Class TitleCollection
        Inherits ChartNamedElementCollection(Of Title)
    End Class

    Public Class AnnotationCollection
        Inherits ChartNamedElementCollection(Of Annotation)
    End Class

    Public Class NamedImagesCollection
        Inherits ChartNamedElementCollection(Of NamedImage)
    End Class

    Public Class MapAreasCollection
        Inherits List(Of MapArea)
    End Class

    ''' <summary>A note placed over the chart; kept, not drawn.</summary>
    Public Class Annotation
        Inherits ChartNamedElement
        Public Property Text As String = String.Empty
    End Class

    Public Class NamedImage
        Inherits ChartNamedElement
        Public Property Image As Image
    End Class

    ''' <summary>A clickable region of the chart's image map.</summary>
    Public Class MapArea
        Public Property Coordinates As RectangleF
        Public Property ToolTip As String = String.Empty
        Public Property PostBackValue As String = String.Empty
    End Class
#End Region

#Region " Series and points "
    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double() = {0.0}
        Public Property AxisLabel As String = String.Empty
        Public Property Label As String = String.Empty
        Public Property LegendText As String = String.Empty
        Public Property ToolTip As String = String.Empty
        Public Property PostBackValue As String = String.Empty
        Public Property Color As Color = Color.Empty
        Public Property IsEmpty As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal xValue As Double, ByVal yValues As Double())
            Me.XValue = xValue
            Me.YValues = yValues
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits List(Of DataPoint)

        ''' <summary>Adds a point; a text X becomes its axis label, the point counting along.</summary>
        Public Function AddXY(ByVal xValue As Object, ByVal ParamArray yValues As Object()) As Integer
            Dim point As New DataPoint(Count + 1, yValues.Select(Function(y) ToDouble(y)).ToArray())
            If xValue IsNot Nothing AndAlso IsNumeric(xValue) AndAlso Not TypeOf xValue Is String Then
                point.XValue = CDbl(xValue)
            ElseIf xValue IsNot Nothing AndAlso Not TypeOf xValue Is DBNull Then
                point.AxisLabel = CStr(xValue)
            End If
            Add(point)
            Return Count - 1
        End Function

        Public Function AddY(ByVal ParamArray yValues As Object()) As Integer
            Return AddXY(Nothing, yValues)
        End Function

        Friend Shared Function ToDouble(ByVal value As Object) As Double
            If value Is Nothing OrElse TypeOf value Is DBNull OrElse Not IsNumeric(value) Then Return 0
            Return CDbl(value)
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement

        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property ChartArea As String = String.Empty
        Public Property Legend As String = String.Empty
        Public Property XValueMember As String = String.Empty
        Public Property YValueMembers As String = String.Empty
        Public Property Color As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        Public Property Label As String = String.Empty
        Public Property LegendText As String = String.Empty
        Public Property ToolTip As String = String.Empty
        Public Property PostBackValue As String = String.Empty
        Public Property IsVisibleInLegend As Boolean = True
        Public Property IsValueShownAsLabel As Boolean
        Public Property Enabled As Boolean = True
        Public ReadOnly Property Points As New DataPointCollection()
    End Class
#End Region

#Region " Areas, axes, legends, titles "
    Public Class Axis
        Public Property Title As String = String.Empty
        ''' <summary>NaN: from the data.</summary>
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property BackColor As Color = Color.Empty
        Public ReadOnly Property AxisX As New Axis()
        Public ReadOnly Property AxisY As New Axis()
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Enabled As Boolean = True
        Public Property Docking As Docking = Docking.Right
        Public Property Font As Font = New Font(FontFamily.GenericSansSerif, 8)
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color = Color.Empty
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text As String = String.Empty
        Public Property Docking As Docking = Docking.Top
        Public Property Font As Font = New Font(FontFamily.GenericSansSerif, 10, FontStyle.Bold)
        Public Property ForeColor As Color = Color.Black
    End Class
#End Region

#Region " Other parts the chart hands out "
    ''' <summary>The frame drawn around the chart image; the plain frame of BorderlineColor is used.</summary>
    Public Class BorderSkin
    End Class

    ''' <summary>Filtering and grouping of series data; the project calls none of it.</summary>
    Public Class DataManipulator
    End Class

    Public Class HitTestResult
        Public Property ChartElementType As ChartElementType
        Public Property Series As Series
        Public Property PointIndex As Integer = -1
        Public Property [Object] As Object
    End Class

    Public Class ChartElementOutline
        Public Property Markers As ReadOnlyCollection(Of PointF)
        Public Property OutlinePath As GraphicsPath
    End Class

    Public Class ChartPaintEventArgs
        Inherits EventArgs
        Public ReadOnly Property Chart As Chart
        Public ReadOnly Property ChartElement As Object
        Public ReadOnly Property ChartGraphics As Graphics

        Public Sub New(ByVal chart As Chart, ByVal chartElement As Object, ByVal graphics As Graphics)
            Me.Chart = chart
            Me.ChartElement = chartElement
            Me.ChartGraphics = graphics
        End Sub
    End Class

    Public Class CustomizeLegendEventArgs
        Inherits EventArgs
    End Class

    Public Class CustomizeMapAreasEventArgs
        Inherits EventArgs
    End Class

    Public Class FormatNumberEventArgs
        Inherits EventArgs
    End Class
#End Region

End Namespace
