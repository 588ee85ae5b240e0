' A strip of small flat buttons that turns each click into a string command, raised through
' SpecButtonCommand as the button's name with a leading "btn" or "bts" removed. The built-in
' navigation, query, close and cmd buttons are wired to the click handler through its Handles
' clause. Extra buttons join through Add or insert, which style them, set a tooltip looked up by
' name and attach the same handler. Decorate sets images and widths and shows or hides the
' navigation buttons from _displayNav, so that field must be set before it runs. The Load handler
' then shrinks hidden buttons to zero width.
Imports Gizmox.WebGUI
Imports Gizmox.WebGUI.Forms
Imports System.Text.RegularExpressions
Imports Gizmox.WebGUI.Common.Gateways
Imports system.Web

Public Class SpecButtons

#Region "event /delegate"
    ''' <summary>
    ''' The handler receives the stripped name, so a button named "btnNext" raises "Next".
    ''' </summary>
    Public Delegate Sub SpecButtonCommandEventHandler(ByVal cmd As String)
    Public Event SpecButtonCommand As SpecButtonCommandEventHandler
#End Region

#Region "Members"
    ''' <summary>
    ''' Only Decorate reads this field, so a change has no effect until Decorate runs again.
    ''' </summary>
    Public _displayNav As Boolean = True
    Private _toolTips1 As New ToolTip
