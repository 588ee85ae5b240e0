' Attaches a small lookup button to a text box on a Gizmox WebGUI form. Clicking the button, or
' pressing Enter in the empty box, opens ModalDialog.ValueSelector with either a runtime list
' object or a source code string, and the chosen value is written back into the box. When the
' box's text changes, UpdateDescription normalizes period and calendar entries and shows the
' matching description in an optional label. On Load the control moves itself to the box's right
' edge, derives a lookup key from the box's name, and resolves the source code, icon and caption
' from CATMAP, LinkSources or ND data, hiding the whole group when no source is found. Filters
' holds the dialog's filter set, and values flagged by InsideBoxBracket are kept as a template
' that UpdateDynamicFilters expands again against a caller-supplied dictionary.
Imports velvatix.BO
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.Helper
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms

#Region " QueryLink"
Public Class QueryLink

    ''' <summary>
    ''' Passed to the value selector dialog as its prompt text.
    ''' </summary>
    Private _prompt As String = String.Empty
    Private WithEvents _linkTextBox As Gizmox.WebGUI.Forms.TextBox = Nothing
    Private WithEvents _linkLabel As Gizmox.WebGUI.Forms.Label = Nothing
    Private _descriptionLabel As Gizmox.WebGUI.Forms.Label = Nothing
    ''' <summary>
    ''' When non-null, this object is handed to the dialog and searched for descriptions. When null,
    ''' the source code string from GetOverrideLink is used instead. Load clears it whenever a
    ''' CATMAP entry matches the text box key.
    ''' </summary>
    Private _linkSource As Object = Nothing
    ''' <summary>
    ''' Lookup source code used when no list object is set. It is filled in Load from CATMAP or
    ''' LinkSources, and a string Tag on the text box can override it at query time.
    ''' </summary>
    Private _linkSourceCode As String = String.Empty
    Private _descriptionTextBox As Gizmox.WebGUI.Forms.TextBox = Nothing
    ''' <summary>
    ''' Set in Load from the CATMAP entry's IsMultiValue and read by RouteCommand when it picks the
    ''' selector call.
    ''' </summary>
    Public _isMultiValue As Boolean
    ''' <summary>
    ''' Template copy of the filters, taken the first time an assignment to Filters contains a value
    ''' for which InsideBoxBracket is true. The setter never replaces it once it is non-empty, so
    ''' UpdateDynamicFilters always expands from that first template.
    ''' </summary>
    Private _dynamicFilters As Generic.Dictionary(Of String, String) = Nothing
    ''' <summary>
    ''' True when the last assignment to Filters differed from the stored dictionary. It is reset to
    ''' False at the start of every assignment.
    ''' </summary>
    Friend _filterChanged As Boolean = False
    Private _filters As Generic.Dictionary(Of String, String) = Nothing
    ''' <summary>
    ''' Passed unchanged to the value selector together with the prompt and the filters.
    ''' </summary>
    Public _shortCommandForNew As String = String.Empty
    Private _thelist As Object

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Property Filters "
    ''' <summary>
    ''' Returns a boxed Boolean: True only when a dynamic template exists and holds at least one
    ''' entry.
    ''' </summary>
    Public ReadOnly Property HavingDynamicFilters() As Object
        Get
            Return _dynamicFilters IsNot Nothing AndAlso _dynamicFilters.Count > 0
        End Get
    End Property
    Public Property Filters() As Generic.Dictionary(Of String, String)
        Get
            Return _filters
        End Get
        Set(ByVal value As Generic.Dictionary(Of String, String))
            ' Change detection works as follows. Nothing replacing Nothing is no change. Nothing
            ' replacing a dictionary, or a dictionary replacing Nothing, is a change. Two
            ' dictionaries with different counts are a change. Otherwise the pairs are compared
            ' one by one.
            _filterChanged = False
            If value Is Nothing Then
                If _filters Is Nothing Then
                Else
                    _filterChanged = True
                End If
            Else
                If _filters Is Nothing Then
                    _filterChanged = True
                Else
                    If _filters.Count <> value.Count Then
                        _filterChanged = True
                    Else
                        ' Every incoming key must exist with an equal value, and the first missing
                        ' key or differing value marks a change and stops the scan. For example,
                        ' stored {A:1,B:2} against new {A:1,B:3} is a change at B, while {A:1,B:2}
                        ' against the same pairs keeps _filterChanged False.
                        For Each de As KeyValuePair(Of String, String) In value
                            If _filters.ContainsKey(de.Key) Then
                                If _filters(de.Key).Equals(de.Value) Then
                                Else
                                    _filterChanged = True
                                    Exit For
                                End If
                            Else
                                _filterChanged = True
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If

            ' An unchanged assignment keeps the existing dictionary instance rather than the
            ' caller's.
            If _filterChanged Then
                _filters = value
            End If

            ' The dynamic check only runs while no template exists. Later assignments, including
            ' the expanded results from UpdateDynamicFilters, therefore cannot overwrite the
            ' template even if they still contain bracketed values.
            If Not HavingDynamicFilters() AndAlso _filters IsNot Nothing AndAlso _filters.Count > 0 Then
                Dim somethingDynamic As Boolean = False
                For Each de As KeyValuePair(Of String, String) In _filters
                    If de.Value.InsideBoxBracket Then
                        somethingDynamic = True
                        Exit For
                    End If
                Next

                If somethingDynamic Then
                    _dynamicFilters = _filters.CloneDic
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Rebuilds the filters by applying DecorateWithDictionary to each template value with the
    ''' supplied dictionary. It does nothing when that dictionary is null or empty, when no template
    ''' was captured, or when the current filters are null or empty.
    ''' </summary>
    Friend Sub UpdateDynamicFilters(ByVal XlsDictionary As Generic.Dictionary(Of String, String))
        If XlsDictionary Is Nothing Then
            Exit Sub
        ElseIf XlsDictionary.Count = 0 Then
            Exit Sub
        End If

        If Not HavingDynamicFilters() Then
            Exit Sub
        End If

        If _filters Is Nothing Then
            Exit Sub
        End If

        If _filters.Count = 0 Then
            Exit Sub
        End If

        ' The new dictionary keeps the template's keys and order, and only the values are
        ' transformed.
        Dim newDic As New Generic.Dictionary(Of String, String)
        For Each de As KeyValuePair(Of String, String) In _dynamicFilters
            Dim k As String = de.Key
            Dim v As String = de.Value.DecorateWithDictionary(XlsDictionary, False, "")
            newDic.Add(k, v)
        Next
        ' Assigns through the property so that change detection runs. If the expansion equals the
        ' current filters, _filterChanged stays False and the stored instance is kept.
        Filters = newDic
    End Sub
#End Region

#Region " Property Prompt "
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.Description("Prompt String of the dialog")> _
    <System.ComponentModel.Category("Query Link Setup")> _
    <System.ComponentModel.Bindable(False)> _
    <System.ComponentModel.DesignOnly(False)> _
    <System.ComponentModel.ReadOnly(False)> _
    Public Property Prompt() As String
        Get
            Return _prompt
        End Get
        Set(ByVal value As String)
            _prompt = value
        End Set
    End Property
#End Region

#Region " Property LinkText "
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.Category("Query Link Setup")> _
    <System.ComponentModel.Bindable(False)> _
    <System.ComponentModel.DesignOnly(False)> _
    <System.ComponentModel.ReadOnly(False)> _
    <System.ComponentModel.Description("Select the text box this query link attached to")> _
    Public Property LinkTextBox() As Gizmox.WebGUI.Forms.TextBox
        Get
            Return _linkTextBox
        End Get
        Set(ByVal value As Gizmox.WebGUI.Forms.TextBox)
            _linkTextBox = value

        End Set
    End Property
#End Region

#Region "Property DescriptionTextBox"
    <System.ComponentModel.Browsable(True)> _
   <System.ComponentModel.Category("Query Link Setup")> _
   <System.ComponentModel.DesignOnly(False)> _
   <System.ComponentModel.Bindable(False)> _
   <System.ComponentModel.ReadOnly(False)> _
   <System.ComponentModel.Description("Select the text box this query link attached to")> _
    Public Property DescriptionTextBox() As Gizmox.WebGUI.Forms.TextBox
        Get
            Return Me._descriptionTextBox
        End Get
        Set(ByVal value As Gizmox.WebGUI.Forms.TextBox)
            Me._descriptionTextBox = value

        End Set
    End Property
#End Region

#Region " Property LinkSourceCode "
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.Category("Query Link Setup")> _
    <System.ComponentModel.DesignOnly(False)> _
    <System.ComponentModel.Bindable(False)> _
   <System.ComponentModel.ReadOnly(False)> _
   <System.ComponentModel.TypeConverterAttribute(GetType(LinkSourceCodes))> _
   <System.ComponentModel.Description("T0-T9,A0-A9,...,CA,ND,AR,IR,NA,JD,CN,SN")> _
    Public Property LinkSourceCode() As String
        Get
            Return Me._linkSourceCode
        End Get
        Set(ByVal value As String)
            ' Null, empty and identical values are ignored, so a code cannot be cleared through
            ' this property. In Load, an empty LookupCategory from CATMAP therefore leaves any
            ' earlier code in place.
            If Not Me._linkSourceCode = value And Not String.IsNullOrEmpty(value) Then
                Me._linkSourceCode = value
            End If

        End Set
    End Property
#End Region

#Region " Property LinkTextBox "
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.Category("Query Link Setup")> _
    <System.ComponentModel.Bindable(False)> _
    <System.ComponentModel.DesignOnly(False)> _
    <System.ComponentModel.ReadOnly(False)> _
   <System.ComponentModel.Description("Krypton Link Label")> _
   Public Property LinkLabel() As Gizmox.WebGUI.Forms.Label
        Get
            Return Me._linkLabel
        End Get
        Set(ByVal value As Gizmox.WebGUI.Forms.Label)
            Me._linkLabel = value
        End Set
    End Property
#End Region

#Region " Property Label "
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.Category("Query Link Setup")> _
    <System.ComponentModel.Bindable(False)> _
    <System.ComponentModel.DesignOnly(False)> _
   <System.ComponentModel.ReadOnly(False)> _
   <System.ComponentModel.Description("The description of selected item will be shown in this label")> _
   Public Property DescriptionLabel() As Gizmox.WebGUI.Forms.Label
        Get
            Return Me._descriptionLabel
        End Get
        Set(ByVal value As Gizmox.WebGUI.Forms.Label)
            Me._descriptionLabel = value
        End Set
    End Property
#End Region

#Region " Property List "
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.Category("Query Link Setup")> _
    <System.ComponentModel.Bindable(False)> _
    <System.ComponentModel.DesignOnly(False)> _
    <System.ComponentModel.ReadOnly(True)> _
     <System.ComponentModel.Description("Set this at runtime only. The list of the dialog")> _
    Public Property LinkSource() As Object
        Get
            Return Me._linkSource
        End Get
        Set(ByVal value As Object)
            ' UpdateDescription handles a DataTable, or otherwise casts the object to IList. Any
            ' other type throws there, and that exception is caught and logged.
            Me._linkSource = value
        End Set
    End Property
#End Region

#Region " Projected Shared "
    ''' <summary>
    ''' Both handles are shared by all instances and loaded lazily on first access, so every
    ''' QueryLink reuses the same two images.
    ''' </summary>
    Private Shared _lookupImg As ResourceHandle = Nothing
    Private Shared _calendarImg As ResourceHandle = Nothing
    Private ReadOnly Property LookUpImg() As ResourceHandle
        Get
            If _lookupImg Is Nothing Then
                _lookupImg = velvatixRes.ResImg("miniLookup", False, Nothing)
            End If
            Return _lookupImg
        End Get
    End Property
    Private ReadOnly Property CalendarImg() As ResourceHandle
        Get
            If _calendarImg Is Nothing Then
                _calendarImg = velvatixRes.ResImg("miniCalendar", False, Nothing)
            End If
            Return _calendarImg

        End Get
    End Property
#End Region

#Region " Method "
    ''' <summary>
    ''' Returns the source code to query. A CellInfo Tag defers to _linkSourceCode. Any other Tag is
    ''' read as a string, defaulting to empty through DNz, and an empty result falls back to
    ''' _linkSourceCode. For example, a Tag of "A3" returns "A3" even when the configured code is
    ''' "T0".
    ''' </summary>
    Private Function GetOverrideLink() As String

        If LinkTextBox.Tag IsNot Nothing AndAlso TypeOf LinkTextBox.Tag Is BO.Forms.CellInfo Then
            Return Me._linkSourceCode
        Else
            Dim catStr As String = velvatix.Helper.StrUtilities.DNz(LinkTextBox.Tag, String.Empty)
            If catStr = String.Empty Then
                catStr = Me._linkSourceCode   'enforce query link always has category set
            End If
            Return catStr
        End If
    End Function
    Private Sub UpdateDescription()
        Try
            ' First normalizes the typed text for date-like sources. Setting the Text here raises
            ' the text-changed event again.
            If Not String.IsNullOrEmpty(Me._linkSourceCode) AndAlso Me._linkSourceCode.MatchesRegExp("^Month$|^Period$", True) Then
                Dim t As String = Me.LinkTextBox.Text
                ' For Month or Period sources, text starting with C is replaced by the current
                ' period formatted as yyyy-ppp.
                If t.MatchesRegExp("^C", True) Then
                    Me.LinkTextBox.Text = BO.LA.LDInfo.CurrentPeriod.ToString("yyyy-ppp")
                End If
            ElseIf Not String.IsNullOrEmpty(Me._linkSourceCode) AndAlso Me._linkSourceCode = "Calendar" Then
                Dim tt As String = Me.LinkTextBox.Text
                ' For Calendar sources, a purely alphabetic entry is parsed by SmartDate and
                ' rewritten as yyyy-MM-dd. Because the rewritten text contains digits, it no
                ' longer matches this pattern on the next pass. If parsing fails, the typed text
                ' is put back unchanged.
                If tt.MatchesRegExp("^[A-Za-z]+$", True) Then
                    Try
                        Dim sd As New velvatix.Helper.SmartDate(tt)
                        Me.LinkTextBox.Text = sd.ToString("yyyy-MM-dd")
                    Catch ex As Exception
                        Me.LinkTextBox.Text = tt
                    End Try
                End If
            End If

            ' The description lookup runs only when a description label is attached, and it
            ' defaults to "..." when nothing matches.
            If Me.DescriptionLabel IsNot Nothing Then
                Dim key As String = Me._linkTextBox.Text
                Dim value As String = "..."
                ' With no list object, the candidates come from LinkSources for the code chosen by
                ' GetOverrideLink.
                If Me._linkSource Is Nothing Then
                    Dim catStr As String = Me.GetOverrideLink()
                    Dim opts = LinkSources.DetectInfoListBySourceCode(catStr)
                    For Each xItem As Velvatix.Helper.IInfo In opts
                        ' Trailing spaces in the text box are ignored, but codes are otherwise
                        ' compared exactly.
                        If xItem.Code.Equals(key.TrimEnd) Then
                            value = xItem.Description
                            Exit For
                        End If
                    Next
                ElseIf TypeOf Me._linkSource Is DataTable Then
                    Dim dt As DataTable = CType(Me._linkSource, DataTable)
                    ' A table needs at least three columns. Column 0 is matched against the key,
                    ' and column 2 supplies the description.
                    If dt.Columns.Count > 2 Then
                        For Each dr As DataRow In dt.Rows
                            If dr(0).ToString.Equals(key.TrimEnd) OrElse dr.ToString.Equals(key.TrimEnd) Then
                                value = dr(2).ToString
                                Exit For
                            End If
                        Next
                    End If
                Else
                    ' A list is searched only when it is non-empty and its first element
                    ' implements IInfo.
                    If CType(Me._linkSource, System.Collections.IList).Count > 0 Then
                        If TypeOf (Me._linkSource(0)) Is velvatix.Helper.IInfo Then
                            For Each fi As Velvatix.Helper.IInfo In Me._linkSource
                                If fi.Code.Equals(key.TrimEnd) Then
                                    value = fi.Description
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                End If
                ' Nz turns a null description into "...".
                Me.DescriptionLabel.Text = velvatix.Helper.StrUtilities.Nz(value, "...")
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
#End Region

#Region " Route Command "
    ''' <summary>
    ''' Only "Query" does anything here. It is skipped entirely in design mode, and any exception
    ''' raised by the dialog is logged instead of propagating.
    ''' </summary>
    Protected Overridable Sub RouteCommand(ByVal cmd As String)
        If Me.DesignMode Then Exit Sub
        Try
            Select Case cmd
                ' Help, Select and Complete are accepted but currently perform no action.
                Case "Help"
                Case "Select"
                Case "Complete"
                Case "Query"
                    If Me.LinkTextBox Is Nothing Then Exit Sub
                    ' The dialog is never opened for a read-only or disabled box. Otherwise the
                    ' box takes focus before the dialog opens.
                    If Me._linkTextBox.ReadOnly OrElse Not Me._linkTextBox.Enabled Then
                        Exit Sub
                    Else
                        Me._linkTextBox.Focus()
                    End If

                    ' A list object takes priority over the source code. In either case the dialog
                    ' receives the current text, the filters and _shortCommandForNew, and its
                    ' return value replaces the text.
                    If Not Me._linkSource Is Nothing Then

                        If Me._isMultiValue Then
                            Me._linkTextBox.Text = ModalDialog.ValueSelector.SelectValue(Me._linkSource, Me._prompt, Me._linkTextBox.Text, _filters, _shortCommandForNew)
                        Else
                            Me._linkTextBox.Text = ModalDialog.ValueSelector.SelectValue(Me._linkSource, Me._prompt, Me._linkTextBox.Text, _filters, _shortCommandForNew)
                        End If

                    Else
                        ' This local shadows the field. It holds the code from GetOverrideLink, so
                        ' a string Tag on the text box redirects the query.
                        Dim _linkSourceCode As String = GetOverrideLink()
                        If Me._isMultiValue Then
                            Me._linkTextBox.Text = ModalDialog.ValueSelector.SelectValue(_linkSourceCode, Me._prompt, Me._linkTextBox.Text, _filters, _shortCommandForNew)
                        Else
                            Me._linkTextBox.Text = ModalDialog.ValueSelector.SelectValue(_linkSourceCode, Me._prompt, Me._linkTextBox.Text, _filters, _shortCommandForNew)
                        End If
                    End If
            End Select
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

    End Sub
#End Region

#Region " Event Handler "
    ''' <summary>
    ''' Handles clicks on the button surface, then puts the selection back into the text box once
    ''' the dialog has closed.
    ''' </summary>
    Private Sub LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Link.LinkClicked
        Me.RouteCommand("Query")
        If Me._linkTextBox IsNot Nothing Then
            Me._linkTextBox.Select()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the linked text box while it is empty opens the list to pick from.
    ''' </summary>
    Private Sub _linkTextBox_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles _linkTextBox.KeyPress
        If e.KeyChar = ControlChars.Cr AndAlso String.IsNullOrEmpty(_linkTextBox.Text) Then Me.RouteCommand("Query")
    End Sub
    Private Sub _linkTextBox_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles _linkTextBox.Resize
        If Me.DesignMode Then Exit Sub
        ' Keeps the button overlapping the box's right edge by one pixel and one pixel lower than
        ' the box's top, and the description label 2 pixels to the right of and below the button.
        Me.Location = New Drawing.Point(Me.LinkTextBox.Location.X + Me.LinkTextBox.Width - 1, Me.LinkTextBox.Location.Y + 1)
        If Me._descriptionLabel IsNot Nothing Then
            Me._descriptionLabel.Location = New System.Drawing.Point(Me.Location.X + Me.Width + 2, Me.Location.Y + 2)
        End If
    End Sub
    ''' <summary>
    ''' The queued text-change event drives the description refresh.
    ''' </summary>
    Private Sub _linkTextBox_TextChangedQueued(ByVal sender As Object, ByVal e As System.EventArgs) Handles _linkTextBox.TextChangedQueued
        Me.UpdateDescription()
    End Sub
    Private Sub _linkTextBox_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _linkTextBox.VisibleChanged
        If Me.DesignMode Then Exit Sub
        ' Guarantees a non-null Tag, so GetOverrideLink sees an empty string and falls back to the
        ' configured code.
        If Me._linkTextBox.Tag Is Nothing Then Me._linkTextBox.Tag = String.Empty
        ' The button, caption label and description label all mirror the text box's visibility.
        Me.Visible = Me._linkTextBox.Visible
        If Me._linkLabel IsNot Nothing Then
            Me._linkLabel.Visible = Me._linkTextBox.Visible
        End If
        If Me._descriptionLabel IsNot Nothing Then
            Me._descriptionLabel.Visible = Me._linkTextBox.Visible
        End If
    End Sub

    ''' <summary>
    ''' Requires LinkTextBox to be assigned. Without it, the control keeps its designer layout and
    ''' no source is resolved.
    ''' </summary>
    Private Sub QueryLink_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        If LinkTextBox Is Nothing Then
            Exit Sub
        End If

        Me.TabStop = False
        Me.Link.TabStop = False            'tab stop 不接受通过Tab进入, Tab stop, when clicked, NOT receive focus
        ' Text bindings switch to OnPropertyChanged updates unless the box sits in a Panel named
        ' "key".
        If Me.LinkTextBox.Parent IsNot Nothing AndAlso TypeOf (Me.LinkTextBox.Parent) Is Gizmox.WebGUI.Forms.Panel AndAlso Me.LinkTextBox.Parent.Name.MatchesRegExp("^key$", True) Then
        Else
            For Each bd As Gizmox.WebGUI.Forms.Binding In Me.LinkTextBox.DataBindings
                If bd.PropertyName = "Text" Then
                    '在文本格显示后台字段
                    '1. 帖子 客户端修改文本框不触发数据集事件#517
                    '2. 候选URL在计划主表显示名称但是不触发PropertyChanged字段[tabTable]
                    bd.DataSourceUpdateMode = Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnPropertyChanged
                End If
            Next
        End If

        '调整大小，其它
        Me.Size = New Drawing.Size(22, 22)
        ' Initial placement uses the box's top edge, while the resize handler later adds one
        ' pixel.
        Me.Location = New Drawing.Point(Me.LinkTextBox.Location.X + Me.LinkTextBox.Width - 1, Me.LinkTextBox.Location.Y)
        Me.Link.BringToFront()  '文本框放在最后加入容器（因为不知道Visible为False的文本框永远不会出现，偷懒），但显示需要放在上面
        Me.Link.Text = String.Empty
        If Me._descriptionLabel IsNot Nothing Then
            Me._descriptionLabel.Text = "..."
            '向右移动两个像素（2,2)）,都要加20宽度像素
            Me._descriptionLabel.Location = New System.Drawing.Point(Me.Location.X + Me.Width + 2, Me.Location.Y + 2)
            Me._descriptionLabel.AutoSize = True
            Me._descriptionLabel.MaximumSize = New Drawing.Size(250, 22)

            Me._descriptionLabel.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        End If
        If Me._linkLabel IsNot Nothing Then
            Me._linkLabel.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        End If
        Try
            ' Strips KryptonTextBox or TextBox and any digits that follow from the box name to
            ' form the lookup key. For example, "DeptTextBox2" gives "Dept".
            Dim key As String = System.Text.RegularExpressions.Regex.Replace(Me.LinkTextBox.Name, "KryptonTextBox[0-9]*|TextBox[0-9]*", String.Empty)
            'catmap
            Dim catmapinfo As BO.CATMAPInfo = Nothing
            ' A CATMAP entry for the key wins. It clears any list object and supplies the source
            ' code, the multi-value flag and the caption.
            If BO.CATMAPInfoList.ContainsCode(key, catmapinfo) Then
                Me.LinkSource = Nothing
                Me.LinkSourceCode = catmapinfo.LookupCategory

                '如果是多值字段，那么链接的描述可以要放在之后一个单独的控件中来显示, 在设计时可以动态显示
                Me._isMultiValue = catmapinfo.IsMultiValue

                Me.Link.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                ' Period, Month and Calendar sources get the calendar icon, and all others get the
                ' lookup icon.
                If Me._linkSourceCode.MatchesRegExp("^Period$|^Month$|^Calendar$", True) Then
                    Me.Link.Image = Me.CalendarImg
                Else
                    Me.Link.Image = Me.LookUpImg
                End If
                If Me._linkLabel IsNot Nothing Then
                    '如果有单独的 Link Label
                    '如果没有单独的Link Label, 那么链接的描述直接加在文本代码后面, 备注中..
                    Me._linkLabel.Text = catmapinfo.FieldDescriptn  '将 linkrowid 从字段表中读出并转换成为描述
                End If
            Else
                ' A list object assigned before Load keeps its list and just gets the lookup icon.
                If Me.LinkSource IsNot Nothing Then
                    Me.Link.Image = Me.LookUpImg
                Else
                    'linksource
                    If String.IsNullOrEmpty(_linkSourceCode) Then
                        '试图寻找 _linkSource Code, 如果可能的话,!!!!IMPORTANT 不要对全局静态配置产生干扰
                        Dim catStr As String = LinkSources.GetSourceCodeByKey(key)
                        If Not String.IsNullOrEmpty(catStr) Then
                            Me._linkSourceCode = catStr
                        End If
                    End If
                    ' Unlike the CATMAP branch, Month does not select the calendar icon here.
                    If Me._linkSourceCode.MatchesRegExp("^Period$|^Calendar$", True) Then
                        Me.Link.Image = Me.CalendarImg
                    Else
                        Me.Link.Image = Me.LookUpImg
                    End If
                    ' A one-letter, one-digit code must exist in the ND list. Its description
                    ' becomes the caption, and an unknown code hides the text box, both labels and
                    ' this control.
                    If Me._linkSourceCode.MatchesRegExp("^[A-Z][0-9]$", True) Then
                        Dim ndinfo As BO.LA.NDInfo = Nothing
                        If BO.LA.NDInfoList.ContainsCode(Me._linkSourceCode, ndinfo) Then
                            If Me._linkLabel IsNot Nothing Then
                                '如果有单独的 Link Label
                                '如果没有单独的Link Label, 那么链接的描述直接加在文本代码后面, 备注中..
                                Me._linkLabel.Text = ndinfo.Description  '将 linkrowid 从字段表中读出并转换成为描述
                            End If
                        Else
                            If Me._descriptionLabel IsNot Nothing Then Me._descriptionLabel.Visible = False
                            If Me._linkLabel IsNot Nothing Then Me._linkLabel.Visible = False
                            If Me._linkTextBox IsNot Nothing Then Me._linkTextBox.Visible = False
                            Me.Visible = False
                        End If
                    ElseIf Not String.IsNullOrEmpty(Me._linkSourceCode) Then
                        If Me._linkLabel IsNot Nothing Then
                            ' Any other non-empty code takes its caption from the CATMAP entry for
                            ' the key.
                            Dim catmapInfo2 As BO.CATMAPInfo = BO.CATMAPInfoList.GetCATMAPInfo(key)    '是否存在基于配置表的翻译
                            Me._linkLabel.Text = catmapInfo2.FieldDescriptn
                        End If
                    Else
                        ' When no source code could be resolved at all, the whole group is hidden.
                        If Me._descriptionLabel IsNot Nothing Then Me._descriptionLabel.Visible = False
                        If Me._linkLabel IsNot Nothing Then Me._linkLabel.Visible = False
                        If Me._linkTextBox IsNot Nothing Then Me._linkTextBox.Visible = False
                        Me.Visible = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Load failures are logged with the control name, and the control stays in whatever
            ' state it reached before the error.
            TextLogger.Log("Loading Query Link {0} failed", Me.Name)
            TextLogger.Log(ex)
        End Try

    End Sub
#End Region

    Public Sub LoadAutoComplete()
    End Sub


End Class
#End Region
