' Builds a dashboard layout as a tree of cells, where each cell holds either one gadget or a split
' container whose two panels each hold a child Cell. Context-menu actions add a gadget (replacing
' the current one), split an empty cell into two child cells, or remove the split that contains
' this cell. LayoutToXML walks the tree into nested Cell and Splitter elements, and LoadLayout
' rebuilds it from that XML by calling AddSplitter and AddGadget recursively. The dashboard passed
' to the constructor is handed to every child cell and supplies messaging, saving and the editable
' flag for the menu.
Imports Gizmox.WebGUI.Forms
Imports System.Data.SqlClient
Imports Gizmox.WebGUI.Common.Interfaces
Imports System.Collections.Generic
Imports System.Xml.Linq
Imports PAF.WebForm
Imports velvatix.Helper

Namespace Gadget
Partial Public Class Cell

    ''' <summary>
    ''' Every child cell created by AddSplitter gets this same dashboard, so messages and saves from
    ''' any depth reach one owner.
    ''' </summary>
    Sub New(ByVal _ddb As DDBUI)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        myDashBoard = _ddb
    End Sub

    ''' <summary>The dashboard the cell belongs to.</summary>
    Private myDashBoard As DDBUI
    ''' <summary>
    ''' Set to True only by NewRoot.
    ''' </summary>
    Dim _isRoot As Boolean = False
    ''' <summary>
    ''' Reset to empty whenever CloseGadget runs.
    ''' </summary>
    Dim _gadgetId As String = String.Empty

    ''' <summary>
    ''' Assigning to the function name sets the return value, so the flag is set on the new instance
    ''' before it is returned.
    ''' </summary>
    Public Shared Function NewRoot(ByVal _ddb As DDBUI) As Cell
        NewRoot = New Cell(_ddb)
        NewRoot._isRoot = True
    End Function

    Private Sub AddGadgetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChartGadget.Click, mnuCalendar.Click, mnuGridGadget.Click, mnuSpreadGadget.Click, mnuHtmlGadget.Click, mnuListGadget.Click, mnuExcelGadget.Click, mnuTodoGadget.Click
        Dim _menu As MenuItem = DirectCast(sender, MenuItem)

        Select Case _menu.Text
            Case mnuListGadget.Text
                myDashBoard.SendMsg("not implemented yet")
            Case mnuGridGadget.Text
                Dim _g As New GridGadget()
                AddGadget(_g)
            Case mnuChartGadget.Text
                Dim _g As New ChartGadget()
                AddGadget(_g)
            Case mnuCalendar.Text
                Dim _g As New CalendarGadget()
                AddGadget(_g)
            Case mnuHtmlGadget.Text
                Dim _g As New HtmlGadget()
                AddGadget(_g)
            Case mnuExcelGadget.Text
                Dim _g As New ExcelGadget()
                AddGadget(_g)
            Case mnuSpreadGadget.Text
                Dim _g As New SpreadGadget()
                AddGadget(_g)
            Case mnuTodoGadget.Text
                myDashBoard.SendMsg("not implemented yet")
        End Select

    End Sub

    ''' <summary>
    ''' Get all gadget in this cell; may be wholly or partially
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MyGadgets() As List(Of UIGadget)
        ' Gadgets inside nested cells are gathered recursively, so the root cell returns every
        ' gadget in the whole layout.
        MyGadgets = New List(Of UIGadget)
        If Me.Panel.Controls.Count > 0 Then
            For Each _ctrl As Object In Me.Panel.Controls
                If TypeOf (_ctrl) Is UIGadget Then
                    MyGadgets.Add(_ctrl)
                ElseIf TypeOf (_ctrl) Is SplitContainer Then
                    Dim _s As SplitContainer = _ctrl
                    ' Only the first control of each panel is examined, matching how AddSplitter
                    ' places exactly one Cell per panel.
                    If _s.Panel1.Controls.Count > 0 AndAlso TypeOf (_s.Panel1.Controls(0)) Is Cell Then
                        Dim _c As Cell = _s.Panel1.Controls(0)
                        MyGadgets.AddRange(_c.MyGadgets)
                    End If

                    If _s.Panel2.Controls.Count > 0 AndAlso TypeOf (_s.Panel2.Controls(0)) Is Cell Then
                        Dim _c As Cell = _s.Panel2.Controls(0)
                        MyGadgets.AddRange(_c.MyGadgets)
                    End If
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Get the only gadget in this cell
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MyGadget() As UIGadget
        ' Looks only at controls placed directly in this cell, so a cell that has been split
        ' returns Nothing even when its children hold gadgets.
        If Me.Panel.Controls.Count > 0 Then
            For Each _ctrl As Object In Me.Panel.Controls
                If TypeOf (_ctrl) Is UIGadget Then
                    MyGadget = _ctrl
                    Exit Function
                End If
            Next
        End If
        Return Nothing
    End Function

    Public Sub CloseGadget()
        Try
            ' Gadgets are collected first and removed afterwards, because removing them while
            ' enumerating Panel.Controls would change the collection being enumerated.
            Dim _gadgets As New List(Of UIGadget)()
            If Me.Panel.Controls.Count > 0 Then
                For Each _ctrl As Object In Me.Panel.Controls
                    If TypeOf (_ctrl) Is UIGadget Then _gadgets.Add(_ctrl)
                Next
            End If

            For Each _ctrl As UIGadget In _gadgets
                Me.Panel.Controls.Remove(_ctrl)
            Next

            _gadgetId = String.Empty
        Catch ex As Exception

        End Try
    End Sub

    Public Sub AddGadget(ByVal gadget As UIGadget)
        ' Clearing first keeps at most one gadget per cell. A split container in the panel is not
        ' a UIGadget and stays where it is.
        CloseGadget()

        Me.Panel.Controls.Add(gadget)
        gadget._cell = Me
        gadget.Dock = DockStyle.Fill
        ' The gadget's ID is copied as text into its page id.
        gadget._pageId = gadget.ID.ToString

    End Sub

    Private Sub AddHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddHorizontal.Click
        AddSplitter(False)
    End Sub

    Private Sub AddVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddVertical.Click
        AddSplitter(True)
    End Sub

    Private Function AddSplitter(ByVal Vertical As Boolean, Optional ByVal SplitterDistance As Integer = 100) As Gizmox.WebGUI.Forms.SplitContainer
        ' Splitting is refused when the cell already holds a gadget, and callers then receive
        ' Nothing. A cell that already holds a splitter is not blocked by this check.
        If Me.MyGadget Is Nothing Then
            Dim _spc As SplitContainer = Nothing
            Panel.Padding = New Padding(0)

            _spc = New SplitContainer
            Panel.Controls.Add(_spc)
            _spc.DockPadding.All = 0

            _spc.Dock = DockStyle.Fill
            If Vertical Then
                _spc.Orientation = Orientation.Vertical
            Else
                _spc.Orientation = Orientation.Horizontal
            End If
            _spc.SplitterWidth = 3
            ' 100 is the default when no distance is given, for example from the menu handlers.
            _spc.SplitterDistance = SplitterDistance

            ' Each new child cell starts empty, so either one can later take a gadget or be split
            ' again.
            Dim _c1 As New Cell(myDashBoard)
            Dim _c2 As New Cell(myDashBoard)

            _spc.Panel1.Controls.Add(_c1)
            _spc.Panel1.DockPadding.All = 0
            _spc.Panel1.Padding = New Padding(0)
            _c1.Dock = DockStyle.Fill

            _spc.Panel2.Controls.Add(_c2)
            _spc.Panel2.DockPadding.All = 0
            _spc.Panel2.Padding = New Padding(0)
            _c2.Dock = DockStyle.Fill

            Return _spc
        End If

        Return Nothing
    End Function

    Private Sub RemoveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemove.Click
        ' The root cell does not sit in a SplitterPanel and therefore cannot be removed.
        If Not TypeOf (Me.Parent) Is SplitterPanel Then Exit Sub

        If Not Me.MyGadget Is Nothing Then
            CloseGadget()
        End If

        ' Removing the whole SplitContainer also removes the sibling cell and everything inside
        ' it, which leaves the owning cell empty.
        If Me.Parent IsNot Nothing AndAlso Me.Parent.Parent IsNot Nothing AndAlso TypeOf (Me.Parent.Parent) Is SplitContainer Then
            Dim _spc As SplitContainer = Me.Parent.Parent

            Dim _parent As Gizmox.WebGUI.Forms.Control = _spc.Parent
            _parent.Controls.Remove(_spc)
        End If
    End Sub

    Friend Function LayoutToXML() As XElement
        LayoutToXML = <Cell></Cell>

        If Me.Panel.Controls.Count > 0 Then
            ' Only the first control is serialized, which matches the one-gadget-or-one-splitter
            ' shape of a cell.
            If TypeOf (Me.Panel.Controls(0)) Is SplitContainer Then
                Dim _spc As SplitContainer = Me.Panel.Controls(0)
                LayoutToXML.InsertUpdate(LayoutToXML(_spc))
            ElseIf TypeOf (Me.Panel.Controls(0)) Is UIGadget Then
                LayoutToXML.InsertUpdate(CType(Me.Panel.Controls(0), UIGadget).LayoutToXML)
            End If
        End If
    End Function

    ''' <summary>
    ''' An empty panel keeps its Panel1 or Panel2 placeholder element, and a panel holding a cell is
    ''' replaced by that cell's own Cell element. For example, a vertical split with a gadget on one
    ''' side gives &lt;Splitter Orientation="Vertical" SplitterDistance="100"&gt; containing two
    ''' Cell elements.
    ''' </summary>
    Private Function LayoutToXML(ByVal splitter As SplitContainer) As XElement
        Dim _p1 As XElement = <Panel1></Panel1>
        If splitter.Panel1.Controls.Count > 0 AndAlso TypeOf (splitter.Panel1.Controls(0)) Is Cell Then
            Dim _c As Cell = splitter.Panel1.Controls(0)
            _p1 = _c.LayoutToXML
        End If

        Dim _p2 As XElement = <Panel2></Panel2>
        If splitter.Panel2.Controls.Count > 0 AndAlso TypeOf (splitter.Panel2.Controls(0)) Is Cell Then
            Dim _c As Cell = splitter.Panel2.Controls(0)
            _p2 = _c.LayoutToXML
        End If

        Dim _spc As XElement = <Splitter Orientation=<%= splitter.Orientation %> SplitterDistance=<%= splitter.SplitterDistance %>><%= _p1 %><%= _p2 %></Splitter>
        Return _spc
    End Function

    Private Sub SaveLayoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        myDashBoard.SaveLayout()
    End Sub

    ''' <summary>
    ''' Any failure while rebuilding is logged, not thrown, so a bad layout leaves the parts built
    ''' before the error in place.
    ''' </summary>
    Public Sub LoadLayout(ByVal ele As XElement)
        Try
            Load_DashBoard_Layout(ele)
        Catch ex As Exception
            TextLogger.Log("Error load layout for digital dashboard")
            TextLogger.Log(ex)
        End Try
    End Sub

    Private Sub Load_DashBoard_Layout(ByVal ele As XElement)
        ' Elements with any other name, such as an empty Panel1 placeholder, produce no change, so
        ' that side stays empty.
        If ele.Name = "Cell" Then
            Dim _elements = ele.Elements.ToList
            If _elements.Count > 0 Then
                'If the only child of current cell is a splitter container, add it to this cell and load its childrenls
                If _elements(0).Name = "Splitter" Then
                    ' The split is vertical only when the attribute value, after StrUtilities.DNz,
                    ' equals "Vertical". Any other value gives a horizontal split.
                    Dim _v As Boolean = StrUtilities.DNz(_elements(0).@Orientation, "Horizontal") = "Vertical"
                    Dim _spcDist As Integer = StrUtilities.DNz(_elements(0).@SplitterDistance, 100)

                    Dim _s = AddSplitter(_v, _spcDist)
                    Dim _c1 As Cell = _s.Panel1.Controls(0)
                    Dim _c2 As Cell = _s.Panel2.Controls(0)
                    ' The first and second children of Splitter go to Panel1 and Panel2
                    ' respectively, which is the order LayoutToXML writes them in.
                    _c1.Load_DashBoard_Layout(_elements(0).Elements.ToList()(0))
                    _c2.Load_DashBoard_Layout(_elements(0).Elements.ToList()(1))
                ElseIf _elements(0).Name = "Gadget" Then
                    Dim _gType = StrUtilities.Nz(_elements(0).@gadgetType, "Gadget")
                    Dim _gId = StrUtilities.Nz(_elements(0).@id, String.Empty)
                    ' If loading returns an ErrorGadget, the gadget is rebuilt from its saved XML
                    ' element instead. If loading returns Nothing, the cell is left empty.
                    Dim _g = GadgetLoader.LoadGadget(_gType, _gId)
                    If _g IsNot Nothing Then
                        If TypeOf (_g) Is ErrorGadget Then
                            _g = GadgetLoader.CreateGadget(_gType, _gId, _elements(0))
                            AddGadget(_g)
                        Else
                            AddGadget(_g)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As System.Object, e As System.EventArgs) Handles CellMenu.Popup
        If MyGadget Is Nothing Then
            ' Localization runs only while the cell holds no gadget directly.
            Localization.LocalizeMenuStrip(CellMenu)
        End If

        If myDashBoard IsNot Nothing Then
            ' On a dashboard that is not editable every item is cleared, and the shown code never
            ' adds them back to this menu.
            If Not myDashBoard.IsEditable Then
                CellMenu.MenuItems.Clear()
            End If
        End If

    End Sub
End Class
End Namespace
