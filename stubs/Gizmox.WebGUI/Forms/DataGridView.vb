' Stand-in for Visual WebGUI (Gizmox.WebGUI): DataGridView of Gizmox.WebGUI.Forms with its
' columns, rows, cells and styles, over the Windows Forms grid. Each Gizmox part stands for one
' native part; the native grid binds, edits, sorts and paints. A native part the grid made on
' its own (a generated column, a new row) gets its Gizmox twin when it is first asked for.
' A Gizmox text box or combo cell (and a program's subclass of one) stands on a native bridge
' cell: the grid clones the bridge for each row, the clone gets a twin of the program's cell
' class, and the bridge asks that twin for the cell's value and calls its render hooks before
' painting (Visual WebGUI's renderer calls them when it writes the cell).
Imports SWF = System.Windows.Forms
Imports Gizmox.WebGUI.Common.Interfaces
Imports System.Runtime.CompilerServices

Namespace Gizmox.WebGUI.Forms

    Public Delegate Sub DataGridViewCellEventHandler(sender As Object, e As DataGridViewCellEventArgs)
    Public Delegate Sub DataGridViewCellFormattingEventHandler(sender As Object, e As DataGridViewCellFormattingEventArgs)
    Public Delegate Sub DataGridViewDataErrorEventHandler(sender As Object, e As DataGridViewDataErrorEventArgs)
    Public Delegate Sub DataGridViewRowCancelEventHandler(sender As Object, e As DataGridViewRowCancelEventArgs)
    Public Delegate Sub DataGridViewRowsAddedEventHandler(sender As Object, e As DataGridViewRowsAddedEventArgs)
    Public Delegate Sub DataGridViewCellValidatingEventHandler(sender As Object, e As DataGridViewCellValidatingEventArgs)

    Public Class DataGridViewCellEventArgs
        Inherits EventArgs

        Public Sub New(columnIndex As Integer, rowIndex As Integer)
            Me.ColumnIndex = columnIndex
            Me.RowIndex = rowIndex
        End Sub

        Public ReadOnly Property ColumnIndex As Integer
        Public ReadOnly Property RowIndex As Integer
    End Class

    Public Class DataGridViewCellFormattingEventArgs
        Inherits EventArgs
        Private ReadOnly mobjNative As SWF.DataGridViewCellFormattingEventArgs

        Friend Sub New(objNative As SWF.DataGridViewCellFormattingEventArgs)
            mobjNative = objNative
        End Sub

        Public ReadOnly Property ColumnIndex As Integer
            Get
                Return mobjNative.ColumnIndex
            End Get
        End Property

        Public ReadOnly Property RowIndex As Integer
            Get
                Return mobjNative.RowIndex
            End Get
        End Property

        Public Property Value As Object
            Get
                Return mobjNative.Value
            End Get
            Set(value As Object)
                mobjNative.Value = value
            End Set
        End Property

        Public Property CellStyle As DataGridViewCellStyle
            Get
                Return New DataGridViewCellStyle(mobjNative.CellStyle)
            End Get
            Set(value As DataGridViewCellStyle)
                mobjNative.CellStyle = value.Native
            End Set
        End Property

        Public Property FormattingApplied As Boolean
            Get
                Return mobjNative.FormattingApplied
            End Get
            Set(value As Boolean)
                mobjNative.FormattingApplied = value
            End Set
        End Property
    End Class

    Public Class DataGridViewDataErrorEventArgs
        Inherits CancelEventArgs

        Public Sub New(exception As Exception, columnIndex As Integer, rowIndex As Integer)
            Me.Exception = exception
            Me.ColumnIndex = columnIndex
            Me.RowIndex = rowIndex
        End Sub

        Public ReadOnly Property Exception As Exception
        Public ReadOnly Property ColumnIndex As Integer
        Public ReadOnly Property RowIndex As Integer
        Public Property ThrowException As Boolean
    End Class

    Public Class DataGridViewRowCancelEventArgs
        Inherits CancelEventArgs

        Public Sub New(row As DataGridViewRow)
            Me.Row = row
        End Sub

        Public ReadOnly Property Row As DataGridViewRow
    End Class

    Public Class DataGridViewRowsAddedEventArgs
        Inherits EventArgs

        Public Sub New(rowIndex As Integer, rowCount As Integer)
            Me.RowIndex = rowIndex
            Me.RowCount = rowCount
        End Sub

        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property RowCount As Integer
    End Class

    Public Class DataGridViewCellValidatingEventArgs
        Inherits CancelEventArgs

        Public Sub New(columnIndex As Integer, rowIndex As Integer, formattedValue As Object)
            Me.ColumnIndex = columnIndex
            Me.RowIndex = rowIndex
            Me.FormattedValue = formattedValue
        End Sub

        Public ReadOnly Property ColumnIndex As Integer
        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property FormattedValue As Object
    End Class

    Public Class DataGridViewCellStyle
        Private ReadOnly mobjNative As SWF.DataGridViewCellStyle

        Public Sub New()
            Me.New(New SWF.DataGridViewCellStyle())
        End Sub

        Friend Sub New(objNative As SWF.DataGridViewCellStyle)
            mobjNative = objNative
        End Sub

        Friend ReadOnly Property Native As SWF.DataGridViewCellStyle
            Get
                Return mobjNative
            End Get
        End Property

        Public Property ForeColor As Color
            Get
                Return mobjNative.ForeColor
            End Get
            Set(value As Color)
                mobjNative.ForeColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return mobjNative.BackColor
            End Get
            Set(value As Color)
                mobjNative.BackColor = value
            End Set
        End Property

        Public Property SelectionForeColor As Color
            Get
                Return mobjNative.SelectionForeColor
            End Get
            Set(value As Color)
                mobjNative.SelectionForeColor = value
            End Set
        End Property

        Public Property SelectionBackColor As Color
            Get
                Return mobjNative.SelectionBackColor
            End Get
            Set(value As Color)
                mobjNative.SelectionBackColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return mobjNative.Font
            End Get
            Set(value As Font)
                mobjNative.Font = value
            End Set
        End Property

        Public Property Alignment As DataGridViewContentAlignment
            Get
                Return CType(mobjNative.Alignment, DataGridViewContentAlignment)
            End Get
            Set(value As DataGridViewContentAlignment)
                mobjNative.Alignment = CType(value, SWF.DataGridViewContentAlignment)
            End Set
        End Property

        Public Property Format As String
            Get
                Return mobjNative.Format
            End Get
            Set(value As String)
                mobjNative.Format = value
            End Set
        End Property

        Public Property FormatProvider As IFormatProvider
            Get
                Return mobjNative.FormatProvider
            End Get
            Set(value As IFormatProvider)
                mobjNative.FormatProvider = value
            End Set
        End Property

        Public Property NullValue As Object
            Get
                Return mobjNative.NullValue
            End Get
            Set(value As Object)
                mobjNative.NullValue = value
            End Set
        End Property

        Public Property WrapMode As DataGridViewTriState
            Get
                Return CType(mobjNative.WrapMode, DataGridViewTriState)
            End Get
            Set(value As DataGridViewTriState)
                mobjNative.WrapMode = CType(value, SWF.DataGridViewTriState)
            End Set
        End Property
    End Class

    ''' <summary>The Gizmox twins of the native grid parts, made on first use.</summary>
    Friend NotInheritable Class GridTwins
        Private Shared ReadOnly mobjColumns As New ConditionalWeakTable(Of SWF.DataGridViewColumn, DataGridViewColumn)
        Private Shared ReadOnly mobjRows As New ConditionalWeakTable(Of SWF.DataGridViewRow, DataGridViewRow)
        Private Shared ReadOnly mobjCells As New ConditionalWeakTable(Of SWF.DataGridViewCell, DataGridViewCell)

        Private Sub New()
        End Sub

        Public Shared Sub Register(objNative As SWF.DataGridViewColumn, objColumn As DataGridViewColumn)
            mobjColumns.Remove(objNative)
            mobjColumns.Add(objNative, objColumn)
        End Sub

        Public Shared Sub Register(objNative As SWF.DataGridViewCell, objCell As DataGridViewCell)
            mobjCells.Remove(objNative)
            mobjCells.Add(objNative, objCell)
        End Sub

        Public Shared Function Column(objNative As SWF.DataGridViewColumn) As DataGridViewColumn
            If objNative Is Nothing Then Return Nothing
            Dim objColumn As DataGridViewColumn = Nothing
            If mobjColumns.TryGetValue(objNative, objColumn) Then Return objColumn
            ' The twin registers itself as it is made (Mono's GetValue would add it a second time).
            objColumn = DataGridViewColumn.Wrap(objNative)
            Register(objNative, objColumn)
            Return objColumn
        End Function

        Public Shared Function Row(objNative As SWF.DataGridViewRow) As DataGridViewRow
            If objNative Is Nothing Then Return Nothing
            Return mobjRows.GetValue(objNative, Function(n) New DataGridViewRow(n))
        End Function

        Public Shared Function Cell(objNative As SWF.DataGridViewCell) As DataGridViewCell
            If objNative Is Nothing Then Return Nothing
            Dim objBridge = TryCast(objNative, INativeCell)
            If objBridge IsNot Nothing AndAlso objBridge.Owner IsNot Nothing Then Return objBridge.Owner
            Dim objCell As DataGridViewCell = Nothing
            If mobjCells.TryGetValue(objNative, objCell) Then Return objCell
            objCell = DataGridViewCell.Wrap(objNative)
            Register(objNative, objCell)
            Return objCell
        End Function
    End Class

    Public MustInherit Class DataGridViewElement
        Public MustOverride ReadOnly Property DataGridView As DataGridView

        ''' <summary>Raises the grid's CellClick (for this cell where no arguments are given).</summary>
        Protected Sub RaiseCellClick(e As DataGridViewCellEventArgs)
            Dim objCell = TryCast(Me, DataGridViewCell)
            If e Is Nothing AndAlso objCell IsNot Nothing Then e = New DataGridViewCellEventArgs(objCell.ColumnIndex, objCell.RowIndex)
            If DataGridView IsNot Nothing AndAlso e IsNot Nothing Then DataGridView.OnCellClick(e)
        End Sub
    End Class

    Public MustInherit Class DataGridViewBand
        Inherits DataGridViewElement

        Public Property Tag As Object
        Public MustOverride ReadOnly Property Index As Integer
        ''' <summary>The type of the band's header cell; the native grid draws its own headers.</summary>
        Public Property DefaultHeaderCellType As Type
    End Class

    ''' <summary>Writes the attributes of a cell for the renderer: here they are kept by name.</summary>
    Friend Class AttributeWriter
        Implements IAttributeWriter
        Public ReadOnly Attributes As New Dictionary(Of String, String)

        Public Sub WriteAttributeString(name As String, value As String) Implements IAttributeWriter.WriteAttributeString
            Attributes(name) = value
        End Sub
    End Class

    ''' <summary>A native cell that stands for a Gizmox cell: it hands the value and the render hooks to it.</summary>
    Friend Interface INativeCell
        Property Owner As DataGridViewCell
        Function BaseGetValue(rowIndex As Integer) As Object
    End Interface

    Friend Class NativeTextBoxCell
        Inherits SWF.DataGridViewTextBoxCell
        Implements INativeCell

        Public Property Owner As DataGridViewCell Implements INativeCell.Owner

        Public Function BaseGetValue(rowIndex As Integer) As Object Implements INativeCell.BaseGetValue
            Return MyBase.GetValue(rowIndex)
        End Function

        Protected Overrides Function GetValue(rowIndex As Integer) As Object
            Return If(Owner Is Nothing, MyBase.GetValue(rowIndex), Owner.GetValueCore(rowIndex))
        End Function

        Public Overrides Function Clone() As Object
            Return DataGridViewCell.CloneTwin(Owner, DirectCast(MyBase.Clone(), INativeCell))
        End Function

        Protected Overrides Sub Paint(graphics As Graphics, clipBounds As Rectangle, cellBounds As Rectangle, rowIndex As Integer, cellState As SWF.DataGridViewElementStates, value As Object, formattedValue As Object, errorText As String, cellStyle As SWF.DataGridViewCellStyle, advancedBorderStyle As SWF.DataGridViewAdvancedBorderStyle, paintParts As SWF.DataGridViewPaintParts)
            If Owner IsNot Nothing Then Owner.RenderCore(cellStyle, formattedValue)
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
        End Sub
    End Class

    Friend Class NativeComboBoxCell
        Inherits SWF.DataGridViewComboBoxCell
        Implements INativeCell

        Public Property Owner As DataGridViewCell Implements INativeCell.Owner

        Public Function BaseGetValue(rowIndex As Integer) As Object Implements INativeCell.BaseGetValue
            Return MyBase.GetValue(rowIndex)
        End Function

        Protected Overrides Function GetValue(rowIndex As Integer) As Object
            Return If(Owner Is Nothing, MyBase.GetValue(rowIndex), Owner.GetValueCore(rowIndex))
        End Function

        Public Overrides Function Clone() As Object
            Return DataGridViewCell.CloneTwin(Owner, DirectCast(MyBase.Clone(), INativeCell))
        End Function

        Protected Overrides Sub Paint(graphics As Graphics, clipBounds As Rectangle, cellBounds As Rectangle, rowIndex As Integer, cellState As SWF.DataGridViewElementStates, value As Object, formattedValue As Object, errorText As String, cellStyle As SWF.DataGridViewCellStyle, advancedBorderStyle As SWF.DataGridViewAdvancedBorderStyle, paintParts As SWF.DataGridViewPaintParts)
            If Owner IsNot Nothing Then Owner.RenderCore(cellStyle, formattedValue)
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
        End Sub
    End Class

    ''' <summary>The panel a cell hosts controls on (Visual WebGUI); the native grid does not show it.</summary>
    Public Class DataGridViewCellPanel
        Inherits Panel

        Public Sub New(ownerCell As DataGridViewCell)
            Me.OwnerCell = ownerCell
        End Sub

        Public ReadOnly Property OwnerCell As DataGridViewCell
    End Class

    Public Class DataGridViewColumn
        Inherits DataGridViewBand
        Private ReadOnly mobjNative As SWF.DataGridViewColumn

        Public Sub New()
            Me.New(New SWF.DataGridViewColumn())
        End Sub

        Friend Sub New(objNative As SWF.DataGridViewColumn)
            mobjNative = objNative
            GridTwins.Register(objNative, Me)
        End Sub

        Friend Shared Function Wrap(objNative As SWF.DataGridViewColumn) As DataGridViewColumn
            If TypeOf objNative Is SWF.DataGridViewCheckBoxColumn Then Return New DataGridViewCheckBoxColumn(objNative)
            If TypeOf objNative Is SWF.DataGridViewComboBoxColumn Then Return New DataGridViewComboBoxColumn(objNative)
            If TypeOf objNative Is SWF.DataGridViewTextBoxColumn Then Return New DataGridViewTextBoxColumn(objNative)
            Return New DataGridViewColumn(objNative)
        End Function

        Friend ReadOnly Property Native As SWF.DataGridViewColumn
            Get
                Return mobjNative
            End Get
        End Property

        Public Overrides ReadOnly Property DataGridView As DataGridView
            Get
                Return If(mobjNative.DataGridView Is Nothing, Nothing, DirectCast(Control.FromNative(mobjNative.DataGridView), DataGridView))
            End Get
        End Property

        Public Overrides ReadOnly Property Index As Integer
            Get
                Return mobjNative.Index
            End Get
        End Property

        Public Property Name As String
            Get
                Return mobjNative.Name
            End Get
            Set(value As String)
                mobjNative.Name = value
            End Set
        End Property

        Public Property HeaderText As String
            Get
                Return mobjNative.HeaderText
            End Get
            Set(value As String)
                mobjNative.HeaderText = value
            End Set
        End Property

        Public Property DataPropertyName As String
            Get
                Return mobjNative.DataPropertyName
            End Get
            Set(value As String)
                mobjNative.DataPropertyName = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mobjNative.Visible
            End Get
            Set(value As Boolean)
                mobjNative.Visible = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mobjNative.Width
            End Get
            Set(value As Integer)
                mobjNative.Width = value
            End Set
        End Property

        Public Property MinimumWidth As Integer
            Get
                Return mobjNative.MinimumWidth
            End Get
            Set(value As Integer)
                mobjNative.MinimumWidth = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return mobjNative.ReadOnly
            End Get
            Set(value As Boolean)
                mobjNative.ReadOnly = value
            End Set
        End Property

        Public Property Frozen As Boolean
            Get
                Return mobjNative.Frozen
            End Get
            Set(value As Boolean)
                mobjNative.Frozen = value
            End Set
        End Property

        Public Property DisplayIndex As Integer
            Get
                Return mobjNative.DisplayIndex
            End Get
            Set(value As Integer)
                mobjNative.DisplayIndex = value
            End Set
        End Property

        Public Property Resizable As DataGridViewTriState
            Get
                Return CType(mobjNative.Resizable, DataGridViewTriState)
            End Get
            Set(value As DataGridViewTriState)
                mobjNative.Resizable = CType(value, SWF.DataGridViewTriState)
            End Set
        End Property

        Public Property SortMode As DataGridViewColumnSortMode
            Get
                Return CType(mobjNative.SortMode, DataGridViewColumnSortMode)
            End Get
            Set(value As DataGridViewColumnSortMode)
                mobjNative.SortMode = CType(value, SWF.DataGridViewColumnSortMode)
            End Set
        End Property

        Public Property AutoSizeMode As DataGridViewAutoSizeColumnMode
            Get
                Return CType(mobjNative.AutoSizeMode, DataGridViewAutoSizeColumnMode)
            End Get
            Set(value As DataGridViewAutoSizeColumnMode)
                mobjNative.AutoSizeMode = CType(value, SWF.DataGridViewAutoSizeColumnMode)
            End Set
        End Property

        Public Property ValueType As Type
            Get
                Return mobjNative.ValueType
            End Get
            Set(value As Type)
                mobjNative.ValueType = value
            End Set
        End Property

        Public Property DefaultCellStyle As DataGridViewCellStyle
            Get
                Return New DataGridViewCellStyle(mobjNative.DefaultCellStyle)
            End Get
            Set(value As DataGridViewCellStyle)
                mobjNative.DefaultCellStyle = If(value Is Nothing, Nothing, value.Native)
            End Set
        End Property

        Public ReadOnly Property InheritedStyle As DataGridViewCellStyle
            Get
                Return New DataGridViewCellStyle(mobjNative.InheritedStyle)
            End Get
        End Property

        Public ReadOnly Property HeaderCell As DataGridViewColumnHeaderCell
            Get
                Return DirectCast(GridTwins.Cell(mobjNative.HeaderCell), DataGridViewColumnHeaderCell)
            End Get
        End Property

        Public Overridable Property CellTemplate As DataGridViewCell
            Get
                Return GridTwins.Cell(mobjNative.CellTemplate)
            End Get
            Set(value As DataGridViewCell)
                mobjNative.CellTemplate = If(value Is Nothing, Nothing, value.Native)
            End Set
        End Property
    End Class

    Public Class DataGridViewTextBoxColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New SWF.DataGridViewTextBoxColumn())
            CellTemplate = New DataGridViewTextBoxCell()
        End Sub

        Friend Sub New(objNative As SWF.DataGridViewColumn)
            MyBase.New(objNative)
        End Sub
    End Class

    Public Class DataGridViewCheckBoxColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New SWF.DataGridViewCheckBoxColumn())
        End Sub

        Friend Sub New(objNative As SWF.DataGridViewColumn)
            MyBase.New(objNative)
        End Sub

        Public Property FlatStyle As FlatStyle
            Get
                Return CType(DirectCast(Native, SWF.DataGridViewCheckBoxColumn).FlatStyle, FlatStyle)
            End Get
            Set(value As FlatStyle)
                DirectCast(Native, SWF.DataGridViewCheckBoxColumn).FlatStyle = CType(value, SWF.FlatStyle)
            End Set
        End Property
    End Class

    Public Class DataGridViewComboBoxColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New SWF.DataGridViewComboBoxColumn())
            CellTemplate = New DataGridViewComboBoxCell()
        End Sub

        Friend Sub New(objNative As SWF.DataGridViewColumn)
            MyBase.New(objNative)
        End Sub

        Private ReadOnly Property NativeCombo As SWF.DataGridViewComboBoxColumn
            Get
                Return DirectCast(Native, SWF.DataGridViewComboBoxColumn)
            End Get
        End Property

        Public ReadOnly Property Items As SWF.DataGridViewComboBoxCell.ObjectCollection
            Get
                Return NativeCombo.Items
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return NativeCombo.DataSource
            End Get
            Set(value As Object)
                NativeCombo.DataSource = value
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return NativeCombo.DisplayMember
            End Get
            Set(value As String)
                NativeCombo.DisplayMember = value
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return NativeCombo.ValueMember
            End Get
            Set(value As String)
                NativeCombo.ValueMember = value
            End Set
        End Property

        Public Property AutoComplete As Boolean
            Get
                Return NativeCombo.AutoComplete
            End Get
            Set(value As Boolean)
                NativeCombo.AutoComplete = value
            End Set
        End Property

        Public Property DisplayStyle As DataGridViewComboBoxDisplayStyle
            Get
                Return CType(NativeCombo.DisplayStyle, DataGridViewComboBoxDisplayStyle)
            End Get
            Set(value As DataGridViewComboBoxDisplayStyle)
                NativeCombo.DisplayStyle = CType(value, SWF.DataGridViewComboBoxDisplayStyle)
            End Set
        End Property

        Public Property DisplayStyleForCurrentCellOnly As Boolean
            Get
                Return NativeCombo.DisplayStyleForCurrentCellOnly
            End Get
            Set(value As Boolean)
                NativeCombo.DisplayStyleForCurrentCellOnly = value
            End Set
        End Property

        Public Property FlatStyle As FlatStyle
            Get
                Return CType(NativeCombo.FlatStyle, FlatStyle)
            End Get
            Set(value As FlatStyle)
                NativeCombo.FlatStyle = CType(value, SWF.FlatStyle)
            End Set
        End Property
    End Class

    Public Class DataGridViewButtonColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New SWF.DataGridViewButtonColumn())
        End Sub
    End Class

    Public Class DataGridViewImageColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New SWF.DataGridViewImageColumn())
        End Sub

        Public Property Description As String
            Get
                Return DirectCast(Native, SWF.DataGridViewImageColumn).Description
            End Get
            Set(value As String)
                DirectCast(Native, SWF.DataGridViewImageColumn).Description = value
            End Set
        End Property
    End Class

    Public Class DataGridViewLinkColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New SWF.DataGridViewLinkColumn())
        End Sub

        Private ReadOnly Property NativeLink As SWF.DataGridViewLinkColumn
            Get
                Return DirectCast(Native, SWF.DataGridViewLinkColumn)
            End Get
        End Property

        Public Property LinkColor As Color
            Get
                Return NativeLink.LinkColor
            End Get
            Set(value As Color)
                NativeLink.LinkColor = value
            End Set
        End Property

        Public Property ActiveLinkColor As Color
            Get
                Return NativeLink.ActiveLinkColor
            End Get
            Set(value As Color)
                NativeLink.ActiveLinkColor = value
            End Set
        End Property

        Public Property VisitedLinkColor As Color
            Get
                Return NativeLink.VisitedLinkColor
            End Get
            Set(value As Color)
                NativeLink.VisitedLinkColor = value
            End Set
        End Property

        Public Property TrackVisitedState As Boolean
            Get
                Return NativeLink.TrackVisitedState
            End Get
            Set(value As Boolean)
                NativeLink.TrackVisitedState = value
            End Set
        End Property

        ''' <summary>Whether the browser follows the link itself, and the address (Visual WebGUI).</summary>
        Public Property ClientMode As Boolean
        Public Property Url As String
    End Class

    Public Class DataGridViewCell
        Inherits DataGridViewElement
        Private mobjNative As SWF.DataGridViewCell
        Private mobjPanel As DataGridViewCellPanel

        Friend Sub New(objNative As SWF.DataGridViewCell)
            Bind(objNative)
        End Sub

        Private Sub Bind(objNative As SWF.DataGridViewCell)
            mobjNative = objNative
            Dim objBridge = TryCast(objNative, INativeCell)
            If objBridge IsNot Nothing Then objBridge.Owner = Me Else GridTwins.Register(objNative, Me)
        End Sub

        ''' <summary>Gives a clone of a bridge cell a twin of the Gizmox cell's own class.</summary>
        Friend Shared Function CloneTwin(objOwner As DataGridViewCell, objClone As INativeCell) As Object
            If objOwner IsNot Nothing Then DirectCast(Activator.CreateInstance(objOwner.GetType()), DataGridViewCell).Bind(DirectCast(objClone, SWF.DataGridViewCell))
            Return objClone
        End Function

        ''' <summary>The cell's value in a row (overridable, as the grid reads it).</summary>
        Protected Overridable Function GetValue(rowIndex As Integer) As Object
            Dim objBridge = TryCast(mobjNative, INativeCell)
            Return If(objBridge Is Nothing, mobjNative.Value, objBridge.BaseGetValue(rowIndex))
        End Function

        Friend Function GetValueCore(rowIndex As Integer) As Object
            Return GetValue(rowIndex)
        End Function

        ''' <summary>Calls the render hooks, as the renderer does before it writes the cell.</summary>
        Friend Sub RenderCore(objStyle As SWF.DataGridViewCellStyle, objFormattedValue As Object)
            Dim objWriter As New AttributeWriter()
            RenderReadOnlyAttribute(objWriter)
            RenderForeColorAttribute(objWriter, New DataGridViewCellStyle(objStyle))
            RenderCellValue(VWGContext.Current, objWriter, objFormattedValue)
        End Sub

        Protected Overridable Sub RenderReadOnlyAttribute(objWriter As IAttributeWriter)
            If [ReadOnly] Then objWriter.WriteAttributeString("ReadOnly", "1")
        End Sub

        Protected Overridable Sub RenderForeColorAttribute(objWriter As IAttributeWriter, objInheritedCellStyle As DataGridViewCellStyle)
            objWriter.WriteAttributeString("ForeColor", ColorTranslator.ToHtml(objInheritedCellStyle.ForeColor))
        End Sub

        Protected Overridable Sub RenderCellValue(objContext As IContext, objWriter As IAttributeWriter, objFormatedValue As Object)
            objWriter.WriteAttributeString("Value", Convert.ToString(objFormatedValue))
        End Sub

        ''' <summary>The panel the cell hosts controls on (Visual WebGUI).</summary>
        Public ReadOnly Property Panel As DataGridViewCellPanel
            Get
                If mobjPanel Is Nothing Then mobjPanel = New DataGridViewCellPanel(Me)
                Return mobjPanel
            End Get
        End Property

        ''' <summary>The columns and rows the cell spans (Visual WebGUI); the native grid shows one each.</summary>
        Public Property Colspan As Integer = 1
        Public Property Rowspan As Integer = 1

        Friend Shared Function Wrap(objNative As SWF.DataGridViewCell) As DataGridViewCell
            If TypeOf objNative Is SWF.DataGridViewColumnHeaderCell Then Return New DataGridViewColumnHeaderCell(objNative)
            If TypeOf objNative Is SWF.DataGridViewComboBoxCell Then Return New DataGridViewComboBoxCell(objNative)
            If TypeOf objNative Is SWF.DataGridViewTextBoxCell Then Return New DataGridViewTextBoxCell(objNative)
            Return New DataGridViewCell(objNative)
        End Function

        Friend ReadOnly Property Native As SWF.DataGridViewCell
            Get
                Return mobjNative
            End Get
        End Property

        Public Overrides ReadOnly Property DataGridView As DataGridView
            Get
                Return If(mobjNative.DataGridView Is Nothing, Nothing, DirectCast(Control.FromNative(mobjNative.DataGridView), DataGridView))
            End Get
        End Property

        Public Property Value As Object
            Get
                Return mobjNative.Value
            End Get
            Set(value As Object)
                mobjNative.Value = value
            End Set
        End Property

        Public ReadOnly Property FormattedValue As Object
            Get
                Return mobjNative.FormattedValue
            End Get
        End Property

        Public Property ValueType As Type
            Get
                Return mobjNative.ValueType
            End Get
            Set(value As Type)
                mobjNative.ValueType = value
            End Set
        End Property

        Public Property Style As DataGridViewCellStyle
            Get
                Return New DataGridViewCellStyle(mobjNative.Style)
            End Get
            Set(value As DataGridViewCellStyle)
                mobjNative.Style = If(value Is Nothing, Nothing, value.Native)
            End Set
        End Property

        Public ReadOnly Property ColumnIndex As Integer
            Get
                Return mobjNative.ColumnIndex
            End Get
        End Property

        Public ReadOnly Property RowIndex As Integer
            Get
                Return mobjNative.RowIndex
            End Get
        End Property

        Public ReadOnly Property OwningColumn As DataGridViewColumn
            Get
                Return GridTwins.Column(mobjNative.OwningColumn)
            End Get
        End Property

        Public ReadOnly Property OwningRow As DataGridViewRow
            Get
                Return GridTwins.Row(mobjNative.OwningRow)
            End Get
        End Property

        Public Property ToolTipText As String
            Get
                Return mobjNative.ToolTipText
            End Get
            Set(value As String)
                mobjNative.ToolTipText = value
            End Set
        End Property

        Public Overridable Property [ReadOnly] As Boolean
            Get
                Return mobjNative.ReadOnly
            End Get
            Set(value As Boolean)
                mobjNative.ReadOnly = value
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return mobjNative.Selected
            End Get
            Set(value As Boolean)
                mobjNative.Selected = value
            End Set
        End Property
    End Class

    Public Class DataGridViewTextBoxCell
        Inherits DataGridViewCell

        Public Sub New()
            MyBase.New(New NativeTextBoxCell())
        End Sub

        Friend Sub New(objNative As SWF.DataGridViewCell)
            MyBase.New(objNative)
        End Sub
    End Class

    Public Class DataGridViewComboBoxCell
        Inherits DataGridViewCell

        Public Sub New()
            MyBase.New(New NativeComboBoxCell())
        End Sub

        ''' <summary>The text the cell shows for its value (Visual WebGUI).</summary>
        Public ReadOnly Property ValueText As String
            Get
                Return Convert.ToString(FormattedValue)
            End Get
        End Property

        ''' <summary>Whether a form of the program stands in for the drop-down list (Visual WebGUI).</summary>
        Protected Overridable ReadOnly Property IsCustomDropDown As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overridable Function GetCustomDropDown() As Form
            Return Nothing
        End Function

        ''' <summary>Shows the program's drop-down form where the cell has one; False where it has none.</summary>
        Friend Function ShowCustomDropDown() As Boolean
            If Not IsCustomDropDown Then Return False
            Dim objDropDown = GetCustomDropDown()
            If objDropDown IsNot Nothing Then objDropDown.Show()
            Return True
        End Function

        Friend Sub New(objNative As SWF.DataGridViewCell)
            MyBase.New(objNative)
        End Sub

        Private ReadOnly Property NativeCombo As SWF.DataGridViewComboBoxCell
            Get
                Return DirectCast(Native, SWF.DataGridViewComboBoxCell)
            End Get
        End Property

        Public ReadOnly Property Items As SWF.DataGridViewComboBoxCell.ObjectCollection
            Get
                Return NativeCombo.Items
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return NativeCombo.DataSource
            End Get
            Set(value As Object)
                NativeCombo.DataSource = value
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return NativeCombo.DisplayMember
            End Get
            Set(value As String)
                NativeCombo.DisplayMember = value
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return NativeCombo.ValueMember
            End Get
            Set(value As String)
                NativeCombo.ValueMember = value
            End Set
        End Property

        Public Property FlatStyle As FlatStyle
            Get
                Return CType(NativeCombo.FlatStyle, FlatStyle)
            End Get
            Set(value As FlatStyle)
                NativeCombo.FlatStyle = CType(value, SWF.FlatStyle)
            End Set
        End Property
    End Class

    Public Class DataGridViewColumnHeaderCell
        Inherits DataGridViewCell

        Friend Sub New(objNative As SWF.DataGridViewCell)
            MyBase.New(objNative)
        End Sub
    End Class

    Public Class DataGridViewRow
        Inherits DataGridViewBand
        Private ReadOnly mobjNative As SWF.DataGridViewRow

        Public Sub New()
            Me.New(New SWF.DataGridViewRow())
        End Sub

        Friend Sub New(objNative As SWF.DataGridViewRow)
            mobjNative = objNative
        End Sub

        Friend ReadOnly Property Native As SWF.DataGridViewRow
            Get
                Return mobjNative
            End Get
        End Property

        Public Overrides ReadOnly Property DataGridView As DataGridView
            Get
                Return If(mobjNative.DataGridView Is Nothing, Nothing, DirectCast(Control.FromNative(mobjNative.DataGridView), DataGridView))
            End Get
        End Property

        Public Overrides ReadOnly Property Index As Integer
            Get
                Return mobjNative.Index
            End Get
        End Property

        Public ReadOnly Property Cells As DataGridViewCellCollection
            Get
                Return New DataGridViewCellCollection(mobjNative.Cells)
            End Get
        End Property

        Public ReadOnly Property DataBoundItem As Object
            Get
                Return mobjNative.DataBoundItem
            End Get
        End Property

        Public Property DefaultCellStyle As DataGridViewCellStyle
            Get
                Return New DataGridViewCellStyle(mobjNative.DefaultCellStyle)
            End Get
            Set(value As DataGridViewCellStyle)
                mobjNative.DefaultCellStyle = If(value Is Nothing, Nothing, value.Native)
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return mobjNative.Height
            End Get
            Set(value As Integer)
                mobjNative.Height = value
            End Set
        End Property

        Public Property Frozen As Boolean
            Get
                Return mobjNative.Frozen
            End Get
            Set(value As Boolean)
                mobjNative.Frozen = value
            End Set
        End Property

        Public Property Resizable As DataGridViewTriState
            Get
                Return CType(mobjNative.Resizable, DataGridViewTriState)
            End Get
            Set(value As DataGridViewTriState)
                mobjNative.Resizable = CType(value, SWF.DataGridViewTriState)
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return mobjNative.ReadOnly
            End Get
            Set(value As Boolean)
                mobjNative.ReadOnly = value
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return mobjNative.Selected
            End Get
            Set(value As Boolean)
                mobjNative.Selected = value
            End Set
        End Property

        Public ReadOnly Property IsNewRow As Boolean
            Get
                Return mobjNative.IsNewRow
            End Get
        End Property
    End Class

    Public Class DataGridViewCellCollection
        Inherits BaseCollection
        Private ReadOnly mobjNative As SWF.DataGridViewCellCollection

        Friend Sub New(objNative As SWF.DataGridViewCellCollection)
            mobjNative = objNative
        End Sub

        Protected Overrides Function GetItems() As IList
            Return mobjNative.Cast(Of SWF.DataGridViewCell)().Select(Function(c) GridTwins.Cell(c)).ToList()
        End Function

        Default Public ReadOnly Property Item(index As Integer) As DataGridViewCell
            Get
                Return GridTwins.Cell(mobjNative(index))
            End Get
        End Property

        Default Public ReadOnly Property Item(columnName As String) As DataGridViewCell
            Get
                Return GridTwins.Cell(mobjNative(columnName))
            End Get
        End Property
    End Class

    Public Class DataGridViewColumnCollection
        Inherits BaseCollection
        Private ReadOnly mobjNative As SWF.DataGridViewColumnCollection

        Friend Sub New(objNative As SWF.DataGridViewColumnCollection)
            mobjNative = objNative
        End Sub

        Protected Overrides Function GetItems() As IList
            Return mobjNative.Cast(Of SWF.DataGridViewColumn)().Select(Function(c) GridTwins.Column(c)).ToList()
        End Function

        Public Function Add(column As DataGridViewColumn) As Integer
            Return mobjNative.Add(column.Native)
        End Function

        Public Function Add(columnName As String, headerText As String) As Integer
            Return Add(New DataGridViewTextBoxColumn() With {.Name = columnName, .HeaderText = headerText})
        End Function

        Public Sub AddRange(ParamArray columns As DataGridViewColumn())
            For Each objColumn In columns
                Add(objColumn)
            Next
        End Sub

        Public Sub Remove(column As DataGridViewColumn)
            mobjNative.Remove(column.Native)
        End Sub

        Public Sub Clear()
            mobjNative.Clear()
        End Sub

        Public Function Contains(columnName As String) As Boolean
            Return mobjNative.Contains(columnName)
        End Function

        Public Function Contains(column As DataGridViewColumn) As Boolean
            Return mobjNative.Contains(column.Native)
        End Function

        Default Public ReadOnly Property Item(index As Integer) As DataGridViewColumn
            Get
                Return GridTwins.Column(mobjNative(index))
            End Get
        End Property

        Default Public ReadOnly Property Item(columnName As String) As DataGridViewColumn
            Get
                Return GridTwins.Column(mobjNative(columnName))
            End Get
        End Property
    End Class

    Public Class DataGridViewRowCollection
        Inherits BaseCollection
        Private ReadOnly mobjNative As SWF.DataGridViewRowCollection

        Friend Sub New(objNative As SWF.DataGridViewRowCollection)
            mobjNative = objNative
        End Sub

        Protected Overrides Function GetItems() As IList
            Return Enumerable.Range(0, mobjNative.Count).Select(Function(i) GridTwins.Row(mobjNative(i))).ToList()
        End Function

        Public Function Add() As Integer
            Return mobjNative.Add()
        End Function

        Public Function Add(ParamArray values As Object()) As Integer
            Return mobjNative.Add(values)
        End Function

        Public Function Add(row As DataGridViewRow) As Integer
            Return mobjNative.Add(row.Native)
        End Function

        Public Sub Remove(row As DataGridViewRow)
            mobjNative.Remove(row.Native)
        End Sub

        Public Sub RemoveAt(index As Integer)
            mobjNative.RemoveAt(index)
        End Sub

        Public Sub Clear()
            mobjNative.Clear()
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As DataGridViewRow
            Get
                Return GridTwins.Row(mobjNative(index))
            End Get
        End Property
    End Class

    Public Class DataGridViewSelectedRowCollection
        Inherits BaseCollection
        Private ReadOnly mcolRows As List(Of DataGridViewRow)

        Friend Sub New(objNative As SWF.DataGridViewSelectedRowCollection)
            mcolRows = objNative.Cast(Of SWF.DataGridViewRow)().Select(Function(r) GridTwins.Row(r)).ToList()
        End Sub

        Protected Overrides Function GetItems() As IList
            Return mcolRows
        End Function

        Default Public ReadOnly Property Item(index As Integer) As DataGridViewRow
            Get
                Return mcolRows(index)
            End Get
        End Property
    End Class

    Public Class DataGridViewSelectedCellCollection
        Inherits BaseCollection
        Private ReadOnly mcolCells As List(Of DataGridViewCell)

        Friend Sub New(objNative As SWF.DataGridViewSelectedCellCollection)
            mcolCells = objNative.Cast(Of SWF.DataGridViewCell)().Select(Function(c) GridTwins.Cell(c)).ToList()
        End Sub

        Protected Overrides Function GetItems() As IList
            Return mcolCells
        End Function

        Default Public ReadOnly Property Item(index As Integer) As DataGridViewCell
            Get
                Return mcolCells(index)
            End Get
        End Property
    End Class

    Public Class DataGridView
        Inherits LeafControl

        Public Event DataError As DataGridViewDataErrorEventHandler
        Public Event CellFormatting As DataGridViewCellFormattingEventHandler
        Public Event CellClick As DataGridViewCellEventHandler
        Public Event CellDoubleClick As DataGridViewCellEventHandler
        Public Event CellContentClick As DataGridViewCellEventHandler
        Public Event CellValueChanged As DataGridViewCellEventHandler
        Public Event CellLeave As DataGridViewCellEventHandler
        Public Event CellEndEdit As DataGridViewCellEventHandler
        Public Event CellValidating As DataGridViewCellValidatingEventHandler
        Public Event UserDeletingRow As DataGridViewRowCancelEventHandler
        Public Event RowsAdded As DataGridViewRowsAddedEventHandler
        Public Event SelectionChanged As EventHandler

        Public Sub New()
            MyBase.New(New SWF.DataGridView())
            AddHandler NativeGrid.DataError, AddressOf NativeGrid_DataError
            AddHandler NativeGrid.CellFormatting, Sub(s, e) RaiseEvent CellFormatting(Me, New DataGridViewCellFormattingEventArgs(e))
            AddHandler NativeGrid.CellClick, Sub(s, e) OnCellClick(New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            AddHandler NativeGrid.CellBeginEdit, AddressOf NativeGrid_CellBeginEdit
            AddHandler NativeGrid.CellDoubleClick, Sub(s, e) RaiseEvent CellDoubleClick(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            AddHandler NativeGrid.CellContentClick, Sub(s, e) RaiseEvent CellContentClick(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            AddHandler NativeGrid.CellValueChanged, Sub(s, e) RaiseEvent CellValueChanged(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            AddHandler NativeGrid.CellLeave, Sub(s, e) RaiseEvent CellLeave(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            AddHandler NativeGrid.CellEndEdit, Sub(s, e) RaiseEvent CellEndEdit(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            AddHandler NativeGrid.CellValidating, AddressOf NativeGrid_CellValidating
            AddHandler NativeGrid.UserDeletingRow, AddressOf NativeGrid_UserDeletingRow
            AddHandler NativeGrid.RowsAdded, Sub(s, e) RaiseEvent RowsAdded(Me, New DataGridViewRowsAddedEventArgs(e.RowIndex, e.RowCount))
            AddHandler NativeGrid.SelectionChanged, Sub(s, e) RaiseEvent SelectionChanged(Me, e)
        End Sub

        Friend ReadOnly Property NativeGrid As SWF.DataGridView
            Get
                Return DirectCast(Native, SWF.DataGridView)
            End Get
        End Property

        Friend Overridable Sub OnCellClick(e As DataGridViewCellEventArgs)
            RaiseEvent CellClick(Me, e)
        End Sub

        ''' <summary>A combo cell with a drop-down form of the program opens that form instead of editing.</summary>
        Private Sub NativeGrid_CellBeginEdit(sender As Object, e As SWF.DataGridViewCellCancelEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim objCell = TryCast(GridTwins.Cell(NativeGrid(e.ColumnIndex, e.RowIndex)), DataGridViewComboBoxCell)
            If objCell IsNot Nothing AndAlso objCell.ShowCustomDropDown() Then e.Cancel = True
        End Sub

        Private Sub NativeGrid_DataError(sender As Object, e As SWF.DataGridViewDataErrorEventArgs)
            Dim objArgs As New DataGridViewDataErrorEventArgs(e.Exception, e.ColumnIndex, e.RowIndex) With {.Cancel = e.Cancel}
            RaiseEvent DataError(Me, objArgs)
            e.Cancel = objArgs.Cancel
            e.ThrowException = objArgs.ThrowException
        End Sub

        Private Sub NativeGrid_CellValidating(sender As Object, e As SWF.DataGridViewCellValidatingEventArgs)
            Dim objArgs As New DataGridViewCellValidatingEventArgs(e.ColumnIndex, e.RowIndex, e.FormattedValue)
            RaiseEvent CellValidating(Me, objArgs)
            e.Cancel = objArgs.Cancel
        End Sub

        Private Sub NativeGrid_UserDeletingRow(sender As Object, e As SWF.DataGridViewRowCancelEventArgs)
            Dim objArgs As New DataGridViewRowCancelEventArgs(GridTwins.Row(e.Row))
            RaiseEvent UserDeletingRow(Me, objArgs)
            e.Cancel = objArgs.Cancel
        End Sub

        Public ReadOnly Property Columns As DataGridViewColumnCollection
            Get
                Return New DataGridViewColumnCollection(NativeGrid.Columns)
            End Get
        End Property

        Public ReadOnly Property Rows As DataGridViewRowCollection
            Get
                Return New DataGridViewRowCollection(NativeGrid.Rows)
            End Get
        End Property

        Default Public ReadOnly Property Item(columnIndex As Integer, rowIndex As Integer) As DataGridViewCell
            Get
                Return GridTwins.Cell(NativeGrid(columnIndex, rowIndex))
            End Get
        End Property

        Default Public ReadOnly Property Item(columnName As String, rowIndex As Integer) As DataGridViewCell
            Get
                Return GridTwins.Cell(NativeGrid(columnName, rowIndex))
            End Get
        End Property

        Public ReadOnly Property CurrentRow As DataGridViewRow
            Get
                Return GridTwins.Row(NativeGrid.CurrentRow)
            End Get
        End Property

        Public Property CurrentCell As DataGridViewCell
            Get
                Return GridTwins.Cell(NativeGrid.CurrentCell)
            End Get
            Set(value As DataGridViewCell)
                NativeGrid.CurrentCell = If(value Is Nothing, Nothing, value.Native)
            End Set
        End Property

        Public Property FirstDisplayedCell As DataGridViewCell
            Get
                Return GridTwins.Cell(NativeGrid.FirstDisplayedCell)
            End Get
            Set(value As DataGridViewCell)
                NativeGrid.FirstDisplayedCell = If(value Is Nothing, Nothing, value.Native)
            End Set
        End Property

        Public ReadOnly Property SelectedRows As DataGridViewSelectedRowCollection
            Get
                Return New DataGridViewSelectedRowCollection(NativeGrid.SelectedRows)
            End Get
        End Property

        Public ReadOnly Property SelectedCells As DataGridViewSelectedCellCollection
            Get
                Return New DataGridViewSelectedCellCollection(NativeGrid.SelectedCells)
            End Get
        End Property

        Public Property RowTemplate As DataGridViewRow
            Get
                Return GridTwins.Row(NativeGrid.RowTemplate)
            End Get
            Set(value As DataGridViewRow)
                NativeGrid.RowTemplate = value.Native
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return NativeGrid.DataSource
            End Get
            Set(value As Object)
                Dim objOld = TryCast(NativeGrid.DataSource, SWF.BindingSource)
                If objOld IsNot Nothing Then RemoveHandler objOld.ListChanged, AddressOf BindingSource_ListChanged
                BindNative(value)
                Dim objSource = TryCast(value, SWF.BindingSource)
                If objSource IsNot Nothing Then AddHandler objSource.ListChanged, AddressOf BindingSource_ListChanged
            End Set
        End Property

        ''' <summary>
        ''' Visual WebGUI sends the grid to the browser again as its data source holds it now: the
        ''' rows are read again from a list that tells no changes (items removed from a List).
        ''' </summary>
        Public Overloads Sub Update()
            If Not mblnRebinding AndAlso NativeGrid.DataSource IsNot Nothing AndAlso NativeGrid.BindingContext IsNot Nothing AndAlso Not TypeOf NativeGrid.DataSource Is System.ComponentModel.IBindingList Then
                mblnRebinding = True
                Try
                    DirectCast(NativeGrid.BindingContext(NativeGrid.DataSource, NativeGrid.DataMember), SWF.CurrencyManager).Refresh()
                Finally
                    mblnRebinding = False
                End Try
            End If
            MyBase.Update()
        End Sub

        Private mblnRebinding As Boolean

        ''' <summary>
        ''' A binding source that gets its list after the grid was bound to it gives the grid its
        ''' columns: Mono's grid makes them only as it is bound, so it is bound again.
        ''' </summary>
        Private Sub BindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs)
            If mblnRebinding OrElse NativeGrid.Columns.Count > 0 OrElse Not NativeGrid.AutoGenerateColumns Then Return
            If e.ListChangedType <> System.ComponentModel.ListChangedType.Reset AndAlso e.ListChangedType <> System.ComponentModel.ListChangedType.PropertyDescriptorChanged Then Return
            mblnRebinding = True
            Try
                NativeGrid.DataSource = Nothing
                BindNative(sender)
            Finally
                mblnRebinding = False
            End Try
        End Sub

        ''' <summary>
        ''' Binds the framework's grid. Its columns made by binding sort on a click of their header,
        ''' which it refuses while whole columns are selected: they are made under cell selection,
        ''' and the column selection, set again, makes them sort no more.
        ''' </summary>
        Private Sub BindNative(objSource As Object)
            Dim enmMode = SelectionMode
            Dim blnColumns = enmMode = DataGridViewSelectionMode.FullColumnSelect OrElse enmMode = DataGridViewSelectionMode.ColumnHeaderSelect
            If blnColumns Then NativeGrid.SelectionMode = SWF.DataGridViewSelectionMode.CellSelect
            Try
                NativeGrid.DataSource = objSource
            Finally
                If blnColumns Then SelectionMode = enmMode
            End Try
        End Sub

        Public Property DataMember As String
            Get
                Return NativeGrid.DataMember
            End Get
            Set(value As String)
                NativeGrid.DataMember = value
            End Set
        End Property

        Public Property AutoGenerateColumns As Boolean
            Get
                Return NativeGrid.AutoGenerateColumns
            End Get
            Set(value As Boolean)
                NativeGrid.AutoGenerateColumns = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return NativeGrid.ReadOnly
            End Get
            Set(value As Boolean)
                NativeGrid.ReadOnly = value
            End Set
        End Property

        Public Property AllowUserToAddRows As Boolean
            Get
                Return NativeGrid.AllowUserToAddRows
            End Get
            Set(value As Boolean)
                NativeGrid.AllowUserToAddRows = value
            End Set
        End Property

        Public Property AllowUserToDeleteRows As Boolean
            Get
                Return NativeGrid.AllowUserToDeleteRows
            End Get
            Set(value As Boolean)
                NativeGrid.AllowUserToDeleteRows = value
            End Set
        End Property

        Public Property AllowUserToResizeColumns As Boolean
            Get
                Return NativeGrid.AllowUserToResizeColumns
            End Get
            Set(value As Boolean)
                NativeGrid.AllowUserToResizeColumns = value
            End Set
        End Property

        Public Property AllowUserToResizeRows As Boolean
            Get
                Return NativeGrid.AllowUserToResizeRows
            End Get
            Set(value As Boolean)
                NativeGrid.AllowUserToResizeRows = value
            End Set
        End Property

        Public Property AllowUserToOrderColumns As Boolean
            Get
                Return NativeGrid.AllowUserToOrderColumns
            End Get
            Set(value As Boolean)
                NativeGrid.AllowUserToOrderColumns = value
            End Set
        End Property

        Public Property RowHeadersVisible As Boolean
            Get
                Return NativeGrid.RowHeadersVisible
            End Get
            Set(value As Boolean)
                NativeGrid.RowHeadersVisible = value
            End Set
        End Property

        Public Property RowHeadersWidth As Integer
            Get
                Return NativeGrid.RowHeadersWidth
            End Get
            Set(value As Integer)
                NativeGrid.RowHeadersWidth = value
            End Set
        End Property

        Public Property ColumnHeadersHeight As Integer
            Get
                Return NativeGrid.ColumnHeadersHeight
            End Get
            Set(value As Integer)
                NativeGrid.ColumnHeadersHeight = value
            End Set
        End Property

        Public Property ColumnHeadersHeightSizeMode As DataGridViewColumnHeadersHeightSizeMode
            Get
                Return CType(NativeGrid.ColumnHeadersHeightSizeMode, DataGridViewColumnHeadersHeightSizeMode)
            End Get
            Set(value As DataGridViewColumnHeadersHeightSizeMode)
                NativeGrid.ColumnHeadersHeightSizeMode = CType(value, SWF.DataGridViewColumnHeadersHeightSizeMode)
            End Set
        End Property

        Public Property SelectionMode As DataGridViewSelectionMode
            Get
                Return CType(NativeGrid.SelectionMode, DataGridViewSelectionMode)
            End Get
            Set(value As DataGridViewSelectionMode)
                ' Windows Forms refuses to select whole columns that sort on a click of their header: the
                ' framework's grid sorts them no more, as the header's click selects.
                If value = DataGridViewSelectionMode.FullColumnSelect OrElse value = DataGridViewSelectionMode.ColumnHeaderSelect Then
                    For Each objColumn As SWF.DataGridViewColumn In NativeGrid.Columns
                        If objColumn.SortMode = SWF.DataGridViewColumnSortMode.Automatic Then objColumn.SortMode = SWF.DataGridViewColumnSortMode.NotSortable
                    Next
                End If
                NativeGrid.SelectionMode = CType(value, SWF.DataGridViewSelectionMode)
            End Set
        End Property

        Public Property MultiSelect As Boolean
            Get
                Return NativeGrid.MultiSelect
            End Get
            Set(value As Boolean)
                NativeGrid.MultiSelect = value
            End Set
        End Property

        Public Property EditMode As DataGridViewEditMode
            Get
                Return CType(NativeGrid.EditMode, DataGridViewEditMode)
            End Get
            Set(value As DataGridViewEditMode)
                NativeGrid.EditMode = CType(value, SWF.DataGridViewEditMode)
            End Set
        End Property

        Public Property AutoSizeColumnsMode As DataGridViewAutoSizeColumnsMode
            Get
                Return CType(NativeGrid.AutoSizeColumnsMode, DataGridViewAutoSizeColumnsMode)
            End Get
            Set(value As DataGridViewAutoSizeColumnsMode)
                NativeGrid.AutoSizeColumnsMode = CType(value, SWF.DataGridViewAutoSizeColumnsMode)
            End Set
        End Property

        Public Property ScrollBars As ScrollBars
            Get
                Return CType(NativeGrid.ScrollBars, ScrollBars)
            End Get
            Set(value As ScrollBars)
                NativeGrid.ScrollBars = CType(value, SWF.ScrollBars)
            End Set
        End Property

        Public Property BackgroundColor As Color
            Get
                Return NativeGrid.BackgroundColor
            End Get
            Set(value As Color)
                NativeGrid.BackgroundColor = value
            End Set
        End Property

        Public Property DefaultCellStyle As DataGridViewCellStyle
            Get
                Return New DataGridViewCellStyle(NativeGrid.DefaultCellStyle)
            End Get
            Set(value As DataGridViewCellStyle)
                NativeGrid.DefaultCellStyle = If(value Is Nothing, Nothing, value.Native)
            End Set
        End Property

        Public Property AlternatingRowsDefaultCellStyle As DataGridViewCellStyle
            Get
                Return New DataGridViewCellStyle(NativeGrid.AlternatingRowsDefaultCellStyle)
            End Get
            Set(value As DataGridViewCellStyle)
                NativeGrid.AlternatingRowsDefaultCellStyle = If(value Is Nothing, Nothing, value.Native)
            End Set
        End Property

        Public Property ShowCellErrors As Boolean
            Get
                Return NativeGrid.ShowCellErrors
            End Get
            Set(value As Boolean)
                NativeGrid.ShowCellErrors = value
            End Set
        End Property

        Public Property ShowRowErrors As Boolean
            Get
                Return NativeGrid.ShowRowErrors
            End Get
            Set(value As Boolean)
                NativeGrid.ShowRowErrors = value
            End Set
        End Property

        Public Property ShowEditingIcon As Boolean
            Get
                Return NativeGrid.ShowEditingIcon
            End Get
            Set(value As Boolean)
                NativeGrid.ShowEditingIcon = value
            End Set
        End Property

        Public Property EnableHeadersVisualStyles As Boolean
            Get
                Return NativeGrid.EnableHeadersVisualStyles
            End Get
            Set(value As Boolean)
                NativeGrid.EnableHeadersVisualStyles = value
            End Set
        End Property

        Public Property VirtualMode As Boolean
            Get
                Return NativeGrid.VirtualMode
            End Get
            Set(value As Boolean)
                NativeGrid.VirtualMode = value
            End Set
        End Property

        Public Property RowCount As Integer
            Get
                Return NativeGrid.RowCount
            End Get
            Set(value As Integer)
                NativeGrid.RowCount = value
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return NativeGrid.ColumnCount
            End Get
            Set(value As Integer)
                NativeGrid.ColumnCount = value
            End Set
        End Property

        Public Sub ClearSelection()
            NativeGrid.ClearSelection()
        End Sub

        Public Function EndEdit() As Boolean
            Return NativeGrid.EndEdit()
        End Function

        ''' <summary>The rows a browser page shows, and how the browser loads them (Visual WebGUI).</summary>
        Public Property ItemsPerPage As Integer
        Public Property UseInternalPaging As Boolean
        Public Property LazyMode As Boolean
        Public Property VirtualBlockSize As Integer
        ''' <summary>Whether the browser's keys move between cells (Visual WebGUI); the native grid always moves.</summary>
        Public Property DisableNavigation As Boolean
    End Class

End Namespace
