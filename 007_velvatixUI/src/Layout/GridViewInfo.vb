' Extracts grid layout details from a DevExpress serialized property tree into plain values. The
' constructor makes one pass over the top-level nodes to pick out the Columns collection, the
' OptionsView node and two sizes. It then turns each column node into a GridExCol with name,
' caption, width, visibility, order, appearances and format string. The read-only properties
' expose the results; ColumnsInfos returns the list itself rather than a copy, so callers share
' it.
Imports DevExpress.Utils
Imports DevExpress.Utils.Serializing.Helpers
Imports velvatix.Helper

Namespace Layout
    Public Class GridViewInfo
        Private _columnInfos As New List(Of GridExCol)
        Private _optionsViews As XtraPropertyInfo
        ''' <summary>
        ''' A value of -1 marks a size that is absent from the layout. Each stays -1 unless an
        ''' IndicatorWidth or ColumnPanelRowHeight node is found.
        ''' </summary>
        Private _indicatorWidth As Integer = -1
        Private _columnPanelRowHeight As Integer = -1

        Public ReadOnly Property ColumnsInfos As List(Of GridExCol)
            Get
                Return _columnInfos
            End Get
        End Property

        Public ReadOnly Property OptionsViews As XtraPropertyInfo
            Get
                Return _optionsViews
            End Get
        End Property

        ''' <summary>
        ''' Returns the grid's IndicatorWidth under the row-header name.
        ''' </summary>
        Public ReadOnly Property RowHeadersWidth As Integer
            Get
                Return _indicatorWidth
            End Get
        End Property

        Public ReadOnly Property ColumnPanelRowHeight As Integer
            Get
                Return _columnPanelRowHeight
            End Get
        End Property

        Public Sub New(ByVal nodes As IXtraPropertyCollection)
            Dim columns As XtraPropertyCollection = Nothing
            Dim col As GridExCol
            Dim fmt As FormatInfo
            Dim caption As String, customCaption As String

            ' If a name occurs more than once, the last node wins; nodes with any other name are
            ' ignored.
            For Each node As XtraPropertyInfo In nodes
                If node.Name.Equals("Columns") Then
                    columns = CType(node.ChildProperties, XtraPropertyCollection)
                ElseIf node.Name.Equals("OptionsView") Then
                    _optionsViews = node
                ElseIf node.Name.Equals("IndicatorWidth") Then
                    _indicatorWidth = spcExtensions.ToInteger(node.Value.ToString)
                ElseIf node.Name.Equals("ColumnPanelRowHeight") Then
                    _columnPanelRowHeight = spcExtensions.ToInteger(node.Value.ToString)
                End If
            Next

            ' Without a Columns node the column list stays empty.
            If columns IsNot Nothing Then
                For Each colInfo As XtraPropertyInfo In columns
                    col = New GridExCol
                    col._Name = LayoutEngineExtension.GetValueByKey(colInfo, "FieldName")
                    customCaption = LayoutEngineExtension.GetValueByKey(colInfo, "CustomizationCaption")
                    caption = Nz(customCaption, LayoutEngineExtension.GetValueByKey(colInfo, "Caption"))
                    ' HTML line breaks in captions become real newlines, so a caption of
                    ' Net<br>Sales is shown on two lines.
                    col._Caption = caption.Replace("<br>", Environment.NewLine)
                    col._width = LayoutEngineExtension.GetValueByKey(Of Integer)(colInfo, "Width")
                    col._width = spcExtensions.MakeSureGreaterThan(col._width, 50)
                    ' The layout stores Visible, so it is inverted into the hide flag; a column
                    ' with Visible True gets _hide False.
                    col._hide = Not LayoutEngineExtension.GetValueByKey(Of Boolean)(colInfo, "Visible")
                    col._visibleIndex = LayoutEngineExtension.GetValueByKey(Of Integer)(colInfo, "VisibleIndex")
                    col._AppearanceCell = LayoutEngineExtension.GetValueByKey(Of AppearanceObject)(colInfo, "AppearanceCell")
                    col._AppearanceHeader = LayoutEngineExtension.GetValueByKey(Of AppearanceObject)(colInfo, "AppearanceHeader")
                    fmt = LayoutEngineExtension.GetValueByKey(Of FormatInfo)(colInfo, "DisplayFormat")
                    ' A column without a DisplayFormat keeps the default format string of
                    ' GridExCol.
                    If fmt IsNot Nothing Then
                        col._FormatString = fmt.FormatString
                    End If
                    _columnInfos.Add(col)
                Next
            End If
        End Sub
    End Class
End Namespace
