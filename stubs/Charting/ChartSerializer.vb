' Part of the stand-in for the ASP.NET chart control: saves a chart as XML and loads it back.
' The root <Chart> carries the chart's own settings as attributes; each collection (Series,
' ChartAreas, Legends, Titles, ...) is an element holding one element per item, found again by
' its Name; a series' points go under <Points> when the content takes in the data. Settings
' that still have a new chart's values are left out.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Reflection
Imports System.Xml.Linq

Namespace System.Web.UI.DataVisualization.Charting

    Public Class ChartSerializer
        Private ReadOnly _chart As Chart

        Public Property Content As SerializationContents = SerializationContents.Default
        Public Property Format As SerializationFormat = SerializationFormat.Xml
        Public Property IsUnknownAttributeIgnored As Boolean
        Public Property IsResetWhenLoading As Boolean = True

        Friend Sub New(ByVal chart As Chart)
            _chart = chart
        End Sub

        ''' <summary>Takes the chart back to a new chart: no series, areas, legends, titles or annotations, its settings as first given.</summary>
        Public Sub Reset()
            _chart.Series.Clear()
            _chart.ChartAreas.Clear()
            _chart.Legends.Clear()
            _chart.Titles.Clear()
            _chart.Annotations.Clear()
            Dim fresh As New Chart()
            For Each p In Settings(GetType(Chart))
                p.SetValue(_chart, p.GetValue(fresh, Nothing), Nothing)
            Next
        End Sub

        Public Sub Save(ByVal fileName As String)
            Using stream As New FileStream(fileName, FileMode.Create)
                Save(stream)
            End Using
        End Sub

        Public Sub Save(ByVal stream As Stream)
            Save(stream, Content)
        End Sub

        Friend Sub Save(ByVal stream As Stream, ByVal contents As SerializationContents)
            Write("Chart", _chart, contents).Save(stream)
        End Sub

        Public Sub Load(ByVal fileName As String)
            Using stream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                Load(stream)
            End Using
        End Sub

        Public Sub Load(ByVal stream As Stream)
            Load(stream, Content, IsResetWhenLoading)
        End Sub

        Friend Sub Load(ByVal stream As Stream, ByVal contents As SerializationContents, ByVal reset As Boolean)
            Dim root = XElement.Load(stream)
            If reset Then Me.Reset()
            Read(root, _chart, contents)
        End Sub

#Region " Writing and reading "
        Private Shared Function TakesAppearance(ByVal contents As SerializationContents) As Boolean
            Return (contents And (SerializationContents.Default Or SerializationContents.Appearance)) <> 0
        End Function

        Private Function Write(ByVal name As String, ByVal element As Object, ByVal contents As SerializationContents) As XElement
            Dim result As New XElement(name)
            Dim fresh = If(TypeOf element Is Chart, New Chart(), Activator.CreateInstance(element.GetType()))
            If TakesAppearance(contents) OrElse TypeOf element Is DataPoint Then
                For Each p In Settings(element.GetType())
                    Dim value = p.GetValue(element, Nothing)
                    If Not ToText(value).Equals(ToText(p.GetValue(fresh, Nothing))) Then result.SetAttributeValue(p.Name, ToText(value))
                Next
            End If
            For Each p In Parts(element.GetType())
                Dim value = p.GetValue(element, Nothing)
                If TypeOf value Is DataPointCollection Then
                    If (contents And SerializationContents.Data) <> 0 Then result.Add(New XElement(p.Name, CType(value, DataPointCollection).Select(Function(point) Write("DataPoint", point, contents))))
                ElseIf TypeOf value Is IEnumerable(Of ChartNamedElement) Then
                    result.Add(New XElement(p.Name, CType(value, IEnumerable(Of ChartNamedElement)).Select(Function(item) Write(item.GetType().Name, item, contents))))
                ElseIf TypeOf value Is Axis Then
                    result.Add(Write(p.Name, value, contents))
                End If
            Next
            Return result
        End Function

        Private Sub Read(ByVal source As XElement, ByVal element As Object, ByVal contents As SerializationContents)
            Dim known = Settings(element.GetType())
            For Each attribute In source.Attributes()
                Dim p = known.FirstOrDefault(Function(x) x.Name = attribute.Name.LocalName)
                If p Is Nothing Then
                    Unknown(attribute.Name.LocalName, source)
                ElseIf TakesAppearance(contents) OrElse TypeOf element Is DataPoint Then
                    p.SetValue(element, FromText(attribute.Value, p.PropertyType), Nothing)
                End If
            Next
            For Each child In source.Elements()
                Dim p = Parts(element.GetType()).FirstOrDefault(Function(x) x.Name = child.Name.LocalName)
                If p Is Nothing Then
                    Unknown(child.Name.LocalName, source)
                    Continue For
                End If
                Dim value = p.GetValue(element, Nothing)
                If TypeOf value Is DataPointCollection Then
                    If (contents And SerializationContents.Data) = 0 Then Continue For
                    Dim points = CType(value, DataPointCollection)
                    points.Clear()
                    For Each pointElement In child.Elements()
                        Dim point As New DataPoint()
                        Read(pointElement, point, contents)
                        points.Add(point)
                    Next
                ElseIf TypeOf value Is IEnumerable(Of ChartNamedElement) Then
                    For Each itemElement In child.Elements()
                        Dim itemName = CStr(itemElement.Attribute("Name"))
                        Dim item As Object = CType(value, IEnumerable(Of ChartNamedElement)).FirstOrDefault(Function(e) e.Name = itemName)
                        If item Is Nothing Then item = value.GetType().GetMethod("Add", {GetType(String)}).Invoke(value, {itemName})
                        Read(itemElement, item, contents)
                    Next
                Else
                    Read(child, value, contents)
                End If
            Next
        End Sub

        Private Sub Unknown(ByVal name As String, ByVal source As XElement)
            If Not IsUnknownAttributeIgnored Then Throw New InvalidOperationException(String.Format("The chart has no ""{0}"" in ""{1}"".", name, source.Name))
        End Sub

        ''' <summary>
        ''' The settings written as attributes: texts, numbers, flags, enums, colours and fonts that
        ''' can be set (the chart's own only, not those of the web control beneath it).
        ''' </summary>
        Private Shared Function Settings(ByVal type As Type) As List(Of PropertyInfo)
            Return Members(type).Where(Function(p) p.CanWrite AndAlso p.Name <> "ViewStateData" AndAlso
                (p.PropertyType Is GetType(String) OrElse p.PropertyType.IsPrimitive OrElse p.PropertyType.IsEnum OrElse
                 p.PropertyType Is GetType(Color) OrElse p.PropertyType Is GetType(Font) OrElse p.PropertyType Is GetType(Double()))).ToList()
        End Function

        ''' <summary>The collections and nested objects written as child elements.</summary>
        Private Shared Function Parts(ByVal type As Type) As List(Of PropertyInfo)
            Return Members(type).Where(Function(p) Not p.CanWrite AndAlso (GetType(IEnumerable(Of ChartNamedElement)).IsAssignableFrom(p.PropertyType) OrElse
                p.PropertyType Is GetType(DataPointCollection) OrElse p.PropertyType Is GetType(Axis))).ToList()
        End Function

        Private Shared Function Members(ByVal type As Type) As IEnumerable(Of PropertyInfo)
            Dim flags = BindingFlags.Public Or BindingFlags.Instance Or If(type Is GetType(Chart), BindingFlags.DeclaredOnly, BindingFlags.Default)
            Return type.GetProperties(flags).Where(Function(p) p.GetIndexParameters().Length = 0)
        End Function

        Private Shared Function ToText(ByVal value As Object) As String
            If value Is Nothing Then Return String.Empty
            If TypeOf value Is Double() Then Return String.Join(",", CType(value, Double()).Select(Function(v) v.ToString("R", CultureInfo.InvariantCulture)))
            Return TypeDescriptor.GetConverter(value.GetType()).ConvertToInvariantString(value)
        End Function

        Private Shared Function FromText(ByVal text As String, ByVal type As Type) As Object
            If type Is GetType(Double()) Then Return text.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(v) Double.Parse(v, CultureInfo.InvariantCulture)).ToArray()
            Return TypeDescriptor.GetConverter(type).ConvertFromInvariantString(text)
        End Function
#End Region

    End Class

End Namespace
