' Builds a toolbar of command buttons from a string list and turns clicks, typed shortcuts and
' search-box events into BarCommand or ActionBoxCommand events. MakeupMyButtons clears Bar and
' rebuilds it on Load and whenever BOFullName changes. Print, Reset and Save entries are taken out
' of the normal flow and docked right as icon-only buttons. When BOFullName is set, every button
' and every raised command passes through IsExecutable, which asks Permission about the business
' object. Button names double as command names, so Enable/Disable/Show/HideCommand find buttons by
' name.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Xml.Linq
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.UsrMan
Imports System.Text.RegularExpressions

<Serializable()> _
Public Class ActionBar
    Inherits Gizmox.WebGUI.Forms.UserControl

    ''' <summary>
    ''' Shared fields, so one value is seen by every ActionBar instance in the process.
    ''' </summary>
    Public Shared _ActionBarMode As String = String.Empty
    Public Shared _ActionBarSize As String = String.Empty

#Region "Properties"
    ''' <summary>
    ''' Starts as an empty array so ToList and Enumerable.Reverse work before any commands are
    ''' assigned.
    ''' </summary>
    Dim _cmds() As String = New String() {}
    <Category("Action Bar")> _
    <DefaultValue("")> _
    <Description("Action Buttons")> _
    <Browsable(True)> _
    <DesignOnly(False)> _
    <[ReadOnly](False)> _
    <Bindable(False)> _
    Public Property Cmds() As String()
        Get
            Return _cmds
        End Get
        Set(ByVal value As String())
            _cmds = value
            ' The setter only stores the array and raises the event; the buttons are rebuilt only
            ' by MakeupMyButtons.
            RaiseEvent CommandListHasChanged(Nothing, Nothing)
        End Set
    End Property

    Private _specCmd1 As String = String.Empty
    <Category("Action Bar")> _
    <DefaultValue("")> _
    <Description("Right button 1")> _
    <Browsable(True)> _
    <DesignOnly(False)> _
    <[ReadOnly](False)> _
    <Bindable(False)> _
    Public Property SpecCmd1() As String
        Get
            Return _specCmd1
        End Get
        Set(ByVal value As String)
            ' The event is raised only on a real change; MakeupMyButtons writes the backing field
            ' directly, so its changes raise nothing.
            If _specCmd1 <> value Then
                _specCmd1 = value
                RaiseEvent CommandListHasChanged(_specCmd1, Nothing)
            End If
        End Set
    End Property

    Private _specCmd2 As String = String.Empty
    <Category("Action Bar")> _
    <DefaultValue("")> _
    <Description("Right button 2")> _
    <Browsable(True)> _
    <DesignOnly(False)> _
    <[ReadOnly](False)> _
    <Bindable(False)> _
    Public Property SpecCmd2() As String
        Get
            Return _specCmd2
        End Get
        Set(ByVal value As String)
            If _specCmd2 <> value Then
                _specCmd2 = value
                RaiseEvent CommandListHasChanged(_specCmd2, Nothing)
            End If
        End Set
    End Property

    Private _specCmd3 As String = String.Empty
    <Category("Action Bar")> _
    <DefaultValue("")> _
    <Description("Right button 3")> _
    <Browsable(True)> _
    <DesignOnly(False)> _
    <[ReadOnly](False)> _
    <Bindable(False)> _
    Public Property SpecCmd3() As String
        Get
            Return _specCmd3
        End Get
        Set(ByVal value As String)
            If _specCmd3 <> value Then
                _specCmd3 = value
                RaiseEvent CommandListHasChanged(_specCmd3, Nothing)
            End If
        End Set
    End Property

    Private _BOFullName As String = String.Empty
    <Category("Action Bar")> _
    <DefaultValue("")> _
    <Description("BO full name, using for authorization")> _
    <Browsable(True)> _
    <DesignOnly(False)> _
    <[ReadOnly](False)> _
    <Bindable(False)> _
    Public Property BOFullName As String
        Get
            Return _BOFullName
        End Get
        Set(ByVal value As String)
            _BOFullName = value
            ' The permission checks depend on this name, so the bar is rebuilt at once with the
            ' new rights.
            Me.MakeupMyButtons()
        End Set
    End Property

#End Region

    Public Sub AddCommand(ByVal cmd As String)
        Dim objlist As List(Of String) = Me.Cmds.ToList
        ' "Seperator" is always appended, even more than once; "|" is never appended here, and any
        ' other command is added only if absent. Example: with Cmds {"New"}, AddCommand("New")
        ' changes nothing, while two AddCommand("Seperator") calls add two separators.
        If cmd = "Seperator" Then
            objlist.Add(cmd)
        ElseIf Not (objlist.Contains(cmd) OrElse cmd = "|") Then
            objlist.Add(cmd)
        End If
        Me.Cmds = objlist.ToArray
    End Sub

    Public Sub RemoveCommand(ByVal cmd As String)
        ' Matching entries are blanked in place rather than removed; HasCommand and
        ' MakeupMyButtons skip empty entries. Existing buttons stay until the next rebuild.
        For idx As Integer = 0 To Me.Cmds.Length - 1
            If Me.Cmds(idx) = cmd Then
                Me.Cmds(idx) = String.Empty
            End If
        Next
    End Sub

    Public Sub EnableCommand(ByVal cmd As String)
        For Each btn In Bar.Controls
            ' Buttons made by AddButton are named after their command, and a btn, bts or mnu
            ' prefix is stripped before comparing. Only the first match is changed.
            If TypeOf btn Is Button AndAlso System.Text.RegularExpressions.Regex.Replace(btn.Name, "^btn|^bts|^mnu", String.Empty) = cmd Then
                btn.Enabled = True
                Exit For
            End If
        Next
    End Sub

    Public Sub DisableCommand(ByVal cmd As String)
        For Each btn In Bar.Controls
            If TypeOf btn Is Button AndAlso System.Text.RegularExpressions.Regex.Replace(btn.Name, "^btn|^bts|^mnu", String.Empty) = cmd Then
                btn.Enabled = False
                Exit For
            End If
        Next
    End Sub

    Public Sub ShowCommand(ByVal cmd As String)
        For Each btn In Bar.Controls
            If TypeOf btn Is Button AndAlso System.Text.RegularExpressions.Regex.Replace(btn.Name, "^btn|^bts|^mnu", String.Empty) = cmd Then
                btn.Visible = True
                Exit For
            End If
        Next
    End Sub

    Public Sub HideCommand(ByVal cmd As String)
        For Each btn In Bar.Controls
            If TypeOf btn Is Button AndAlso System.Text.RegularExpressions.Regex.Replace(btn.Name, "^btn|^bts|^mnu", String.Empty) = cmd Then
                btn.Visible = False
                Exit For
            End If
        Next
    End Sub

    Public Sub FocusActionBox(Optional ByVal ClearCurrentText As Boolean = False)
        If ClearCurrentText Then
            actTextBox.Text = String.Empty
        End If
        ' Bar is re-enabled first so the text box inside it can take focus.
        Bar.Enabled = True
        actTextBox.Focus()
        actTextBox.SelectAll()
    End Sub

    Public Function ActionBoxInFocus() As Boolean
        Return actTextBox.Focused
    End Function

    Public Function HasCommand() As Boolean
        If _cmds Is Nothing Then
            Return False
        Else
            ' Entries that are empty or exactly "Seperator" do not count, while "|" entries do.
            Return (From c As String In _cmds Where Not String.IsNullOrEmpty(c) AndAlso Not (c.Equals("Seperator"))).Count > 0
        End If
    End Function

#Region "Events"
    Public Event BarCommand(ByVal command As String)
    Public Event ActionBoxCommand(ByVal Shortcommand As String)

    Private Event CommandListHasChanged(ByVal sender As Object, ByVal e As EventArgs)

#End Region

#Region "Ctor"

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal cmds As String())
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Stores the array as given without raising CommandListHasChanged; the buttons appear when
        ' Load runs MakeupMyButtons.
        _cmds = cmds
    End Sub
#End Region

#Region "UI Control Methods"
    Private Sub ActionBar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Buttons and layout are made only at run time, so the designer shows the bare control.
        If Not DesignMode Then
            Me.MakeupMyButtons()

            Me.actTextBox.AcceptsReturn = False
            Me.actTextBox.KeyFilter = KeyFilter.DefaultTextBox
            Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
            Me.BorderWidth = New BorderWidth(0, 0, 0, 1)
            Me.Height = 41
        End If

    End Sub

    Private Function PreferedWith(ByVal text As String) As Integer
        ' Width is 37 plus 7 per character of the longest space-separated word. Example: "Save
        ' record" has longest word "Save"… actually "record" with 6 letters, giving 37 + 42 = 79.
        Dim sp() As String = text.Split(" "c)
        Dim maxLenght As Integer = 0
        For Each wrd In sp
            maxLenght = Math.Max(maxLenght, wrd.Length)
        Next
        Return 37 + maxLenght * 7
    End Function

    Private Sub AddButton(ByVal cmd As String, _
                          Optional ByVal Aligment As DockStyle = DockStyle.Left, _
                          Optional ByVal noText As Boolean = False)

        If cmd.Equals("|") Then
            ' A separator is a disabled, 15-pixel-wide flat button named "|", so it never raises a
            ' command.
            Dim seperator As New Button
            seperator.Name = cmd
            With seperator
                .Text = String.Empty
                .FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
                .Dock = Aligment

                .Image = velvatixRes.ResImg("Seperator", False, Nothing)
                .TextImageRelation = Gizmox.WebGUI.Forms.TextImageRelation.Overlay
                .Enabled = False
                .Width = 15
                Bar.Controls.Add(seperator)
                .FlatAppearance.BorderColor = Color.Transparent
            End With
        Else
            Dim btn As New Button
            btn.Name = cmd
            With btn
                .FlatStyle = FlatStyle.Flat
                .Dock = Aligment
                ' Commands prefixed cmd_ or act_ fall back to the generic "Command" or "Action"
                ' image when they have no image of their own.
                If cmd.MatchesRegExp("^cmd_", True) Then
                    .Image = velvatixRes.ResImg(cmd, False, velvatixRes.ResImg("Command", False, Nothing))
                ElseIf cmd.MatchesRegExp("^act_", True) Then
                    .Image = velvatixRes.ResImg(cmd, False, velvatixRes.ResImg("Action", False, Nothing))
                Else
                    .Image = velvatixRes.ResImg(cmd, False, Nothing)
                End If
                .TextImageRelation = Gizmox.WebGUI.Forms.TextImageRelation.ImageBeforeText
                .AutoEllipsis = True
                .Width = PreferedWith(SatResourceProxy.ResStr(cmd))
                ' The tooltip shows the first short command in the map that points to this
                ' command.
                If Not _shortCmdMap Is Nothing AndAlso _shortCmdMap.ContainsValue(cmd) Then
                    Dim mapAlias = (From kv As KeyValuePair(Of String, String) In _shortCmdMap _
                                    Where kv.Value.Equals(cmd) _
                                    Select kv.Key).Take(1)
                    If mapAlias.Count > 0 Then ToolTip1.SetToolTip(btn, SatResourceProxy.ResStr("Command: ") & mapAlias(0))
                End If
                ' Icon-only buttons get a fixed width of 38, replacing the text-based width set
                ' above.
                If noText Then
                    .Text = String.Empty
                    .Width = 38
                Else
                    .Text = SatResourceProxy.ResStr(cmd)
                End If
                Bar.Controls.Add(btn)
                .FlatAppearance.BorderColor = Color.Transparent
                AddHandler btn.Click, AddressOf ToolButtons_Click
            End With

        End If
    End Sub

    Public Sub MakeupMyButtons()
        If Not Me.DesignMode Then
            Bar.Controls.Clear()
            ' Commands are added last to first; each is docked, so the order of adding decides the
            ' order on screen.
            For Each cmd In Enumerable.Reverse(_cmds)
                If Not String.IsNullOrEmpty(cmd) Then
                    ' Any entry containing "Seperator" or "|" becomes a separator.
                    If cmd.Contains("Seperator") OrElse cmd.Contains("|") Then
                        Call Me.AddButton("|")
                    ElseIf cmd.MatchesRegExp("^Save$|^act_Save$|^SaveForm$", True) Then
                        ' Save, Print and Reset are held in the special slots instead of being
                        ' added here. The slots are not cleared before the loop, so a value left
                        ' by an earlier rebuild or set through SpecCmd1-3 is still added below.
                        _specCmd3 = cmd
                    ElseIf cmd.MatchesRegExp("^Print$|^act_Print$", True) Then
                        _specCmd1 = cmd
                    ElseIf cmd.MatchesRegExp("^Reset$|^act_Reset$", True) Then
                        _specCmd2 = cmd
                    Else
                        If IsExecutable(cmd) Then Me.AddButton(cmd)
                    End If

                End If
            Next

            ' The special buttons are added after the loop, docked right and without text, in slot
            ' order 1, 2, 3.
            If Not String.IsNullOrEmpty(_specCmd1) AndAlso IsExecutable(_specCmd1) Then Call Me.AddButton(_specCmd1, DockStyle.Right, True)
            If Not String.IsNullOrEmpty(_specCmd2) AndAlso IsExecutable(_specCmd2) Then Call Me.AddButton(_specCmd2, DockStyle.Right, True)
            If Not String.IsNullOrEmpty(_specCmd3) AndAlso IsExecutable(_specCmd3) Then Call Me.AddButton(_specCmd3, DockStyle.Right, True)

            ' Called once every button is in Bar.
            Localization.Localize(Me)
        End If
    End Sub

    ''' <summary>
    ''' Trigger this action as if a user invoke it from UI
    ''' </summary>
    ''' <param name="cmd"></param>
    ''' <remarks></remarks>
    Public Sub RunCommand(ByVal cmd As String)
        ' A command that is not permitted is dropped without any error.
        If IsExecutable(cmd) Then RaiseEvent BarCommand(cmd)
    End Sub

    Private Sub ToolButtons_Click(sender As Object, e As EventArgs)
        ' The name is read late-bound, so any sender with a Name property works.
        Dim srcCmd As String = CallByName(sender, "Name", CallType.Get).ToString()
        srcCmd = Regex.Replace(srcCmd, "^btn|^bts|^mnu", String.Empty)
        If IsExecutable(srcCmd) OrElse srcCmd.StartsWith("cmd_|act_") Then
            RaiseEvent BarCommand(srcCmd)
        Else
            ' A click on a command that is not permitted throws instead of being ignored as in
            ' RunCommand.
            Throw New System.Security.SecurityException(String.Format(SatResourceProxy.ResStr("CMDISNOTAVAILABLE"), srcCmd))
        End If
    End Sub

    Protected Overridable Function IsExecutable(ByVal cmd As String) As Boolean
        ' Without a business object name everything is allowed. In design mode everything is
        ' allowed too, through the final Return.
        If String.IsNullOrWhiteSpace(_BOFullName) Then
            Return True
        Else
            If Not DesignMode Then
                Select Case cmd
                    ' Navigation and query commands skip the permission check.
                    Case "Escape", "Exit", "Query", "Refresh", "Next", "Previous", "First", "Last", "NoFilter"
                        Return True
                    Case Else
                        ' The permission key is the object name and command joined by a dot.
                        ' Example: "Sales.Order" and "Delete" give "Sales.Order.Delete".
                        Return Permission.isPermited(String.Format("{0}.{1}", _BOFullName, cmd))
                End Select
            End If
        End If
        Return True
    End Function

    Private Sub actTextBox_KeyPress(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles actTextBox.KeyPress
        ' ChrW(27) is the Escape key; it clears the box and keeps focus there.
        If e.KeyChar = ChrW(27) Then
            actTextBox.Text = String.Empty
            actTextBox.Focus()
        ElseIf e.KeyChar = "t"c Then
            If IsExecutable("Query") Then RaiseEvent BarCommand("Query")
        End If
    End Sub

    Dim _shortCmdMap As Dictionary(Of String, String)
    Public WriteOnly Property ShortCmdMap As XElement
        Set(value As XElement)
            ' Each assignment starts a new dictionary, so assigning Nothing or an empty element
            ' leaves an empty map rather than Nothing.
            _shortCmdMap = New Dictionary(Of String, String)

            If Not value Is Nothing AndAlso Not value.IsEmpty Then
                ' Reads shortCmd and barCmd attributes from every descendant element at any depth.
                Dim maps = From map As XElement In value.Descendants()
                           Select New With { _
                               .ShortCmd = Nz(map.@shortCmd, String.Empty), _
                               .BarCmd = Nz(map.@barCmd, String.Empty)}
                For Each pMap In maps
                    ' Keys are trimmed and the first mapping wins; later duplicates are ignored.
                    ' Lookup upper-cases the typed text, so only upper-case keys can match.
                    ' Example: key "s" never matches, but "S" does.
                    If Not _shortCmdMap.ContainsKey(pMap.ShortCmd.Trim()) Then
                        _shortCmdMap.Add(pMap.ShortCmd.Trim(), pMap.BarCmd.Trim())
                    End If
                Next
            End If

        End Set
    End Property

    Private Sub actTextBox_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles actTextBox.EnterKeyDown
        Dim strText As String = actTextBox.Text.Trim().ToUpper()
        Dim strCmd As String = String.Empty
        ' The short-command map is checked first; Action.CommandOf is tried only when the text is
        ' not a key.
        If _shortCmdMap Is Nothing OrElse Not _shortCmdMap.ContainsKey(strText) Then
            strCmd = velvatix.Helper.Action.CommandOf(strText)
        Else
            strCmd = CType(_shortCmdMap(strText), String)
        End If

        If String.IsNullOrEmpty(strCmd) Then
            ' Unresolved text, including a key mapped to an empty barCmd, goes out upper-cased as
            ' an ActionBoxCommand.
            RaiseEvent ActionBoxCommand(strText)
        Else
            If IsExecutable(strCmd) Then RaiseEvent BarCommand(strCmd)
        End If

    End Sub

    Private Sub actTextBox_Search(sender As Object, e As EventArgs) Handles actTextBox.Search
        ' Search and ClearSearch are raised without an IsExecutable check.
        RaiseEvent BarCommand("Search")
    End Sub

    Private Sub actTextBox_Clear(sender As Object, e As EventArgs) Handles actTextBox.Clear
        RaiseEvent BarCommand("ClearSearch")
    End Sub
#End Region

End Class
