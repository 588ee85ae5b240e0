' Provides a form editor built from a text box and a row of small buttons that open a value
' picker, run a "new" command or run URL commands. AddEditButtons rebuilds the buttons whenever
' NewCommand or LookupCode changes, when RestoreSettings finishes, or when SettingsAfterRestoring
' is called. A button with a URLCommand runs it on the parent FORMUC; other buttons call
' LookupForValue, which opens a ValueSelector or MultiValueSelector. The picked code returns
' through DialogClosed, which writes it into the text box and passes it to the parent UserForm
' through SubmitValue. Locally set values override MyCellinfo, so MyCellinfo must be set before
' any getter falls back to it.
Imports velvatix.Helper
Imports System.Xml.Linq
Imports velvatix.UI.Layout
Imports velvatix.BO.Forms
Imports velvatix.BO
Imports velvatix.UI.Extensions
Imports Gizmox.WebGUI.Forms

Namespace Forms
Partial Public Class velvatixButtonEdit
    Inherits UserControl
    Implements IpbsEditor
    Implements IDialogClosing

#Region "Properties"
    Public Property SuperTip As DevExpress.Utils.SuperToolTip
    ''' <summary>
    ''' An empty string in these backing fields means "not set on this control", so the matching
    ''' property falls back to MyCellinfo.
    ''' </summary>
    Private _newCommand As String = String.Empty
    Private _lookupCode As String = String.Empty
    ''' <summary>
    ''' Holds "Y", "N" or empty rather than a Boolean, so that an explicit False can be told apart
    ''' from unset.
    ''' </summary>
    Private _isMultiValue As String = String.Empty
    ''' <summary>
    ''' RestoreSettings replaces this whole list, and AddEditButtons turns each permitted entry into
    ''' a button.
    ''' </summary>
    Private _urlCommands As List(Of ColumnURLCommand) = New List(Of ColumnURLCommand)
    Private _myCellInfo As BO.Forms.CellInfo


    Public Property NewCommand() As String
        Get
            If Not String.IsNullOrEmpty(_newCommand) Then
                Return _newCommand
            End If
            Return MyCellinfo.GetShortCommandForNew
        End Get
        Set(ByVal value As String)
            ' Null becomes empty before the comparison, so assigning Nothing to an already empty
            ' command does not rebuild the buttons.
            value = Nz(value, String.Empty)
            If _newCommand = value Then Return

            _newCommand = value
            AddEditButtons()
        End Set
    End Property

    Public Property LookupCode As String
        Get
            If Not String.IsNullOrEmpty(_lookupCode) Then
                ' When the local code contains variables found by GetBoxedVariables, they are
                ' filled from the parent UserForm's form variables. Without a parent form, the raw
                ' code is returned.
                If _lookupCode.GetBoxedVariables().Count > 0 Then
                    Dim parentUF = Me.GetParent(Of UserForm)
                    If parentUF IsNot Nothing Then
                        Return DecorateWithDictionary(_lookupCode, parentUF.GetFormVariables())
                    Else
                        Return _lookupCode
                    End If
                Else
                    Return _lookupCode
                End If
            End If
            ' With no local code this dereferences MyCellinfo, so it must already be set.
            Return MyCellinfo.LookupCode
        End Get
        Set(ByVal value As String)
            value = Nz(value, String.Empty)
            If _lookupCode = value Then Return

            _lookupCode = value
            AddEditButtons()
        End Set
    End Property
    Public Property IsMultiValues As Boolean
        Get
            ' Setting False stores "N", which is non-empty, so a local False overrides a True
            ' carried by MyCellinfo.
            If Not String.IsNullOrEmpty(_isMultiValue) Then Return _isMultiValue.MatchesRegExp("Y")
            Return MyCellinfo.IsMultiValues
        End Get
        Set(value As Boolean)
            _isMultiValue = If(value, "Y", "N")
        End Set
    End Property

#End Region

    Public Sub New()

        ' This call is required by the WebGUI Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


