' Translates the texts, headers and images of Gizmox WebGUI controls by looking up resource
' strings and images keyed by the control's name, tag or bound property. Localize(Control) is the
' entry point: it dispatches on the control type and recurses into child controls, handing grids,
' list views, action bars and UIParts to their own routines. Grid headers are taken from the user
' vocabulary first, then from resource strings. Labels that already got vocabulary text are marked
' with Cursors.No so that a later Localize pass leaves them alone.
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports Gizmox.WebGUI.Common.Interfaces
Imports System.Reflection
Imports System.Collections.Generic
Imports Gizmox.WebGUI.Forms.Design

Public Module Localization

    ''' <summary>
    ''' Control-name prefixes and label suffixes removed to form the resource key; alternatives are
    ''' tried in order, so "mnuFile" loses "mnu" rather than "mn".
    ''' </summary>
    Const PrefixPattern = "^bts|^btn|^lb|^txt|^lnk|^mnu|^mn|^lab|^rad|^tab|^chk|^mod|^cmd_|^act_|Label[0-9]*$|KryptonLabel[0-9]*"

    ''' <summary>
    ''' Calculates real resource name
    ''' </summary>
    ''' <param name="name">component name</param>
    ''' <returns>Name of resource</returns>
    Private Function RemovePrefix(name As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(name, PrefixPattern, String.Empty)
    End Function

    Public Sub LocalizeMenuStrip(strip As MainMenu)
        For Each itm As MenuItem In strip.MenuItems
            LocalizeMenuItem(itm)
        Next
    End Sub

    Public Sub LocalizeMenuStrip(strip As ContextMenu)
        For Each itm As MenuItem In strip.MenuItems
            LocalizeMenuItem(itm)
        Next
    End Sub

    ''' <summary>
    ''' Separator items ("-") are left as they are; other items take their text from the resource
    ''' string keyed by the unstripped Tag, and sub-items are handled recursively.
    ''' </summary>
    Private Sub LocalizeMenuItem(itm As MenuItem)
        If itm.Text = "-" Then
            Return
        End If

        If TypeOf itm Is MenuItem Then
            itm.Text = SatResourceProxy.ResStr(CStr(itm.Tag))
            ' Only items that already show an icon get a resource image, looked up with the
            ' prefix-stripped Tag.
            If Not itm.Icon Is Nothing Then _
            itm.Icon = velvatixRes.ResImg(RemovePrefix(CStr(itm.Tag)), False, Nothing)
        End If

        If Not itm.MenuItems Is Nothing Then
            For Each itmm As MenuItem In itm.MenuItems
                LocalizeMenuItem(itmm)
            Next
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub Localize(ByRef GridEx1 As DataGridView, ByVal PartName As String)
        Dim anal As String = System.String.Empty
        Dim Cl As String = System.String.Empty
        If GridEx1 Is Nothing Then
            Return
        End If
        For Each bd As DataGridViewColumn In GridEx1.Columns
            ' In debug mode every header shows its bound property name, so no lookup is made.
            If Context.velvatixContext.DebugMode Then
                bd.HeaderText = bd.DataPropertyName
                Continue For
            End If
            Cl = RemovePrefix(bd.DataPropertyName)
            Dim key = Cl
            ' Without a PartName the first lookup uses the stripped name instead of a qualified
            ' key.
            If Not String.IsNullOrEmpty(PartName) Then
                key = $"{PartName}.{bd.DataPropertyName}"
            End If
            If SatResourceProxy.UserVocabulary().ContainsKey(key) Then
                bd.HeaderText = SatResourceProxy.UserVocabulary()(key)
            ElseIf SatResourceProxy.UserVocabulary().ContainsKey(bd.DataPropertyName) Then
                bd.HeaderText = SatResourceProxy.UserVocabulary()(bd.DataPropertyName)
            Else
                ' Columns whose property ends in a capital letter plus digit after ANAL_, ANAL,
                ' Anal, AnalDesc or a slash, or that start with Nc/NC and end in a digit, keep
                ' their current header; e.g. "ANAL_B3" is left unchanged.
                anal = System.Text.RegularExpressions.Regex.Match(bd.DataPropertyName, "(?<=ANAL_)[A-Z][0-9]$|(?<=ANAL)[A-Z][0-9]$|(?<=Anal)[A-Z][0-9]$|(?<=[\\\/])[A-Z][0-9](?=[\\\/]+)|(?<=[\\\/])[A-Z][0-9]$|^Nc.+[0-9]$|^NC.+[0-9]$|(?<=AnalDesc)[A-Z][0-9]$").ToString
                If String.IsNullOrEmpty(anal) Then
                    bd.HeaderText = SatResourceProxy.ResStr(Cl)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Vocabulary-only variant of Localize: headers with no vocabulary entry keep their current
    ''' text, and there is no resource fallback and no check for a missing grid.
    ''' </summary>
    Public Sub ApplyUserVocabulary(ByRef GridEx1 As DataGridView, ByVal PartName As String)
        For Each bd As DataGridViewColumn In GridEx1.Columns
            If Context.velvatixContext.DebugMode Then
                bd.HeaderText = bd.DataPropertyName
                Continue For
            End If
            Dim key = bd.DataPropertyName
            If Not String.IsNullOrEmpty(PartName) Then
                key = $"{PartName}.{bd.DataPropertyName}"
            End If
            If SatResourceProxy.UserVocabulary().ContainsKey(key) Then
                bd.HeaderText = SatResourceProxy.UserVocabulary()(key)
            ElseIf SatResourceProxy.UserVocabulary().ContainsKey(bd.DataPropertyName) Then
                bd.HeaderText = SatResourceProxy.UserVocabulary()(bd.DataPropertyName)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same lookup as Localize, with the id of the grid's owning UIPart used as the part qualifier
    ''' when it has one.
    ''' </summary>
    Private Sub LocalizeKryptonGrid(ByRef DataGrid As DataGridView)
        If DataGrid.Columns.Count = 0 Then Exit Sub

        Dim anal As String = System.String.Empty
        Dim Cl As String = System.String.Empty
        ' An empty key makes the first lookup use the stripped property name alone.
        Dim key As String = If(DataGrid.MyUIPart Is Nothing, String.Empty, DataGrid.MyUIPart.GetIdValue.ToString)
        For Each bd As DataGridViewColumn In DataGrid.Columns
            If Context.velvatixContext.DebugMode Then
                bd.HeaderText = bd.DataPropertyName
                Continue For
            End If
            Cl = RemovePrefix(bd.DataPropertyName)
            Dim actKey = Cl
            If Not String.IsNullOrEmpty(key) Then
                actKey = $"{key}.{bd.DataPropertyName}"
            End If
            If SatResourceProxy.UserVocabulary().ContainsKey(actKey) Then
                bd.HeaderText = SatResourceProxy.UserVocabulary()(actKey)
            ElseIf SatResourceProxy.UserVocabulary().ContainsKey(bd.DataPropertyName) Then
                bd.HeaderText = SatResourceProxy.UserVocabulary()(bd.DataPropertyName)
            Else
                anal = System.Text.RegularExpressions.Regex.Match(bd.DataPropertyName, "(?<=ANAL_)[A-Z][0-9]$|(?<=ANAL)[A-Z][0-9]$|(?<=Anal)[A-Z][0-9]$|(?<=[\\\/])[A-Z][0-9](?=[\\\/]+)|(?<=[\\\/])[A-Z][0-9]$|^Nc.+[0-9]$|^NC.+[0-9]$|(?<=AnalDesc)[A-Z][0-9]$").ToString
                If String.IsNullOrEmpty(anal) Then
                    bd.HeaderText = SatResourceProxy.ResStr(Cl)
                End If
            End If
        Next
    End Sub

    Private Sub LocalizeKryptonGrid(ByRef specs As SpecButtons)
    End Sub

    ''' <summary>
    ''' A column without a Name takes its Label as the name, and the unstripped name is the resource
    ''' key; an exception is logged and stops the remaining columns.
    ''' </summary>
    Public Sub LocalizeListView(ByRef aListView As ListView)
        Try
            '/* Columns }
            For Each lvc As ColumnHeader In aListView.Columns
                If String.IsNullOrEmpty(lvc.Name) Then lvc.Name = lvc.Label
                lvc.Text = SatResourceProxy.ResStr(lvc.Name)
            Next
            '/* Columns }
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each node's current text serves as its own resource key, through all levels of the tree; an
    ''' exception is logged and ends the pass.
    ''' </summary>
    Public Sub LocalizeTreeView(ByRef aTreeView As TreeView)
        Try
            For Each TreeN As TreeNode In aTreeView.Nodes
                LocalizeTreeNode(TreeN)
            Next
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The node's existing text is replaced, so running this twice looks up the already translated
    ''' text.
    ''' </summary>
    Private Sub LocalizeTreeNode(ByRef aTreeNode As TreeNode)
        If aTreeNode Is Nothing Then Return
        aTreeNode.Text = SatResourceProxy.ResStr(aTreeNode.Text)
        If Not aTreeNode.Nodes Is Nothing Then
            For Each v As TreeNode In aTreeNode.Nodes
                LocalizeTreeNode(v)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Translates ActionBar buttons
    ''' </summary>
    ''' <param name="aBar">ActionBar to translate</param>
    Public Sub LocalizeActionBar(ByRef aBar As ActionBar)
        ' Only images are set here, never button text; controls that are not buttons are ignored.
        For Each btn In aBar.Bar.Controls
            If TypeOf btn Is Button Then
                Dim btn_ As Button = DirectCast(btn, Button)
                If btn_.Name.MatchesRegExp("^cmd_", True) Then
                    ' "cmd_" buttons fall back to the generic "Command" image when no image exists
                    ' for their stripped name.
                    btn_.Image = velvatixRes.ResImg(RemovePrefix(btn_.Name), False, velvatixRes.ResImg("Command", False, Nothing))

                ElseIf btn_.Name.MatchesRegExp("^act_", True) Then
                    ' "act_" buttons fall back to the generic "Action" image.
                    btn_.Image = velvatixRes.ResImg(RemovePrefix(btn_.Name), False, velvatixRes.ResImg("Action", False, Nothing))

                ElseIf btn_.Name <> "|" AndAlso btn_.Name <> "Seperator" Then
                    btn_.Image = velvatixRes.ResImg(RemovePrefix(btn_.Name), False, Nothing)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Localizes the part's child controls first, then overrides label texts from the user
    ''' vocabulary, and finally calls MakeUpHeaders.
    ''' </summary>
    Private Sub LocalizeUIPart(ByRef _uipart As UIPart)
        If _uipart Is Nothing Then Return

        Dim k As Object
        For Each k In _uipart.Part.Controls
            Dim o As Control = DirectCast(k, Control)
            Localize(o)
            k = o
        Next

        Dim _lbls = SatResourceProxy.UserVocabulary
        ' Vocabulary labels are skipped entirely when the vocabulary is empty.
        If _lbls IsNot Nothing AndAlso _lbls.Count > 0 Then
            Dim _aLbl As List(Of Label) = _uipart.MyKryptonLabels(_uipart.Part)
            For Each mLbl As Label In _aLbl
                Dim _shortLblName As String = RemovePrefix(mLbl.Name)
                ' The part-qualified key, e.g. "<part id>.Name" for label "lbName", wins over the
                ' short name alone.
                Dim _lblKey As String = $"{_uipart.GetIdValue.ToString}.{_shortLblName}"
                If _lbls.ContainsKey(_lblKey) Then
                    ' Cursors.No marks the label as already translated, so Localize skips it on
                    ' later passes.
                    mLbl.Cursor = Cursors.No
                    mLbl.Text = _lbls(_lblKey)
                    mLbl.AutoSize = True
                ElseIf _lbls.ContainsKey(_shortLblName) Then
                    mLbl.Cursor = Cursors.No
                    mLbl.Text = _lbls(_shortLblName)
                    mLbl.AutoSize = True
                End If
            Next
        End If

        _uipart.MakeUpHeaders()
    End Sub

    ''' <summary>
    ''' Controls whose CustomStyle is "NoLocalise" are left untouched, together with all their
    ''' children.
    ''' </summary>
    Public Sub Localize(ByRef ctr As Control)
        If ctr.CustomStyle = "NoLocalise" Then Return
        If TypeOf ctr Is SpecButtons Then
            Return
        ElseIf TypeOf ctr Is ActionBar Then
            LocalizeActionBar(CType(ctr, ActionBar))
        ElseIf TypeOf ctr Is UIPart Then
            LocalizeUIPart(CType(ctr, UIPart))
        ElseIf TypeOf ctr Is LinkLabel Then
            Return
        ElseIf TypeOf ctr Is Label AndAlso Not ctr.Cursor.Equals(Cursors.No) Then
            ' Exit already localized Labels
            ctr.Text = SatResourceProxy.ResStr(ctr.Name)
            ctr.TabStop = False
            CType(ctr, Label).AutoSize = True
        ElseIf TypeOf ctr Is LinkLabel Then
            Return
        ElseIf TypeOf ctr Is Button Then
            Dim myb As Button = DirectCast(ctr, Button)

            ' Buttons with empty text stay empty (icon-only buttons); others use the stripped name
            ' as key.
            If myb.Text = String.Empty Then Return

            myb.Text = SatResourceProxy.ResStr(RemovePrefix(myb.Name))
        ElseIf TypeOf ctr Is CheckBox Then
            Dim myrb As CheckBox = DirectCast(ctr, CheckBox)

            ' A CheckBox whose text is empty or "_" keeps that text.
            If myrb.Text = String.Empty OrElse myrb.Text = "_" Then Return

            myrb.Text = SatResourceProxy.ResStr(RemovePrefix(myrb.Name))

        Else
            ' Controls handled in this Else block without a Return (HeaderedPanel, Form, TabPage
            ' and any other type) fall through to the child recursion at the end.
            If TypeOf ctr Is HeaderedPanel Then
                Dim mGb As HeaderedPanel = DirectCast(ctr, HeaderedPanel)
                mGb.Text = SatResourceProxy.ResStr(RemovePrefix(mGb.Name))

                ' Header icons are set only when the request's browser name is exactly IE or
                ' Firefox.
                If VWGContext.Current.HttpContext.Request.Browser.Browser.MatchesRegExp("^IE$|^Firefox$", True) Then
                    mGb.Icon = velvatixRes.ResImg(RemovePrefix(mGb.Name), False, Nothing)
                End If
            ElseIf TypeOf ctr Is RadioButton Then

                Dim myrb As RadioButton = DirectCast(ctr, RadioButton)
                myrb.Text = SatResourceProxy.ResStr(RemovePrefix(myrb.Name))
                ' Returning here means the children of a RadioButton are not visited.
                Return

            ElseIf TypeOf ctr Is Form Then
                Dim mfrm As Form = DirectCast(ctr, Form)
                mfrm.Text = SatResourceProxy.ResStr(RemovePrefix(mfrm.Name))

                If VWGContext.Current.HttpContext.Request.Browser.Browser.MatchesRegExp("^IE$|^Firefox$", True) Then
                    mfrm.Icon = velvatixRes.ResImg(RemovePrefix(mfrm.Name), False, Nothing)
                End If
            ElseIf TypeOf ctr Is TabPage Then
                Dim tp As TabPage = DirectCast(ctr, TabPage)
                tp.Text = SatResourceProxy.ResStr(RemovePrefix(tp.Name))

            ElseIf TypeOf ctr Is TabControl Then
                Dim tc As TabControl = DirectCast(ctr, TabControl)
                ' Each page is translated recursively and its children are visited; the TabControl
                ' itself gets no text.
                For Each k As TabPage In tc.TabPages
                    Dim o As Control = DirectCast(k, Control)
                    Localize(o)
                    k = DirectCast(o, TabPage)
                Next
                Return

            ElseIf TypeOf ctr Is TreeView Then
                ' Tree views are skipped here; LocalizeTreeView has to be called separately.
                Return

            ElseIf TypeOf ctr Is DataGridView Then
                Dim DG As DataGridView = DirectCast(ctr, DataGridView)
                LocalizeKryptonGrid(DG)
                Return

            ElseIf TypeOf ctr Is ListView Then
                Dim lv As ListView = DirectCast(ctr, ListView)
                LocalizeListView(lv)
                Return
            End If

            ' Recursion into children covers nested panels, forms and pages of any depth.
            If ctr.Controls.Count > 0 Then
                For Each c As Control In ctr.Controls
                    Localize(c)
                Next
            End If
        End If
    End Sub

End Module
