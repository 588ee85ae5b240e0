' Part of the stand-in for the ASP.NET chart control: draws a chart with System.Drawing and
' notes where each title, legend, plotting area and point went, for hit testing and the image
' map. Column, bar, line, spline, area, point, pie and doughnut series; one value axis with
' grid lines and one category axis per chart area.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Namespace System.Web.UI.DataVisualization.Charting

    Friend Class ChartPainter
        Friend Shared ReadOnly BrightColors As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple, Color.Goldenrod, Color.Teal, Color.SlateGray, Color.Coral, Color.OliveDrab}

        Private ReadOnly _chart As Chart
        Private ReadOnly _g As Graphics
        Private ReadOnly _font As New Font(FontFamily.GenericSansSerif, 8)

        Public Sub New(ByVal chart As Chart, ByVal graphics As Graphics)
            _chart = chart
            _g = graphics
        End Sub

        Public Sub Draw(ByVal position As Rectangle)
            _g.SmoothingMode = If((_chart.AntiAliasing And AntiAliasingStyles.Graphics) <> 0, SmoothingMode.AntiAlias, SmoothingMode.None)
            _g.TextRenderingHint = If((_chart.AntiAliasing And AntiAliasingStyles.Text) <> 0, TextRenderingHint.AntiAlias, TextRenderingHint.SystemDefault)
            Using brush As New SolidBrush(If(_chart.BackColor.IsEmpty, Color.White, _chart.BackColor))
                _g.FillRectangle(brush, position)
            End Using
            If Not _chart.BorderlineColor.IsEmpty AndAlso _chart.BorderlineDashStyle <> ChartDashStyle.NotSet AndAlso _chart.BorderlineWidth > 0 Then
                Using pen As New Pen(_chart.BorderlineColor, _chart.BorderlineWidth)
                    _g.DrawRectangle(pen, position.X, position.Y, position.Width - 1, position.Height - 1)
                End Using
            End If
            Dim rest As RectangleF = position
            rest.Inflate(-5, -5)
            For Each title In _chart.Titles.Where(Function(t) t.Text.Length > 0)
                Dim size = _g.MeasureString(title.Text, title.Font, CInt(Math.Max(rest.Width, 1)))
                Dim place = Cut(rest, title.Docking, size)
                Using brush As New SolidBrush(title.ForeColor), format As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    _g.DrawString(title.Text, title.Font, brush, place, format)
                End Using
                _chart.AddRegion(place, New HitTestResult With {.ChartElementType = ChartElementType.Title, .Object = title})
            Next
            For Each legend In _chart.Legends.Where(Function(l) l.Enabled)
                DrawLegend(legend, rest)
            Next
            Dim areas = If(_chart.ChartAreas.Count > 0, _chart.ChartAreas.ToList(), New List(Of ChartArea) From {New ChartArea()})
            Dim height = rest.Height / areas.Count
            For i As Integer = 0 To areas.Count - 1
                Dim area = areas(i)
                Dim shown = _chart.Series.Where(Function(s) s.Enabled AndAlso (s.ChartArea = area.Name OrElse (i = 0 AndAlso Not areas.Any(Function(a) a.Name = s.ChartArea)))).ToList()
                DrawArea(area, New RectangleF(rest.X, rest.Y + i * height, rest.Width, height), shown)
            Next
        End Sub

        ''' <summary>Takes a band of the given size off the docked side of rest and gives it back.</summary>
        Private Shared Function Cut(ByRef rest As RectangleF, ByVal docking As Docking, ByVal size As SizeF) As RectangleF
            Dim place As RectangleF
            Select Case docking
                Case Docking.Top
                    place = New RectangleF(rest.X, rest.Y, rest.Width, size.Height)
                    rest = RectangleF.FromLTRB(rest.Left, rest.Top + size.Height + 4, rest.Right, rest.Bottom)
                Case Docking.Bottom
                    place = New RectangleF(rest.X, rest.Bottom - size.Height, rest.Width, size.Height)
                    rest = RectangleF.FromLTRB(rest.Left, rest.Top, rest.Right, rest.Bottom - size.Height - 4)
                Case Docking.Left
                    place = New RectangleF(rest.X, rest.Y, size.Width, rest.Height)
                    rest = RectangleF.FromLTRB(rest.Left + size.Width + 4, rest.Top, rest.Right, rest.Bottom)
                Case Else
                    place = New RectangleF(rest.Right - size.Width, rest.Y, size.Width, rest.Height)
                    rest = RectangleF.FromLTRB(rest.Left, rest.Top, rest.Right - size.Width - 4, rest.Bottom)
            End Select
            Return place
        End Function

#Region " Colours and legends "
        Private Function SeriesColor(ByVal s As Series) As Color
            Return If(s.Color.IsEmpty, _chart.PaletteColor(_chart.Series.IndexOf(s)), s.Color)
        End Function

        Private Function PointColor(ByVal s As Series, ByVal index As Integer) As Color
            Dim point = s.Points(index)
            If Not point.Color.IsEmpty Then Return point.Color
            Return If(IsPie(s), _chart.PaletteColor(index), SeriesColor(s))
        End Function

        Private Shared Function IsPie(ByVal s As Series) As Boolean
            Return s.ChartType = SeriesChartType.Pie OrElse s.ChartType = SeriesChartType.Doughnut
        End Function

        Private Shared Function PointText(ByVal point As DataPoint, ByVal index As Integer) As String
            If point.LegendText.Length > 0 Then Return point.LegendText
            If point.AxisLabel.Length > 0 Then Return point.AxisLabel
            Return "Point " & (index + 1)
        End Function

        ''' <summary>A line for every series of the legend (every point of a pie), with its colour.</summary>
        Private Sub DrawLegend(ByVal legend As Legend, ByRef rest As RectangleF)
            Dim entries As New List(Of Tuple(Of String, Color, Series))
            For Each s In _chart.Series.Where(Function(x) x.Enabled AndAlso x.IsVisibleInLegend)
                If s.Legend <> legend.Name AndAlso (legend IsNot _chart.Legends(0) OrElse _chart.Legends.Any(Function(l) l.Name = s.Legend)) Then Continue For
                If IsPie(s) Then
                    For i As Integer = 0 To s.Points.Count - 1
                        entries.Add(Tuple.Create(PointText(s.Points(i), i), PointColor(s, i), s))
                    Next
                Else
                    entries.Add(Tuple.Create(If(s.LegendText.Length > 0, s.LegendText, s.Name), SeriesColor(s), s))
                End If
            Next
            If entries.Count = 0 Then Return
            Dim line = legend.Font.GetHeight(_g) + 2
            Dim width = entries.Max(Function(e) _g.MeasureString(e.Item1, legend.Font).Width) + 30
            Dim band = Cut(rest, legend.Docking, New SizeF(width, entries.Count * line + 4))
            Dim box As New RectangleF(band.X + (band.Width - width) / 2, band.Y + (band.Height - (entries.Count * line + 4)) / 2, width, entries.Count * line + 4)
            If Not legend.BackColor.IsEmpty Then
                Using brush As New SolidBrush(legend.BackColor)
                    _g.FillRectangle(brush, box)
                End Using
            End If
            _chart.AddRegion(box, New HitTestResult With {.ChartElementType = ChartElementType.Legend, .Object = legend})
            For i As Integer = 0 To entries.Count - 1
                Dim y = box.Y + 2 + i * line
                Using swatch As New SolidBrush(entries(i).Item2), text As New SolidBrush(legend.ForeColor)
                    _g.FillRectangle(swatch, box.X + 4, y + (line - 10) / 2, 10, 10)
                    _g.DrawString(entries(i).Item1, legend.Font, text, box.X + 18, y)
                End Using
                _chart.AddRegion(New RectangleF(box.X, y, box.Width, line), New HitTestResult With {.ChartElementType = ChartElementType.LegendItem, .Series = entries(i).Item3, .Object = legend})
            Next
        End Sub