#Region " Events "

    ''' <summary>
    ''' Does nothing when the control is not inside a UserForm.
    ''' </summary>
    Protected Sub SubmitValue()
        Dim oForm As UserForm = Me.GetParent(Of UserForm)()
        If oForm Is Nothing Then Return
        oForm.SubmitValue(Me)
    End Sub

    ''' <summary>
    ''' Text is delegated to the inner text box, so Value, DialogClosed and the key handlers all
    ''' read and write the same box.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            Return TextBoxControl.Text
        End Get
        Set(value As String)
            TextBoxControl.Text = value
        End Set
    End Property


    ''' <summary>
    ''' Rebuilt from Controls on every call, so the result always reflects the buttons currently
    ''' rendered.
    ''' </summary>
    Private Function Buttons() As List(Of EditorButton)
        Dim buttonList As New List(Of EditorButton)

        For Each obj In Me.Controls
            Dim btn = TryCast(obj, EditorButton)
            If btn Is Nothing Then Continue For
            buttonList.Add(btn)
        Next

        Return buttonList
    End Function

    ''' <summary>
    ''' The "new" button also carries a URLCommand, because the EditorButton constructor wraps a
    ''' non-blank command string. Date, time and lookup buttons are built with an empty string, have
    ''' none, and so open the lookup instead. Nothing happens when there is no FORMUC ancestor.
    ''' </summary>
    Public Sub EditButton_Clicked(sender As Object, e As System.EventArgs)
        Dim btn As EditorButton = sender
        If btn.URLCommand IsNot Nothing Then
            Dim uc = btn.URLCommand
            Dim parentForm As FORMUC = Me.GetParent(Of FORMUC)()
            If parentForm IsNot Nothing Then
                parentForm.RunURLCommand(velvatixCmdArgs.NewArgsFromURLLink(uc.UrlCommand), AddressOf Me.NewCommandDialogClosing)
            End If
        Else
            LookupForValue()
        End If
    End Sub


    ''' <summary>
    ''' Handlers are detached before each button is removed, so rebuilt buttons do not accumulate
    ''' duplicate Click handlers.
    ''' </summary>
    Private Sub ClearAllButtons()
        For Each btn As EditorButton In Buttons()
            RemoveHandler btn.Click, AddressOf Me.EditButton_Clicked
            Me.Controls.Remove(btn)
        Next
    End Sub
    Private Sub AddEditButtons()
        ClearAllButtons()
        Dim buttonList As New List(Of EditorButton)

        ' The pattern is unanchored, so a code such as "DateTime" matches here first and gets the
        ' calendar icon rather than the clock.
        If LookupCode.MatchesRegExp("Date|Calendar|Period|Month") Then
            Dim btnDate As New EditorButton(String.Empty)
            btnDate.Image = velvatixRes.ResImg("miniCalendar")
            buttonList.Add(btnDate)
        ElseIf LookupCode.MatchesRegExp("Time") Then
            Dim btnTime As New EditorButton(String.Empty)
            btnTime.Image = velvatixRes.ResImg("miniHour")
            buttonList.Add(btnTime)
        Else
            If Not String.IsNullOrEmpty(LookupCode) Then
                Dim btnLookup As New EditorButton(String.Empty)
                btnLookup.Image = velvatixRes.ResImg("miniLookup")
                buttonList.Add(btnLookup)
            End If
        End If

        ' EditorButton stores NewCommand as the button's URLCommand, so a click runs it like any
        ' other URL command.
        If Not String.IsNullOrEmpty(NewCommand) Then
            Dim btnNew As New EditorButton(NewCommand)
            btnNew.Image = velvatixRes.ResImg("miniNew")
            buttonList.Add(btnNew)
        End If

        ' Commands that are not permitted get no button. The image key joins the control name and
        ' command id, so Name "bedAmount" with Id 3 gives "FormImg_bedAmount3".
        For Each uc In UrlCommands
            If Not uc.IsPermited Then Continue For
            Dim btnURLCommand As New EditorButton(String.Empty)
            btnURLCommand.URLCommand = uc
            btnURLCommand.Image = velvatixRes.UploadImage(String.Format("FormImg_{0}{1}", Me.Name, uc.Id), uc.Image)
            buttonList.Add(btnURLCommand)
        Next

        For i = 0 To buttonList.Count - 1
            RenderEditorButton(buttonList(i))
        Next
    End Sub
    ''' <summary>
    ''' Each button is docked left at 20 pixels wide. The text box is brought to the front after
    ''' each add, which keeps it ahead of every button in the z-order that docking layout follows.
    ''' </summary>
    Private Sub RenderEditorButton(btn As EditorButton)
        btn.Dock = DockStyle.Left
        btn.Width = 20
        btn.FlatAppearance.BorderSize = 0
        Me.Controls.Add(btn)
        AddHandler btn.Click, AddressOf EditButton_Clicked
        TextBoxControl.BringToFront()
    End Sub


    Private Sub AddIcon()
    End Sub

    ''' <summary>
    ''' Branch order matters: the cell's own Items are used only when no local lookup code is set.
    ''' Exact calendar, date, month or period codes are passed straight to the selector, and any
    ''' other code is expanded into a list through LinkSources. The choice arrives later through
    ''' DialogClosed.
    ''' </summary>
    Private Sub LookupForValue()
        Dim errorMsg As String, TextFound As String
        Try
            TextFound = String.Empty
            ' The dialog prompt is localized and includes the localized lookup code.
            errorMsg = String.Format(SatResourceProxy.ResStr("Select from the list {0}"), SatResourceProxy.ResStr(LookupCode))

            ' This test reads the local field, not LookupCode, so a lookup code that comes from
            ' MyCellinfo skips the Items branch even when Items exist.
            If String.IsNullOrWhiteSpace(_lookupCode) AndAlso MyCellinfo.Items IsNot Nothing Then
                If IsMultiValues Then
                    MultiValueSelector.SelectValues(MyCellinfo.Items, Me, errorMsg, Me.Text.TrimEnd)
                Else
                    ValueSelector.SelectValue(MyCellinfo.Items, Me, errorMsg)
                End If
            ElseIf LookupCode.MatchesRegExp("^calendar$|^date$|^month$|^period$") Then
                If IsMultiValues Then
                    MultiValueSelector.SelectValues(LookupCode, Me, errorMsg)
                Else
                    ValueSelector.SelectValue(LookupCode, Me, errorMsg)
                End If
            ElseIf Not String.IsNullOrWhiteSpace(LookupCode) Then
                Dim values = LinkSources.BuilInfoListFromURL(LookupCode)
                If IsMultiValues Then
                    MultiValueSelector.SelectValues(values, Me, errorMsg)
                Else
                    ValueSelector.SelectValue(values, Me, errorMsg)
                End If
            End If
            If Not String.IsNullOrEmpty(TextFound) AndAlso (Me.Text <> TextFound) Then
                Me.Text = TextFound
                SubmitValue()
            End If
        Catch ex As Exception
            ' Errors are reported through the nearest UIPart and are otherwise dropped.
            Dim oUIPart As UIPart = Me.GetParent(Of UIPart)()
            If oUIPart IsNot Nothing Then
                oUIPart.SendMsg(ex)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Only an OK result yields text. Single and multi selectors return their Code, and a
    ''' DateSelector returns its start date as yyyy-MM-dd.
    ''' </summary>
    Private Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Implements IDialogClosing.DialogClosed
        Try
            Dim Text = String.Empty
            If Sender IsNot Nothing Then
                If TypeOf (Sender) Is ValueSelector Then
                    Dim vs As ValueSelector = Sender
                    If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Text = vs.Code
                    End If
                ElseIf TypeOf (Sender) Is MultiValueSelector Then
                    Dim vs As MultiValueSelector = Sender
                    If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Text = vs.Code
                    End If
                ElseIf TypeOf (Sender) Is DateSelector Then
                    Dim ds As DateSelector = Sender
                    If ds.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Text = ds._SelectStart.ToString("yyyy-MM-dd")
                    End If
                End If
            End If

            ' Cancelling, or picking the value already shown, neither changes the text nor submits
            ' it.
            If String.IsNullOrEmpty(Text) OrElse (Me.Text = Text) Then Return
            Me.Text = Text
            SubmitValue()
        Catch ex As Exception
            Me.AlertError(ex)
        End Try
    End Sub

    Private Sub NewCommandDialogClosing(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
    End Sub


    ''' <summary>
    ''' Both a click and focus entry tell the parent form that this editor is now active.
    ''' </summary>
    Private Sub TextBoxControl_Click(sender As Object, e As System.EventArgs) Handles TextBoxControl.Click
        MyBase.OnClick(e)
        Dim parentU As UserForm = GetParent(Of UserForm)()
        If parentU IsNot Nothing Then
            parentU.EnterEditor(Me)
        End If
    End Sub

    Private Sub TextBoxControl_Enter(sender As Object, e As System.EventArgs) Handles TextBoxControl.Enter
        MyBase.OnEnter(e)
        Dim parentU As UserForm = GetParent(Of UserForm)()
        If parentU IsNot Nothing Then
            parentU.EnterEditor(Me)
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handler submits on every queued text change, not on validation.
    ''' </summary>
    Private Sub TextBoxControl_Validated(sender As Object, e As System.EventArgs) Handles TextBoxControl.TextChangedQueued
        SubmitValue()
    End Sub

    Private Sub TextBoxControl_KeyPress(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles TextBoxControl.KeyPress
        ' Pressing "s" opens the lookup only when a local lookup code is set and buttons are
        ' rendered. Either way, the key still reaches the base handler afterwards.
        If e.KeyChar = "s"c AndAlso Not String.IsNullOrEmpty(_lookupCode) AndAlso Buttons.Count > 0 Then
            LookupForValue()
        ElseIf e.KeyChar = ControlChars.Cr Then
            Dim oForm As UserForm = Me.GetParent(Of UserForm)()
            If oForm IsNot Nothing Then
                ' Enter moves focus to the next control on the parent form.
                oForm.SelectNextControl(Me, True, True, True, True)
            End If
        End If
        MyBase.OnKeyPress(e)
    End Sub
#End Region

#Region "IPBSPartsEditor Interface"

#Region "Properties"

    Public ReadOnly Property UrlCommands As List(Of BO.Forms.ColumnURLCommand)
        Get
            Return _urlCommands
        End Get
    End Property

    Public Function SaveSettings() As XElement Implements IpbsEditor.SaveSettings
        Return Nothing
    End Function

    ''' <summary>
    ''' Fields are assigned directly rather than through the property setters, so the buttons are
    ''' rebuilt once at the end instead of after each setting. Each setting is read from the first
    ''' matching descendant element, and a missing one yields Nothing, which Nz turns into the
    ''' default.
    ''' </summary>
    Public Sub RestoreSettings(settingXML As XElement) Implements IpbsEditor.RestoreSettings
        Dim ns As XNamespace = XNamespace.Get(""), attName As XName
        attName = ns.GetName("NewCommand") : _newCommand = Nz(settingXML.Descendants(attName).Value, String.Empty)
        attName = ns.GetName("LookupCode") : _lookupCode = Nz(settingXML.Descendants(attName).Value, String.Empty)
        attName = ns.GetName("MaxLength") : Dim MaxLength As Integer = Nz(settingXML.Descendants(attName).Value, 0).ToInteger
        ' A missing or zero MaxLength leaves the text box's own limit unchanged.
        If MaxLength > 0 Then TextBoxControl.MaxLength = MaxLength
        attName = ns.GetName("MaximumSize") : Dim MaxSize As String = Nz(settingXML.Descendants(attName).Value, String.Empty)
        If Not String.IsNullOrWhiteSpace(MaxSize) Then Me.MaximumSize = MaxSize.RestoreSizeFromString()

        attName = ns.GetName("Mask") : Dim Mask = Nz(settingXML.Descendants(attName).Value, String.Empty).RestoreMaskFromString()
        TextBoxControl.Mask = Mask.EditMask
        TextBoxControl.AllowPromptAsInput = Mask.ShowPlaceHolders

        attName = ns.GetName("SuperTip") : Dim strTip = Nz(settingXML.Descendants(attName).Value, String.Empty)
        SuperTip = strTip.RestoreToolTipFromString


        '===== Restore the URL commands ========
        _urlCommands = ColumnURLCommand.RestoreCommandsFromXML(CType(settingXML, XElement))

        ' Restore the Character Casing
        attName = ns.GetName("CharacterCasing") : TextBoxControl.CharacterCasing = CType(Nz(settingXML.Descendants(attName).Value, 0).ToInteger(), Gizmox.WebGUI.Forms.CharacterCasing)

        ' Runs after the URL commands are restored, so their buttons are included in this rebuild.
        AddEditButtons()
    End Sub

#End Region

    ''' <summary>
    ''' When a cell info replaces an existing one, the previous TemplateFormula is copied onto the
    ''' new object, which mutates it. On the first assignment the incoming object keeps its own
    ''' formula.
    ''' </summary>
    Public Property MyCellinfo As BO.Forms.CellInfo
        Get
            Return _myCellInfo
        End Get
        Set(value As BO.Forms.CellInfo)
            If value IsNot Nothing Then
                Dim templateFormula As String = value.TemplateFormula
                If _myCellInfo IsNot Nothing Then
                    templateFormula = _myCellInfo.TemplateFormula
                End If
                _myCellInfo = value
                _myCellInfo.TemplateFormula = templateFormula
            Else
                _myCellInfo = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    ''' Falls back to the control's ToString when there is no cell info.
    ''' </summary>
    Public Function GetValueID() As String Implements IpbsEditor.GetValueID
        If _myCellInfo Is Nothing Then Return Me.ToString()
        Return _myCellInfo.Name
    End Function

    Property Value As String Implements IpbsEditor.Value
        Get
            Return DNz(Me.Text)
        End Get
        Set(value As String)
            Me.Text = Nz(value)
        End Set
    End Property

    Public Function TextVisible() As Boolean Implements IpbsEditor.TextVisible
        Return True
    End Function

    Property Editable As Boolean Implements IpbsEditor.Editable
        Get
            Return Not TextBoxControl.ReadOnly
        End Get
        Set(value As Boolean)
            TextBoxControl.ReadOnly = Not value
        End Set
    End Property

    ''' <summary>
    ''' Visibility is applied before the text. Colors change only when the cell reports a new
    ''' conditional format; otherwise the current colors stay.
    ''' </summary>
    Friend Sub UpdateControlValue() Implements IpbsEditor.UpdateControlValue
        Me.SetVisibilityBaseOnConditionalFormat(MyCellinfo)

        Me.Text = MyCellinfo.Text
        If Not MyCellinfo.HavingNewConditionalFormat Then Return
        Me.BackColor = MyCellinfo.BackColor
        Me.ForeColor = MyCellinfo.ForeColor
    End Sub

    Public Sub SettingsAfterRestoring()
        AddEditButtons()
        AddIcon()
    End Sub

    ''' <summary>
    ''' The name uses the mapped field or, failing that, the cell address, so field "Amount" gives
    ''' "bedAmount". No buttons are built here; that happens on RestoreSettings,
    ''' SettingsAfterRestoring or a change to NewCommand or LookupCode.
    ''' </summary>
    Public Shared Function CreateButtonEdit(info As CellInfo) As velvatixButtonEdit

        If info Is Nothing Then Return Nothing

        Dim BtnEdit As New velvatixButtonEdit()

        With BtnEdit

            .Name = String.Format("bed{0}", Nz(info.MappedToField, info.CellAddress))
            .Value = info.Text
            .MyCellinfo = info
            .Editable = Not info.IsReadonly
            .BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
            .BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)

        End With

        Return BtnEdit

    End Function


    ''' <summary>
    ''' Returns "..." when no description is found. Local items are looked up in the cell's
    ''' dictionary. A DataTable with more than two columns is matched on its first column and
    ''' returns the third. Period and month codes are compared as SmartPeriod values, and other
    ''' lists are matched on IInfo.Code.
    ''' </summary>
    Public Function GetDescriptionOfTheSelectedCode() As String
        Dim TextFound As String, DisVar As String
        Dim Code = Text.TrimEnd() : DisVar = "..."
        Dim ItemDic = MyCellinfo.ItemDic()

        If String.IsNullOrEmpty(_lookupCode) AndAlso ItemDic IsNot Nothing Then
            If ItemDic.ContainsKey(Code) Then DisVar = CType(ItemDic(Code), String)
        Else
            Dim BuildInfoList = LinkSources.BuilInfoListFromURL(LookupCode)
            If TypeOf (BuildInfoList) Is DataTable Then
                Dim dt As DataTable = BuildInfoList
                If dt.Columns.Count > 2 Then
                    For Each r As DataRow In dt.Rows
                        If (r(0).ToString.Equals(Code) OrElse r.ToString.Equals(Code)) Then
                            DisVar = r(2).ToString
                            TextFound = DisVar
                            Exit For
                        End If
                    Next
                End If
            ElseIf LookupCode.MatchesRegExp("Period|Month") Then
                For Each r As IInfo In BuildInfoList
                    If (New SmartPeriod(r.Code).Equals(Code)) Then
                        Return r.Description
                    End If
                Next
            Else
                ' An empty list ends the search with "...".
                If CType(BuildInfoList, IList).Count <= 0 Then Return DisVar
                If TypeOf (BuildInfoList(0)) Is IInfo Then
                    For Each r As IInfo In BuildInfoList
                        If (r.Code.Equals(Code) OrElse r.ToString.Equals(Code)) Then
                            Return r.Description
                        End If
                    Next
                End If
            End If
        End If
        Return DisVar
    End Function

#End Region
End Class

''' <summary>
''' A flat, borderless, image-only button. A non-blank constructor string becomes its URLCommand; a
''' blank one leaves URLCommand as Nothing, which EditButton_Clicked treats as a lookup request.
''' </summary>
Public Class EditorButton
    Inherits Button
    Property URLCommand() As ColumnURLCommand

    Public Sub New(pUrlCommand As String)
        Me.Text = String.Empty
        Me.FlatStyle = FlatStyle.Flat
        Me.FlatAppearance.BorderSize = 0
        Me.ImageAlign = Drawing.ContentAlignment.MiddleCenter

        If Not String.IsNullOrWhiteSpace(pUrlCommand) Then
            URLCommand = New ColumnURLCommand()
            URLCommand.UrlCommand = pUrlCommand
        End If
    End Sub
End Class
End Namespace
