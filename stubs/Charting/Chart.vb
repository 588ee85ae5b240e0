' Stand-in for the ASP.NET chart control (System.Web.UI.DataVisualization.Charting.Chart, which
' Mono lacks): a web control holding series, chart areas, legends and titles, bound to data by
' its series' members, drawn with System.Drawing (column, bar, line, area, point and pie charts,
' axes, legends, titles) into an image, and written into the page as that image with an image
' map of its points. Only the members that the project's MyMSChart and chart gadget use.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Globalization
Imports System.Web.UI.WebControls

Namespace System.Web.UI.DataVisualization.Charting

    Public Class Chart
        Inherits WebControl
        Implements IPostBackEventHandler

        Private _backColor As Color = Color.White
        Private ReadOnly _autoColored As New HashSet(Of Series)
        ''' <summary>What the last drawing put where, for HitTest, the outlines and the image map.</summary>
        Private ReadOnly _regions As New List(Of Tuple(Of RectangleF, HitTestResult))

        Public Sub New()
            Serializer = New ChartSerializer(Me)
        End Sub

#Region " Properties "
        Public ReadOnly Property Series As New SeriesCollection()
        Public ReadOnly Property ChartAreas As New ChartAreaCollection()
        Public ReadOnly Property Legends As New LegendCollection()
        Public ReadOnly Property Titles As New TitleCollection()
        Public ReadOnly Property Annotations As New AnnotationCollection()
        Public ReadOnly Property Images As New NamedImagesCollection()
        Public ReadOnly Property MapAreas As New MapAreasCollection()
        Public ReadOnly Property DataManipulator As New DataManipulator()
        Public ReadOnly Property Serializer As ChartSerializer
        Public Property BorderSkin As New BorderSkin()

        Public Property DataSource As Object
        Public Property DataMember As String = String.Empty
        Public Property DataSourceID As String = String.Empty
        ''' <summary>No data source control stands behind the chart: DataSource holds the data.</summary>
        Public ReadOnly Property DataSourceObject As IDataSource
            Get
                Return Nothing
            End Get
        End Property

        Public Overrides Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(ByVal value As Color)
                _backColor = value
            End Set
        End Property

        Public Property BackSecondaryColor As Color = Color.Empty
        Public Property BackGradientStyle As GradientStyle
        Public Property BackHatchStyle As ChartHatchStyle
        Public Property BackImage As String = String.Empty
        Public Property BackImageWrapMode As ChartImageWrapMode
        Public Property BackImageTransparentColor As Color = Color.Empty
        Public Property BackImageAlignment As ChartImageAlignmentStyle
        Public Property BorderlineColor As Color = Color.Empty
        Public Property BorderlineWidth As Integer = 1
        Public Property BorderlineDashStyle As ChartDashStyle
        Public Property Palette As ChartColorPalette = ChartColorPalette.BrightPastel
        Public Property PaletteCustomColors As Color() = {}
        Public Property AntiAliasing As AntiAliasingStyles = AntiAliasingStyles.All
        Public Property TextAntiAliasingQuality As TextAntiAliasingQuality = TextAntiAliasingQuality.High
        Public Property IsSoftShadows As Boolean = True
        Public Property RightToLeft As Integer
        Public Property ImageType As ChartImageType
        Public Property ImageStorageMode As ImageStorageMode
        Public Property ImageLocation As String = String.Empty
        Public Property RenderType As RenderType
        Public Property Compression As Integer
        Public Property IsMapEnabled As Boolean = True
        Public Property IsMapAreaAttributesEncoded As Boolean
        Public Property AlternateText As String = String.Empty
        Public Property DescriptionUrl As String = String.Empty
        Public Property SuppressExceptions As Boolean
        Public Property ViewStateContent As SerializationContents = SerializationContents.Default

        Public ReadOnly Property CurrentImageLocation As String
            Get
                Return ImageLocation
            End Get
        End Property

        Public ReadOnly Property BuildNumber As String
            Get
                Return GetType(Chart).Assembly.GetName().Version.ToString()
            End Get
        End Property

        ''' <summary>The chart as the serializer writes it, with ViewStateContent.</summary>
        Public Property ViewStateData As String
            Get
                Using stream As New MemoryStream()
                    Serializer.Save(stream, ViewStateContent)
                    Return Text.Encoding.UTF8.GetString(stream.ToArray())
                End Using
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) Then Return
                Using stream As New MemoryStream(Text.Encoding.UTF8.GetBytes(value))
                    Serializer.Load(stream, ViewStateContent, Serializer.IsResetWhenLoading)
                End Using
            End Set
        End Property
#End Region

#Region " Events "
        Public Event PrePaint As EventHandler(Of ChartPaintEventArgs)
        Public Event PostPaint As EventHandler(Of ChartPaintEventArgs)
        Public Event Customize As EventHandler
        Public Event CustomizeLegend As EventHandler(Of CustomizeLegendEventArgs)
        Public Event CustomizeMapAreas As EventHandler(Of CustomizeMapAreasEventArgs)
        Public Event FormatNumber As EventHandler(Of FormatNumberEventArgs)
        Public Event DataBound As EventHandler
        ''' <summary>A click on a point of the image map, with the point's PostBackValue.</summary>
        Public Event Click As ImageMapEventHandler

        Public Sub RaisePostBackEvent(ByVal eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            RaiseEvent Click(Me, New ImageMapEventArgs(eventArgument))
        End Sub
#End Region

#Region " Data "
        ''' <summary>Fills the series that name an X or Y member with a point for every record of DataSource.</summary>
        Public Overrides Sub DataBind()
            Dim records = ChartData.Records(DataSource, DataMember)
            For Each s In Series
                If String.IsNullOrEmpty(s.XValueMember) AndAlso String.IsNullOrEmpty(s.YValueMembers) Then Continue For
                s.Points.Clear()
                Dim yFields = s.YValueMembers.Split(","c).Select(Function(f) f.Trim()).Where(Function(f) f.Length > 0).ToArray()
                For Each record In records
                    Dim x = If(String.IsNullOrEmpty(s.XValueMember), Nothing, ChartData.Field(record, s.XValueMember))
                    s.Points.AddXY(x, yFields.Select(Function(f) ChartData.Field(record, f)).ToArray())
                Next
            Next
            RaiseEvent DataBound(Me, EventArgs.Empty)
        End Sub

        Public Sub DataBindTable(ByVal dataSource As IEnumerable)
            DataBindTable(dataSource, String.Empty)
        End Sub

        ''' <summary>A series for every numeric field other than xField, named after the field.</summary>
        Public Sub DataBindTable(ByVal dataSource As IEnumerable, ByVal xField As String)
            Dim records = ChartData.Records(dataSource, String.Empty)
            If records.Count = 0 Then Return
            For Each field As PropertyDescriptor In TypeDescriptor.GetProperties(records(0))
                If field.Name = xField OrElse Not ChartData.IsNumber(field.PropertyType) Then Continue For
                Dim s = If(Series.FindByName(field.Name), Series.Add(field.Name))
                s.Points.Clear()
                For Each record In records
                    s.Points.AddXY(If(String.IsNullOrEmpty(xField), Nothing, ChartData.Field(record, xField)), field.GetValue(record))
                Next
            Next
        End Sub

        Public Sub DataBindCrossTable(ByVal dataSource As IEnumerable, ByVal seriesGroupByField As String, ByVal xField As String, ByVal yFields As String, ByVal otherFields As String)
            DataBindCrossTable(dataSource, seriesGroupByField, xField, yFields, otherFields, PointSortOrder.Ascending)
        End Sub

        ''' <summary>
        ''' A series for every value of seriesGroupByField, in sortingOrder; otherFields sets point
        ''' properties from fields, as "Label=Field,ToolTip=Field".
        ''' </summary>
        Public Sub DataBindCrossTable(ByVal dataSource As IEnumerable, ByVal seriesGroupByField As String, ByVal xField As String, ByVal yFields As String, ByVal otherFields As String, ByVal sortingOrder As PointSortOrder)
            Dim records = ChartData.Records(dataSource, String.Empty)
            Dim ys = yFields.Split(","c).Select(Function(f) f.Trim()).ToArray()
            Dim groups = records.GroupBy(Function(r) CStr(ChartData.Field(r, seriesGroupByField)))
            groups = If(sortingOrder = PointSortOrder.Ascending, groups.OrderBy(Function(g) g.Key), groups.OrderByDescending(Function(g) g.Key))
            For Each group In groups
                Dim s = If(Series.FindByName(group.Key), Series.Add(group.Key))
                s.Points.Clear()
                For Each record In group
                    Dim point = s.Points(s.Points.AddXY(If(String.IsNullOrEmpty(xField), Nothing, ChartData.Field(record, xField)), ys.Select(Function(f) ChartData.Field(record, f)).ToArray()))
                    For Each pair In If(otherFields, String.Empty).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                        Dim parts = pair.Split("="c)
                        Dim target = GetType(DataPoint).GetProperty(parts(0).Trim())
                        If parts.Length = 2 AndAlso target IsNot Nothing AndAlso target.PropertyType Is GetType(String) Then target.SetValue(point, CStr(ChartData.Field(record, parts(1).Trim())), Nothing)
                    Next
                Next
            Next
        End Sub

        Public Sub AlignDataPointsByAxisLabel()
            Align(String.Empty, Nothing)
        End Sub

        Public Sub AlignDataPointsByAxisLabel(ByVal sortingOrder As PointSortOrder)
            Align(String.Empty, sortingOrder)
        End Sub

        Public Sub AlignDataPointsByAxisLabel(ByVal series As String)
            Align(series, Nothing)
        End Sub

        Public Sub AlignDataPointsByAxisLabel(ByVal series As String, ByVal sortingOrder As PointSortOrder)
            Align(series, sortingOrder)
        End Sub

        ''' <summary>
        ''' Gives the named series (comma-separated; all when empty) the same axis labels in the same
        ''' order, sorted when an order is given; an empty point stands for a label a series lacks.
        ''' </summary>
        Private Sub Align(ByVal names As String, ByVal sortingOrder As PointSortOrder?)
            Dim wanted = names.Split(","c).Select(Function(n) n.Trim()).Where(Function(n) n.Length > 0).ToList()
            Dim aligned = Series.Where(Function(s) wanted.Count = 0 OrElse wanted.Contains(s.Name)).ToList()
            Dim labels = aligned.SelectMany(Function(s) s.Points.Select(Function(p) p.AxisLabel)).Distinct().ToList()
            If sortingOrder.HasValue Then labels.Sort()
            If sortingOrder = PointSortOrder.Descending Then labels.Reverse()
            For Each s In aligned
                Dim byLabel = s.Points.GroupBy(Function(p) p.AxisLabel).ToDictionary(Function(g) g.Key, Function(g) g.First())
                s.Points.Clear()
                For Each label In labels
                    Dim point As DataPoint = Nothing
                    If Not byLabel.TryGetValue(label, point) Then point = New DataPoint With {.AxisLabel = label, .IsEmpty = True}
                    point.XValue = s.Points.Count + 1
                    s.Points.Add(point)
                Next
            Next
        End Sub

        ''' <summary>Gives a palette colour to every series that has none.</summary>
        Public Sub ApplyPaletteColors()
            For i As Integer = 0 To Series.Count - 1
                If Series(i).Color.IsEmpty Then
                    Series(i).Color = PaletteColor(i)
                    _autoColored.Add(Series(i))
                End If
            Next
        End Sub

        ''' <summary>Takes back the colours that ApplyPaletteColors gave.</summary>
        Public Sub ResetAutoValues()
            For Each s In _autoColored
                s.Color = Color.Empty
            Next
            _autoColored.Clear()
        End Sub

        Friend Function PaletteColor(ByVal index As Integer) As Color
            Dim colors = If(Palette = ChartColorPalette.None AndAlso PaletteCustomColors.Length > 0, PaletteCustomColors, ChartPainter.BrightColors)
            Return colors(index Mod colors.Length)
        End Function
#End Region

#Region " Templates and files "
        Public Sub SaveXml(ByVal name As String)
            Serializer.Save(name)
        End Sub

        ''' <summary>Takes the appearance of a saved chart, keeping this chart's data.</summary>
        Public Sub LoadTemplate(ByVal name As String)
            Using stream As New FileStream(name, FileMode.Open, FileAccess.Read)
                LoadTemplate(stream)
            End Using
        End Sub

        Public Sub LoadTemplate(ByVal stream As Stream)
            Serializer.Load(stream, SerializationContents.Appearance, False)
        End Sub

        Public Sub SaveImage(ByVal imageFileName As String)
            SaveImage(imageFileName, ChartImageFormat.Png)
        End Sub

        Public Sub SaveImage(ByVal imageFileName As String, ByVal format As ChartImageFormat)
            Using stream As New FileStream(imageFileName, FileMode.Create)
                SaveImage(stream, format)
            End Using
        End Sub

        Public Sub SaveImage(ByVal imageStream As Stream)
            SaveImage(imageStream, CType([Enum].Parse(GetType(ChartImageFormat), ImageType.ToString()), ChartImageFormat))
        End Sub

        ''' <summary>Draws the chart in its Width and Height (300 pixels where unset) and writes the image.</summary>
        Public Sub SaveImage(ByVal imageStream As Stream, ByVal format As ChartImageFormat)
            Dim size = PixelSize()
            Using bitmap As New Bitmap(size.Width, size.Height)
                Using g = Graphics.FromImage(bitmap)
                    Paint(g, New Rectangle(Point.Empty, size))
                End Using
                Dim formats = {ImageFormat.Png, ImageFormat.Jpeg, ImageFormat.Bmp, ImageFormat.Gif, ImageFormat.Tiff}
                bitmap.Save(imageStream, formats(format))
            End Using
        End Sub

        Private Function PixelSize() As Size
            Dim w = If(Width.IsEmpty OrElse Width.Type <> UnitType.Pixel, 300, CInt(Width.Value))
            Dim h = If(Height.IsEmpty OrElse Height.Type <> UnitType.Pixel, 300, CInt(Height.Value))
            Return New Size(Math.Max(w, 1), Math.Max(h, 1))
        End Function
#End Region

#Region " Drawing and hit testing "
        ''' <summary>Draws the chart into the rectangle: background, titles, legends, then each chart area with its series.</summary>
        Public Sub Paint(ByVal graphics As Graphics, ByVal position As Rectangle)
            RaiseEvent Customize(Me, EventArgs.Empty)
            RaiseEvent PrePaint(Me, New ChartPaintEventArgs(Me, Me, graphics))
            _regions.Clear()
            Call New ChartPainter(Me, graphics).Draw(position)
            RaiseEvent PostPaint(Me, New ChartPaintEventArgs(Me, Me, graphics))
        End Sub

        Friend Sub AddRegion(ByVal area As RectangleF, ByVal result As HitTestResult)
            _regions.Add(Tuple.Create(area, result))
        End Sub

        Public Function HitTest(ByVal x As Integer, ByVal y As Integer) As HitTestResult
            Return Hit(x, y, Nothing)
        End Function

        Public Function HitTest(ByVal x As Integer, ByVal y As Integer, ByVal ignoreTransparent As Boolean) As HitTestResult
            Return Hit(x, y, Nothing)
        End Function

        Public Function HitTest(ByVal x As Integer, ByVal y As Integer, ByVal requestedElement As ChartElementType) As HitTestResult
            Return Hit(x, y, requestedElement)
        End Function

        ''' <summary>For each requested type, the element of that type at x, y.</summary>
        Public Function HitTest(ByVal x As Integer, ByVal y As Integer, ByVal ignoreTransparent As Boolean, ByVal ParamArray requestedElement As ChartElementType()) As HitTestResult()
            Return requestedElement.Select(Function(t) Hit(x, y, t)).ToArray()
        End Function

        ''' <summary>The topmost element (of the type, when given) that the last drawing put at x, y.</summary>
        Private Function Hit(ByVal x As Integer, ByVal y As Integer, ByVal type As ChartElementType?) As HitTestResult
            For i As Integer = _regions.Count - 1 To 0 Step -1
                Dim region = _regions(i)
                If region.Item1.Contains(x, y) AndAlso (Not type.HasValue OrElse region.Item2.ChartElementType = type.Value) Then Return region.Item2
            Next
            Return New HitTestResult With {.ChartElementType = ChartElementType.Nothing}
        End Function

        ''' <summary>The outline of an element as the last drawing placed it, or Nothing.</summary>
        Public Function GetChartElementOutline(ByVal chartElement As Object, ByVal elementType As ChartElementType) As ChartElementOutline
            For Each region In _regions
                If region.Item2.ChartElementType = elementType AndAlso region.Item2.Object Is chartElement Then
                    Dim r = region.Item1
                    Dim path As New GraphicsPath()
                    path.AddRectangle(r)
                    Dim corners As New List(Of PointF) From {r.Location, New PointF(r.Right, r.Top), New PointF(r.Right, r.Bottom), New PointF(r.Left, r.Bottom)}
                    Return New ChartElementOutline With {.OutlinePath = path, .Markers = corners.AsReadOnly()}
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>An HTML image map of the drawn points: their tooltips, and a click posting their PostBackValue.</summary>
        Public Function GetHtmlImageMap(ByVal name As String) As String
            Dim html As New Text.StringBuilder()
            html.AppendFormat("<map name=""{0}"" id=""{0}"">", HttpUtility.HtmlAttributeEncode(name))
            For Each region In _regions.Where(Function(r) r.Item2.ChartElementType = ChartElementType.DataPoint)
                Dim point = CType(region.Item2.Object, DataPoint)
                Dim r = Rectangle.Round(region.Item1)
                html.AppendFormat(CultureInfo.InvariantCulture, "<area shape=""rect"" coords=""{0},{1},{2},{3}"" title=""{4}"" alt=""{4}"" href=""javascript:__doPostBack('{5}','{6}')"" />",
                                  r.Left, r.Top, r.Right, r.Bottom, HttpUtility.HtmlAttributeEncode(point.ToolTip),
                                  HttpUtility.JavaScriptStringEncode(UniqueID), HttpUtility.JavaScriptStringEncode(point.PostBackValue))
            Next
            Return html.Append("</map>").ToString()
        End Function

        ''' <summary>Writes the chart into the page as its picture, with the image map of its points.</summary>
        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            Using stream As New MemoryStream()
                SaveImage(stream, ChartImageFormat.Png)
                Dim mapName = ClientID & "ImageMap"
                writer.Write("<img src=""data:image/png;base64,{0}"" alt=""{1}"" usemap=""#{2}"" />", Convert.ToBase64String(stream.ToArray()), HttpUtility.HtmlAttributeEncode(AlternateText), mapName)
                If IsMapEnabled Then writer.Write(GetHtmlImageMap(mapName))
            End Using
        End Sub

        Public Function GetService(ByVal serviceType As Type) As Object
            If serviceType.IsInstanceOfType(Me) Then Return Me
            Return Nothing
        End Function
#End Region

    End Class

    ''' <summary>Reading the records and fields of a chart's data source.</summary>
    Friend NotInheritable Class ChartData
        ''' <summary>The records of a DataTable, DataSet (its member table or first one), list or other sequence.</summary>
        Public Shared Function Records(ByVal source As Object, ByVal member As String) As List(Of Object)
            If TypeOf source Is DataSet Then
                Dim tables = CType(source, DataSet).Tables
                source = If(Not String.IsNullOrEmpty(member) AndAlso tables.Contains(member), tables(member), If(tables.Count > 0, tables(0), Nothing))
            End If
            If TypeOf source Is DataTable Then source = CType(source, DataTable).DefaultView
            If TypeOf source Is IListSource Then source = CType(source, IListSource).GetList()
            If TypeOf source Is IEnumerable Then Return CType(source, IEnumerable).Cast(Of Object)().ToList()
            Return New List(Of Object)
        End Function

        Public Shared Function Field(ByVal record As Object, ByVal name As String) As Object
            If TypeOf record Is DataRow Then Return CType(record, DataRow)(name)
            Dim descriptor = TypeDescriptor.GetProperties(record).Find(name, True)
            If descriptor Is Nothing Then Throw New ArgumentException(String.Format("The data source has no field ""{0}"".", name))
            Return descriptor.GetValue(record)
        End Function

        Public Shared Function IsNumber(ByVal fieldType As Type) As Boolean
            Select Case Type.GetTypeCode(If(Nullable.GetUnderlyingType(fieldType), fieldType))
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
                Case Else
                    Return False
            End Select
        End Function
    End Class

End Namespace