#End Region

    ''' <summary>
    ''' A control not in the strip is left untouched, and its click handler stays attached.
    ''' </summary>
    Public Sub Remove(ByVal Ctr As Control)

        If Me.Controls.Contains(Ctr) Then
            Me.Controls.Remove(Ctr)
            RemoveHandler Ctr.Click, AddressOf Buttons_Click
        End If
    End Sub

    ''' <summary>
    ''' Styling, tooltip and handler are applied even when the button is already present, so a
    ''' repeat call restyles it without adding a second copy.
    ''' </summary>
    Public Sub Add(ByVal Ctr As Button)

        If Not Me.Controls.Contains(Ctr) Then
            Me.Controls.Add(Ctr)
        End If

        Ctr.CustomStyle = "F"
        Ctr.Dock = DockStyle.Left

        Ctr.FlatStyle = FlatStyle.Flat
        Ctr.Size = New Size(27, 22)
        Ctr.Text = String.Empty
        Ctr.UseVisualStyleBackColor = True

        Ctr.FlatAppearance.BorderColor = Color.Transparent

        ' The button's Name is the key for both the tooltip text and the command string, so
        ' renaming a button changes both.
        _toolTips1.SetToolTip(Ctr, Helper.SatResourceProxy.ResStr(Ctr.Name))
        ' Any existing attachment of the handler is removed first, so adding the same button
        ' twice still makes one click raise the command once.
        RemoveHandler Ctr.Click, AddressOf Buttons_Click
        AddHandler Ctr.Click, AddressOf Buttons_Click
    End Sub

    ''' <summary>
    ''' The position is shifted by one, so index 0 puts the button at collection position 1. A
    ''' button already in the strip keeps its place but is still restyled.
    ''' </summary>
    Public Sub insert(ByVal index As Integer, ByVal Ctr As Button)

        If Not Me.Controls.Contains(Ctr) Then
            Me.Controls.Insert(index + 1, Ctr)
        End If

        Ctr.CustomStyle = "F"
        Ctr.Dock = DockStyle.Left

        Ctr.FlatStyle = FlatStyle.Flat
        Ctr.Size = New Size(27, 22)
        Ctr.Text = String.Empty
        Ctr.UseVisualStyleBackColor = True

        Ctr.FlatAppearance.BorderColor = Color.Transparent

        _toolTips1.SetToolTip(Ctr, Helper.SatResourceProxy.ResStr(Ctr.Name))
        ' The handler is detached before it is attached, as in Add, so a repeated insert does not
        ' double the command.
        RemoveHandler Ctr.Click, AddressOf Buttons_Click
        AddHandler Ctr.Click, AddressOf Buttons_Click
    End Sub

    Public Sub Decorate()

        ExtendedDesc.Visible = True

        Me.btnFirst.Image = New Common.Resources.SkinResourceHandle(GetType(Skins.BindingNavigatorSkin), "NavigateHomeLTR.gif")
        Me.ExtendedDesc.Width = 300

        Me.BackColor = Color.Transparent
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None

        ' These lines show or hide the navigation buttons together, but btnNavPosition is hidden
        ' again at the end of this method.
        btnFirst.Visible = _displayNav
        btnLast.Visible = _displayNav
        btnNext.Visible = _displayNav
        btnPrevious.Visible = _displayNav
        btnQuery.Visible = _displayNav
        btnNavPosition.Visible = _displayNav
        btnNavPosition.Text = String.Empty
        btnNavPosition.FlatAppearance.BorderColor = Color.Transparent

        btnFirst.Image = New Common.Resources.SkinResourceHandle(GetType(Skins.BindingNavigatorSkin), "NavigateHomeLTR.gif")
        btnFirst.Text = String.Empty
        btnFirst.ImageAlign = ContentAlignment.BottomCenter
        btnFirst.Width = 35
        btnFirst.FlatAppearance.BorderColor = Color.Transparent

        btnLast.Image = New Common.Resources.SkinResourceHandle(GetType(Skins.BindingNavigatorSkin), "NavigateEndLTR.gif")
        btnLast.Text = String.Empty
        btnLast.Width = 35
        btnLast.ImageAlign = ContentAlignment.MiddleCenter
        btnLast.FlatAppearance.BorderColor = Color.Transparent

        btnNext.Image = New Common.Resources.SkinResourceHandle(GetType(Skins.BindingNavigatorSkin), "NavigateNextLTR.gif")
        btnNext.Text = String.Empty
        btnNext.Width = 35
        btnNext.ImageAlign = ContentAlignment.MiddleCenter
        btnNext.FlatAppearance.BorderColor = Color.Transparent


        btnPrevious.Image = New Common.Resources.SkinResourceHandle(GetType(Skins.BindingNavigatorSkin), "NavigatePrevLTR.gif")
        btnPrevious.Text = String.Empty
        btnPrevious.Width = 35
        btnPrevious.ImageAlign = ContentAlignment.MiddleCenter
        btnPrevious.FlatAppearance.BorderColor = Color.Transparent

        btnQuery.Image = velvatixRes.ResImg("btnQuery", False, Nothing)
        btnQuery.Text = String.Empty
        btnQuery.Width = 35
        btnQuery.ImageAlign = ContentAlignment.MiddleCenter
        btnQuery.FlatAppearance.BorderColor = Color.Transparent


        ''''''BTNCLOSE"
        btsClose.Image = New Common.Resources.SkinResourceHandle(GetType(Skins.FormSkin), "ToolWindowCloseButtonNormal.gif")
        btsClose.Text = String.Empty
        btsClose.ImageAlign = ContentAlignment.MiddleRight
        btsClose.FlatAppearance.BorderColor = Color.Transparent

        ''''''BTNCMD"
        btsCmd.Image = velvatixRes.ResImg("miniCmd.png", True, Nothing)
        btsCmd.Text = String.Empty
        btsCmd.ImageAlign = ContentAlignment.MiddleCenter
        btsCmd.FlatAppearance.BorderColor = Color.Transparent
        btsCmd.Width = 40
        ' This overrides the _displayNav setting above, so btnNavPosition is always hidden after
        ' Decorate.
        btnNavPosition.Visible = False

    End Sub

    ''' <summary>
    ''' Tooltips are re-read for every Button in Controls, including buttons placed there without
    ''' Add. Other controls are skipped.
    ''' </summary>
    Public Sub SetToolTips()

        For Each item In Me.Controls
            If TypeOf item Is Button Then _toolTips1.SetToolTip(item, Helper.SatResourceProxy.ResStr(DirectCast(item, Button).Name))
        Next
    End Sub

#Region "Handlers"

    Private Sub Buttons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNavPosition.Click, btsClose.Click, btnFirst.Click, btnPrevious.Click, btnQuery.Click, btnNext.Click, btnLast.Click, btsCmd.Click

        Dim buttonName As String = DirectCast(sender, Button).Name.ToString
        ' The pattern only matches at the start of the name. "btsClose" becomes "Close", "btnbtnX"
        ' becomes "btnX", and a name without either prefix passes through unchanged.
        buttonName = Regex.Replace(buttonName, "^btn|^bts", String.Empty)

        RaiseEvent SpecButtonCommand(buttonName)

    End Sub

    Private Sub SpecButtons_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ' Any button already hidden when the strip loads gets width 0. ExtendedDesc gets width 0
        ' when its text is empty.
        If Not btnFirst.Visible Then btnFirst.Width = 0
        If Not btnLast.Visible Then btnLast.Width = 0
        If Not btnNavPosition.Visible Then btnNavPosition.Width = 0
        If Not btnNext.Visible Then btnNext.Width = 0
        If Not btnPrevious.Visible Then btnPrevious.Width = 0
        If Not btnQuery.Visible Then btnQuery.Width = 0
        If ExtendedDesc.Text = String.Empty Then ExtendedDesc.Width = 0

        ' This padding is set on every load and replaces any padding set earlier.
        Me.Padding = New Padding(0, 3, 3, 2)

    End Sub

#End Region

End Class