#End Region

#Region " Chart areas "
        Private Sub DrawArea(ByVal area As ChartArea, ByVal bounds As RectangleF, ByVal shown As List(Of Series))
            If Not area.BackColor.IsEmpty Then
                Using brush As New SolidBrush(area.BackColor)
                    _g.FillRectangle(brush, bounds)
                End Using
            End If
            _chart.AddRegion(bounds, New HitTestResult With {.ChartElementType = ChartElementType.PlottingArea, .Object = area})
            Dim pie = shown.FirstOrDefault(Function(s) IsPie(s))
            If pie IsNot Nothing Then
                DrawPie(pie, bounds)
                Return
            End If
            If shown.Count = 0 Then Return

            ' The value axis: from the data (always taking in 0) unless the axis sets its ends.
            Dim values = shown.SelectMany(Function(s) s.Points.Where(Function(p) Not p.IsEmpty AndAlso p.YValues.Length > 0).Select(Function(p) p.YValues(0))).DefaultIfEmpty(0).ToList()
            Dim min = If(Double.IsNaN(area.AxisY.Minimum), Math.Min(0, values.Min()), area.AxisY.Minimum)
            Dim max = If(Double.IsNaN(area.AxisY.Maximum), Math.Max(0, values.Max()), area.AxisY.Maximum)
            If max <= min Then max = min + 1
            Dim [step] = NiceStep((max - min) / 5)
            If Double.IsNaN(area.AxisY.Minimum) Then min = Math.Floor(min / [step]) * [step]
            If Double.IsNaN(area.AxisY.Maximum) Then max = Math.Ceiling(max / [step]) * [step]
            Dim count = Math.Max(1, shown.Max(Function(s) s.Points.Count))
            Dim horizontal = shown.All(Function(s) s.ChartType = SeriesChartType.Bar)

            Dim valueLabels As New List(Of String)
            For v As Double = min To max + [step] / 2 Step [step]
                valueLabels.Add(v.ToString("G6"))
            Next
            Dim categoryLabels = Enumerable.Range(0, count).Select(Function(i) CategoryLabel(shown, i)).ToList()
            Dim textHeight = _font.GetHeight(_g)
            Dim valueWidth = valueLabels.Max(Function(t) _g.MeasureString(t, _font).Width)
            Dim categoryWidth = categoryLabels.DefaultIfEmpty("").Max(Function(t) _g.MeasureString(t, _font).Width)
            Dim plot = RectangleF.FromLTRB(bounds.Left + If(horizontal, categoryWidth, valueWidth) + 4, bounds.Top + 4, bounds.Right - 8, bounds.Bottom - textHeight - 4)
            If area.AxisX.Title.Length > 0 OrElse area.AxisY.Title.Length > 0 Then plot = RectangleF.FromLTRB(plot.Left + textHeight, plot.Top, plot.Right, plot.Bottom - textHeight)
            If plot.Width <= 1 OrElse plot.Height <= 1 Then Return

            Dim slot = If(horizontal, plot.Height, plot.Width) / count
            Dim valueAt = Function(v As Double) As Single
                              Dim share = CSng((Math.Min(Math.Max(v, min), max) - min) / (max - min))
                              Return If(horizontal, plot.Left + share * plot.Width, plot.Bottom - share * plot.Height)
                          End Function
            Dim categoryAt = Function(i As Integer) As Single
                                 Return If(horizontal, plot.Top, plot.Left) + slot * (i + 0.5F)
                             End Function

            ' Grid lines with their values, category labels, the axes and their titles.
            Using grid As New Pen(Color.Gainsboro), axis As New Pen(Color.Gray), text As New SolidBrush(Color.Black)
                Dim k As Integer = 0
                For v As Double = min To max + [step] / 2 Step [step]
                    Dim at = valueAt(v)
                    If horizontal Then
                        _g.DrawLine(grid, at, plot.Top, at, plot.Bottom)
                        _g.DrawString(valueLabels(k), _font, text, at - _g.MeasureString(valueLabels(k), _font).Width / 2, plot.Bottom + 2)
                    Else
                        _g.DrawLine(grid, plot.Left, at, plot.Right, at)
                        _g.DrawString(valueLabels(k), _font, text, plot.Left - 4 - _g.MeasureString(valueLabels(k), _font).Width, at - textHeight / 2)
                    End If
                    k += 1
                Next
                For i As Integer = 0 To count - 1
                    Dim size = _g.MeasureString(categoryLabels(i), _font)
                    If horizontal Then
                        _g.DrawString(categoryLabels(i), _font, text, plot.Left - 4 - size.Width, categoryAt(i) - textHeight / 2)
                    ElseIf size.Width <= slot OrElse i Mod CInt(Math.Ceiling(size.Width / slot)) = 0 Then
                        _g.DrawString(categoryLabels(i), _font, text, categoryAt(i) - size.Width / 2, plot.Bottom + 2)
                    End If
                Next
                _g.DrawLine(axis, plot.Left, plot.Top, plot.Left, plot.Bottom)
                _g.DrawLine(axis, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
                If area.AxisX.Title.Length > 0 Then _g.DrawString(area.AxisX.Title, _font, text, plot.Left + (plot.Width - _g.MeasureString(area.AxisX.Title, _font).Width) / 2, bounds.Bottom - textHeight)
                If area.AxisY.Title.Length > 0 Then _g.DrawString(area.AxisY.Title, _font, text, bounds.Left, plot.Top)
            End Using

            Dim columns = shown.Where(Function(s) s.ChartType = SeriesChartType.Column OrElse s.ChartType = SeriesChartType.Bar).ToList()
            For Each s In shown
                If columns.Contains(s) Then
                    Dim thickness = slot * 0.8F / columns.Count
                    For i As Integer = 0 To s.Points.Count - 1
                        Dim point = s.Points(i)
                        If point.IsEmpty OrElse point.YValues.Length = 0 Then Continue For
                        Dim a = valueAt(0), b = valueAt(point.YValues(0))
                        Dim across = categoryAt(i) - slot * 0.4F + thickness * columns.IndexOf(s)
                        Dim rect = If(horizontal, RectangleF.FromLTRB(Math.Min(a, b), across, Math.Max(a, b), across + thickness), RectangleF.FromLTRB(across, Math.Min(a, b), across + thickness, Math.Max(a, b)))
                        Using brush As New SolidBrush(PointColor(s, i))
                            _g.FillRectangle(brush, rect)
                        End Using
                        AddPoint(s, i, rect)
                    Next
                Else
                    DrawLineSeries(s, categoryAt, valueAt, plot)
                End If
            Next
        End Sub

        ''' <summary>A line, spline, area or point series: its points joined (or filled down to 0) and marked.</summary>
        Private Sub DrawLineSeries(ByVal s As Series, ByVal categoryAt As Func(Of Integer, Single), ByVal valueAt As Func(Of Double, Single), ByVal plot As RectangleF)
            Dim indexes = Enumerable.Range(0, s.Points.Count).Where(Function(i) Not s.Points(i).IsEmpty AndAlso s.Points(i).YValues.Length > 0).ToList()
            Dim places = indexes.Select(Function(i) New PointF(categoryAt(i), valueAt(s.Points(i).YValues(0)))).ToArray()
            If places.Length = 0 Then Return
            Using pen As New Pen(SeriesColor(s), Math.Max(1, s.BorderWidth)), brush As New SolidBrush(SeriesColor(s))
                Select Case s.ChartType
                    Case SeriesChartType.Area
                        Dim shape As New List(Of PointF)(places)
                        shape.Add(New PointF(places.Last().X, valueAt(0)))
                        shape.Add(New PointF(places.First().X, valueAt(0)))
                        Using fill As New SolidBrush(Color.FromArgb(160, SeriesColor(s)))
                            _g.FillPolygon(fill, shape.ToArray())
                        End Using
                    Case SeriesChartType.Spline
                        If places.Length > 1 Then _g.DrawCurve(pen, places)
                    Case SeriesChartType.Line
                        If places.Length > 1 Then _g.DrawLines(pen, places)
                End Select
                For j As Integer = 0 To places.Length - 1
                    Dim mark As New RectangleF(places(j).X - 3, places(j).Y - 3, 6, 6)
                    If s.ChartType = SeriesChartType.Point Then _g.FillEllipse(brush, mark)
                    AddPoint(s, indexes(j), mark)
                Next
            End Using
        End Sub

        Private Sub DrawPie(ByVal s As Series, ByVal bounds As RectangleF)
            Dim total = s.Points.Where(Function(p) Not p.IsEmpty AndAlso p.YValues.Length > 0).Sum(Function(p) Math.Max(0, p.YValues(0)))
            If total <= 0 Then Return
            Dim diameter = Math.Min(bounds.Width, bounds.Height) * 0.85F
            Dim circle As New RectangleF(bounds.X + (bounds.Width - diameter) / 2, bounds.Y + (bounds.Height - diameter) / 2, diameter, diameter)
            Dim start As Single = -90
            For i As Integer = 0 To s.Points.Count - 1
                Dim point = s.Points(i)
                If point.IsEmpty OrElse point.YValues.Length = 0 OrElse point.YValues(0) <= 0 Then Continue For
                Dim sweep = CSng(point.YValues(0) / total * 360)
                Using brush As New SolidBrush(PointColor(s, i))
                    _g.FillPie(brush, circle.X, circle.Y, circle.Width, circle.Height, start, sweep)
                End Using
                ' The slice is found by a square around the middle of its arc.
                Dim angle = (start + sweep / 2) * Math.PI / 180
                Dim middle As New PointF(CSng(circle.X + diameter / 2 + Math.Cos(angle) * diameter / 3), CSng(circle.Y + diameter / 2 + Math.Sin(angle) * diameter / 3))
                AddPoint(s, i, New RectangleF(middle.X - diameter / 10, middle.Y - diameter / 10, diameter / 5, diameter / 5), middle)
                start += sweep
            Next
            If s.ChartType = SeriesChartType.Doughnut Then
                Using brush As New SolidBrush(If(_chart.BackColor.IsEmpty, Color.White, _chart.BackColor))
                    _g.FillEllipse(brush, RectangleF.Inflate(circle, -diameter / 4, -diameter / 4))
                End Using
            End If
        End Sub

        ''' <summary>Notes where a point went, and writes its label (or value) there where asked to.</summary>
        Private Sub AddPoint(ByVal s As Series, ByVal index As Integer, ByVal place As RectangleF, Optional ByVal labelAt As PointF? = Nothing)
            Dim point = s.Points(index)
            _chart.AddRegion(place, New HitTestResult With {.ChartElementType = ChartElementType.DataPoint, .Series = s, .PointIndex = index, .Object = point})
            Dim label = If(point.Label.Length > 0, point.Label, If(s.Label.Length > 0, s.Label, If(s.IsValueShownAsLabel, point.YValues(0).ToString("G6"), String.Empty)))
            If label.Length = 0 Then Return
            Dim size = _g.MeasureString(label, _font)
            Dim at = If(labelAt, New PointF(place.X + place.Width / 2, place.Top - size.Height / 2 - 2))
            _g.DrawString(label, _font, Brushes.Black, at.X - size.Width / 2, at.Y - size.Height / 2)
        End Sub

        Private Shared Function CategoryLabel(ByVal shown As List(Of Series), ByVal index As Integer) As String
            For Each s In shown.Where(Function(x) index < x.Points.Count)
                If s.Points(index).AxisLabel.Length > 0 Then Return s.Points(index).AxisLabel
            Next
            Dim first = shown.FirstOrDefault(Function(x) index < x.Points.Count)
            Return If(first Is Nothing, String.Empty, first.Points(index).XValue.ToString("G6"))
        End Function

        ''' <summary>1, 2 or 5 times a power of ten, at least the rough step.</summary>
        Private Shared Function NiceStep(ByVal rough As Double) As Double
            Dim power = Math.Pow(10, Math.Floor(Math.Log10(rough)))
            For Each factor In {1, 2, 5, 10}
                If factor * power >= rough Then Return factor * power
            Next
            Return 10 * power
        End Function
#End Region

    End Class

End Namespace
