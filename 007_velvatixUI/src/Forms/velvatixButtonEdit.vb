' A text editor control with docked side buttons, used to type a value or pick one from a lookup
' (item list, date, time or a list built from a URL code) and send the result to the enclosing
' UserForm. CreateButtonEdit builds it from a CellInfo, RestoreSettings loads local lookup code,
' new command, mask, sizes and URL commands from XML, and SettingsAfterRestoring then builds the
' buttons. Clicking a button runs its URL command through the parent FORMUC or opens a selector
' through LookupForValue, and a changed pick is written to Text and submitted. Locally set
' LookupCode, NewCommand and multi-value flag take precedence over the values held by MyCellinfo.
Imports System.Linq
Imports System.Xml.Linq
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Forms.Skins
Imports velvatix.BO
Imports velvatix.BO.Forms
Imports velvatix.BO.LinkSources
Imports velvatix.Helper
Imports velvatix.UI.Extensions
Imports velvatix.UI.Layout
Imports velvatix.UI.ModalDialog

Namespace Forms
Public Class velvatixButtonEdit
    Implements IpbsEditor

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns Nothing for a null cell. Value is copied before MyCellinfo is set, and because this
    ''' is the first assignment of MyCellinfo the cell keeps its own TemplateFormula. Editable is
    ''' the inverse of the cell's read-only flag.
    ''' </summary>
    Public Shared Function CreateButtonEdit(info As CellInfo) As velvatixButtonEdit
        If info Is Nothing Then Return Nothing

        Dim mybed As New velvatixButtonEdit
        With mybed
            .Name = String.Format("bed{0}", StrUtilities.Nz(info.MappedToField, info.CellAddress))
            .Value = info.Text
            .MyCellinfo = info
            .Editable = Not info.IsReadonly
            .BorderStyle = BorderStyle.Flat
            .BorderColor = New BorderColor(Color.Silver)
        End With
        Return mybed
    End Function

    ''' <summary>
    ''' Does nothing when no UserForm ancestor exists. The validation icon is refreshed after the
    ''' form has taken the value, so it reflects the cell's state after submission.
    ''' </summary>
    Protected Sub SubmitValue()
        Dim myform As UserForm = ControlExtensions.GetParent(Of UserForm)(Me)
        If myform IsNot Nothing Then
            myform.SubmitValue(Me)
            Me.ShowValidationIcon(MyCellinfo)
        End If
    End Sub

    Public Overrides Property Text As String
        Get
            Return TextBoxControl.Text
        End Get
        Set(value As String)
            TextBoxControl.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilt on each call from the direct child controls, keeping only EditorButton instances, so
    ''' the text box and any other children are excluded.
    ''' </summary>
    Private Function Buttons() As List(Of EditorButton)
        Dim btns As New List(Of EditorButton)
        For Each cctl In Me.Controls
            Dim ebtn = TryCast(cctl, EditorButton)
            If ebtn IsNot Nothing Then btns.Add(ebtn)
        Next
        Return btns
    End Function

    ''' <summary>
    ''' A button carrying a URL command runs it through the nearest FORMUC, with
    ''' NewCommandDialogClosing as the closing callback. Every other button, including the calendar,
    ''' hour, drop-down and new buttons, opens LookupForValue.
    ''' </summary>
    Public Sub EditorButton_Clicked(sender As Object, e As EventArgs)
        Dim mbtn As EditorButton = sender
        If mbtn.URLCommand IsNot Nothing Then
            Dim myCmd As ColumnURLCommand = mbtn.URLCommand
            Dim ParentForm As FORMUC = ControlExtensions.GetParent(Of FORMUC)(Me)
            If ParentForm IsNot Nothing Then
                ParentForm.RunURLCommand(velvatixCmdArgs.NewArgsFromURLLink(myCmd.UrlCommand), AddressOf NewCommandDialogClosing)
            End If
        Else
            LookupForValue()
        End If
    End Sub

    ''' <summary>
    ''' Handlers are detached before each button is removed so that repeated calls to AddEditButtons
    ''' do not stack Click handlers. KeyPress is detached too, and AddEditButtons reattaches it only
    ''' when at least one button is rendered.
    ''' </summary>
    Private Sub ClearAllButtons()
        For Each mbtn In Buttons()
            RemoveHandler mbtn.Click, AddressOf EditorButton_Clicked
            Me.Controls.Remove(mbtn)
        Next
        RemoveHandler Me.TextBoxControl.KeyPress, AddressOf TextBoxControl_KeyPress
    End Sub

    Private Sub AddEditButtons()
        ClearAllButtons()

        Dim mybtns As New List(Of EditorButton)

        ' The first matching branch wins, so a code such as "DateTime" gets the calendar button
        ' because the date pattern is tested before "Time". At most one of these three lookup
        ' buttons is added.
        If LookupCode.MatchesRegExp("Date|Calendar|Period|Month") Then
            Dim calbtn As New EditorButton(String.Empty)
            calbtn.Image = velvatixRes.ResImg("miniCalendar")
            mybtns.Add(calbtn)
        ElseIf LookupCode.MatchesRegExp("Time") Then
            Dim hourbtn As New EditorButton(String.Empty)
            hourbtn.Image = velvatixRes.ResImg("miniHour")
            mybtns.Add(hourbtn)
        ElseIf Not String.IsNullOrEmpty(LookupCode) Then
            Dim btnSelect As New EditorButton(String.Empty)
            btnSelect.Image = New Gizmox.WebGUI.Common.Resources.SkinResourceHandle(GetType(ComboBoxSkin), "DropDownNormal.gif")
            mybtns.Add(btnSelect)
        End If
        ' The new button is added alongside any lookup button, not instead of it, and carries the
        ' NewCommand text.
        If Not String.IsNullOrEmpty(NewCommand) Then

            Dim btnNew As New EditorButton(Me.NewCommand)
            btnNew.Image = velvatixRes.ResImg("miniNew")
            mybtns.Add(btnNew)
        End If
        ' Only permitted URL commands get a button, and each button's image is resolved from the
        ' command's own image.
        For Each cmd In UrlCommands
            If cmd.IsPermited Then
                Dim mbtn As New EditorButton(String.Empty)
                mbtn.URLCommand = cmd
                mbtn.Image = DynamicImage.GetResourceHandlerOf(cmd.Image)
                mybtns.Add(mbtn)
            End If
        Next

        For i = 0 To mybtns.Count - 1
            RenderEditorButton(mybtns(i))
        Next
        ' With at least one button present, typing can open the lookup, and the text box is
        ' reduced to a 1-pixel bottom border.
        If mybtns.Count > 0 Then
            AddHandler Me.TextBoxControl.KeyPress, AddressOf TextBoxControl_KeyPress
            Me.TextBoxControl.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Flat
            Me.TextBoxControl.BorderWidth = New BorderWidth(0, 0, 1, 0)
        End If
    End Sub

    ''' <summary>
    ''' Each button is 20 pixels wide, borderless, docked right and left out of the tab order. The
    ''' text box is brought to the front after each addition.
    ''' </summary>
    Private Sub RenderEditorButton(btn As EditorButton)
        btn.Dock = DockStyle.Right
        btn.Width = 20
        btn.FlatAppearance.BorderSize = 0
        btn.TabStop = False
        Me.Controls.Add(btn)
        AddHandler btn.Click, AddressOf EditorButton_Clicked
        TextBoxControl.BringToFront()
    End Sub

    Public Property SuperTip As SuperToolTip = Nothing

    Private _newCommand As String = String.Empty
    ''' <summary>
    ''' An empty local value falls back to MyCellinfo.GetShortCommandForNew. The setter turns
    ''' Nothing into an empty string, so assigning Nothing restores the fallback.
    ''' </summary>
    Public Property NewCommand As String
        Get
            If Not String.IsNullOrEmpty(_newCommand) Then Return _newCommand
            Return MyCellinfo.GetShortCommandForNew
        End Get
        Set(value As String)
            value = StrUtilities.Nz(value, String.Empty)
            If _newCommand = value Then Return
            _newCommand = value
        End Set
    End Property

    Private _lookupCode As String = String.Empty
    Public Property LookupCode As String
        Get
            ' A local code containing boxed variables has them filled from the parent UserForm's
            ' variables each time it is read. Without such a form, the raw code is returned
            ' unchanged.
            If Not String.IsNullOrEmpty(_lookupCode) Then
                If _lookupCode.GetBoxedVariables.Count > 0 Then
                    Dim myform As UserForm = ControlExtensions.GetParent(Of UserForm)(Me)
                    If myform IsNot Nothing Then
                        Return _lookupCode.DecorateWithDictionary(myform.GetFormVariables)
                    Else
                        Return _lookupCode
                    End If
                Else : Return _lookupCode
                End If

            Else
                Return MyCellinfo.LookupCode
            End If
        End Get
        Set(value As String)
            value = StrUtilities.Nz(value, String.Empty)
            If _lookupCode = value Then Return
            _lookupCode = value
        End Set
    End Property

    ''' <summary>
    ''' This is stored as "Y"/"N" text rather than a Boolean so that an empty string can mean "not
    ''' set locally" and fall back to MyCellinfo.IsMultiValues. "N" fails the "Y" pattern and reads
    ''' as False.
    ''' </summary>
    Private _isMultiValue As String = String.Empty
    Public Property IsMultiValues As Boolean
        Get
            If Not String.IsNullOrEmpty(_isMultiValue) Then
                Return _isMultiValue.MatchesRegExp("Y")
            Else
                Return MyCellinfo.IsMultiValues
            End If
        End Get
        Set(value As Boolean)
            _isMultiValue = If(value, "Y", "N")
        End Set
    End Property

    Private Sub LookupForValue()
        Try
            Dim retv As String = String.Empty
            ' The lookup code itself is passed through the resource lookup to form the part of the
            ' dialog title that follows the translated prefix.
            Dim selectTitle As String = String.Format(SatResourceProxy.ResStr("Select from the list {0}"), SatResourceProxy.ResStr(LookupCode))
            ' This tests the raw _lookupCode field, not the property, so the cell's own Items list
            ' is used only when no local code is set, even if the cell has a lookup code.
            If String.IsNullOrWhiteSpace(_lookupCode) AndAlso MyCellinfo.Items IsNot Nothing Then
                If IsMultiValues Then
                    retv = ModalDialog.MultiValueSelector.SelectValues(MyCellinfo.Items, selectTitle, Me.TextBoxControl.Text.TrimEnd)
                Else
                    retv = ModalDialog.ValueSelector.SelectValue(MyCellinfo.Items, selectTitle, Me.TextBoxControl.Text.TrimEnd)
                End If
            ElseIf LookupCode.MatchesRegExp("^calendar$|^date$") Then
                If IsMultiValues Then
                    retv = ModalDialog.DateSelector.SelectValues(selectTitle, Me.TextBoxControl.Text.TrimEnd)
                Else
                    retv = ModalDialog.DateSelector.SelectValue(Me.TextBoxControl.Text.TrimEnd)
                End If
            ElseIf Not String.IsNullOrWhiteSpace(LookupCode) Then
                Dim myselList = BuilInfoListFromURL(LookupCode)
                If IsMultiValues Then
                    retv = ModalDialog.MultiValueSelector.SelectValues(myselList, selectTitle, Me.TextBoxControl.Text.TrimEnd)
                Else
                    retv = ModalDialog.ValueSelector.SelectValue(myselList, selectTitle, Me.TextBoxControl.Text.TrimEnd)
                End If
            End If

            ' Only a non-empty result that differs from the current text is written and submitted,
            ' so picking the same value causes no submission.
            If Not String.IsNullOrEmpty(retv) AndAlso Me.Text <> retv Then
                Me.Text = retv
                SubmitValue()
            End If
        Catch ex As Exception
            ' Errors are reported to the nearest UIPart and are dropped when none exists.
            Dim myUIPart = ControlExtensions.GetParent(Of UIPart)(Me)
            If myUIPart IsNot Nothing Then
                myUIPart.SendMsg(ex)
            End If
        End Try
    End Sub

    Private Sub NewCommandDialogClosing(Sender As Object, e As FormClosingEventArgs)

    End Sub

    Private Sub TextBoxControl_Enter(sender As Object, e As EventArgs) Handles TextBoxControl.Enter
        Dim myform As UserForm = ControlExtensions.GetParent(Of UserForm)(Me)
        If myform IsNot Nothing Then myform.EnterEditor(Me)
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is bound to TextChangedQueued, so every queued text change is
    ''' submitted to the form.
    ''' </summary>
    Private Sub TextBoxControl_Validated(sender As Object, e As EventArgs) Handles TextBoxControl.TextChangedQueued
        SubmitValue()
    End Sub
    Private Sub TextBoxControl_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' A lowercase "s" opens the lookup only when buttons exist. Enter moves focus to the next
        ' tab stop within the form, searching nested controls and wrapping around.
        If e.KeyChar = "s"c AndAlso Buttons.Count > 0 Then
            LookupForValue()
        ElseIf e.KeyChar = ControlChars.Cr Then
            Dim myform = ControlExtensions.GetParent(Of UserForm)(Me)
            If myform IsNot Nothing Then myform.SelectNextControl(Me, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' RestoreSettings replaces this list object entirely, so a reference taken before restoring
    ''' will not see the restored commands.
    ''' </summary>
    Private _urlCommands As New List(Of ColumnURLCommand)
    Public ReadOnly Property UrlCommands As List(Of ColumnURLCommand)
        Get
            Return _urlCommands
        End Get
    End Property

    Public Function SaveSettings() As XElement Implements SettingsLayerForControl.SaveSettings
        Return Nothing
    End Function

    ''' <summary>
    ''' Element names are taken in the empty namespace, and each setting is read from any matching
    ''' descendant of the XML.
    ''' </summary>
    Public Sub RestoreSettings(settingXML As XElement) Implements SettingsLayerForControl.RestoreSettings
        Dim myxns As XNamespace = ""
        Dim mynewEle = myxns.GetName("NewCommand")
        Dim myLookupCode = myxns.GetName("LookupCode")
        Dim maxlengthEle = myxns.GetName("MaxLength")
        Dim sizeEle = myxns.GetName("MaximumSize")
        Dim minimumSizeEle = myxns.GetName("Minimum")
        Dim maskEle = myxns.GetName("Mask")
        Dim myttip = myxns.GetName("SuperTip")

        Dim casingEle = myxns.GetName("CharacterCasing")
        Dim myAppe = myxns.GetName("Appearance")

        ' The fields are set directly, bypassing the setters; a non-empty value then takes
        ' precedence over MyCellinfo in the property getters.
        _newCommand = settingXML.Descendants(mynewEle).Value.Nz(String.Empty)
        _lookupCode = settingXML.Descendants(myLookupCode).Value.Nz(String.Empty)
        ' Max length is applied only when above zero, and the sizes only when present, so a
        ' missing element keeps the current value. The mask, tooltip, casing and appearance are
        ' applied even when their elements are empty.
        Dim mlen = settingXML.Descendants(maxlengthEle).Value.Nz(0).ToInteger
        If mlen > 0 Then Me.TextBoxControl.MaxLength = mlen

        Dim sizeStr = settingXML.Descendants(sizeEle).Value.Nz(String.Empty)
        If Not String.IsNullOrWhiteSpace(sizeStr) Then Me.MaximumSize = sizeStr.RestoreSizeFromString
        Dim minisizeStr = settingXML.Descendants(minimumSizeEle).Value.Nz(String.Empty)
        If Not String.IsNullOrWhiteSpace(minisizeStr) Then Me.MinimumSize = minisizeStr.RestoreSizeFromString

        Dim mymask = settingXML.Descendants(maskEle).Value.Nz(String.Empty).RestoreMaskFromString
        Me.TextBoxControl.Mask = mymask.EditMask
        Me.TextBoxControl.AllowPromptAsInput = mymask.ShowPlaceHolders

        Dim ttipstr = settingXML.Descendants(myttip).Value.Nz(String.Empty)
        Me.SuperTip = ttipstr.RestoreToolTipFromString

        _urlCommands = ColumnURLCommand.RestoreCommandsFromXML(settingXML)

        Me.TextBoxControl.CharacterCasing = settingXML.Descendants(casingEle).Value.Nz(0).ToInteger
        Me.TextBoxControl.ApplyAppearance(settingXML.Descendants(myAppe).Value.Nz(String.Empty).RestoreAppearance)
    End Sub

    Private _myCellInfo As CellInfo
    Public Property MyCellinfo As CellInfo Implements IpbsEditor.MyCellinfo
        Get
            Return _myCellInfo
        End Get
        Set(value As CellInfo)
            ' The previous cell's TemplateFormula is carried into the new cell, overwriting the
            ' new cell's own. The first assignment keeps the new cell's own.
            If value IsNot Nothing Then
                Dim myTemplateformula As String = value.TemplateFormula
                If _myCellInfo IsNot Nothing Then myTemplateformula = _myCellInfo.TemplateFormula

                _myCellInfo = value
                _myCellInfo.TemplateFormula = myTemplateformula
            Else
                _myCellInfo = Nothing
            End If

        End Set
    End Property

    ''' <summary>
    ''' Falls back to the control's ToString when no cell is attached.
    ''' </summary>
    Public Function GetValueID() As String Implements IpbsEditor.GetValueID
        If _myCellinfo Is Nothing Then Return Me.ToString
        Return _myCellinfo.Name
    End Function

    Public Property Value As String Implements IpbsEditor.Value
        Get
            ' Never returns Nothing; the setter also turns Nothing into an empty string before it
            ' reaches Text.
            Return DNz(Text, String.Empty)
        End Get
        Set(value As String)
            Text = StrUtilities.Nz(value, String.Empty)
        End Set
    End Property

    Public Function TextVisible() As Boolean Implements IpbsEditor.TextVisible
        Return True
    End Function

    Public Property Editable As Boolean Implements IpbsEditor.Editable
        Get
            Return Not TextBoxControl.ReadOnly
        End Get
        Set(value As Boolean)
            Me.TextBoxControl.ReadOnly = Not value
        End Set
    End Property

    ''' <summary>
    ''' Visibility is set first, then the text from the cell. Colors change only when the cell has a
    ''' new conditional format, otherwise the current colors stay. The validation icon is refreshed
    ''' last.
    ''' </summary>
    Friend Sub UpdateControlValue()
        Me.SetVisibilityBaseOnConditionalFormat(MyCellinfo)
        Text = MyCellinfo.Text
        If MyCellinfo.HavingNewConditionalFormat Then
            Me.BackColor = MyCellinfo.BackColor
            Me.ForeColor = MyCellinfo.ForeColor
        End If
        Me.ShowValidationIcon(MyCellinfo)
    End Sub
    Private Sub IpbsEditor_UpdateControlValue() Implements IpbsEditor.UpdateControlValue
        Me.UpdateControlValue()
    End Sub

    ''' <summary>
    ''' Must run after RestoreSettings and after MyCellinfo is set. AddEditButtons reads LookupCode
    ''' (MyCellinfo.LookupCode where no code is set) and NewCommand without a null check.
    ''' </summary>
    Public Sub SettingsAfterRestoring() Implements IpbsEditor.SettingsAfterRestoring
        AddEditButtons()
    End Sub

    ''' <summary>
    ''' Returns "..." when no description is found. The text is trimmed at the end first, so "A1  "
    ''' is looked up as "A1".
    ''' </summary>
    Public Function GetDescriptionOfTheSelectedCode() As String
        Dim retv = "..."
        Dim code As String = Text.TrimEnd
        Dim itsDic = MyCellinfo.ItemDic

        ' Without a local code the cell's ItemDic is used, for example key "A1" yielding that
        ' item's Description.
        If String.IsNullOrEmpty(_lookupCode) AndAlso itsDic IsNot Nothing Then
            If itsDic.ContainsKey(code) Then retv = itsDic(code).Description
        Else
            Dim myItemList = BuilInfoListFromURL(LookupCode)
            If TypeOf myItemList Is DataTable Then
                Dim mytb As DataTable = myItemList
                ' A DataTable needs more than two columns. A row matches on column 0 or on the
                ' row's own string form, and its description is read from column 2.
                If mytb.Columns.Count > 2 Then
                    For Each mdr As DataRow In mytb.Rows
                        If mdr(0).ToString.Equals(code) OrElse mdr.ToString.Equals(code) Then
                            retv = mdr(2).ToString
                            Exit For
                        End If
                    Next
                End If
            ElseIf LookupCode.MatchesRegExp("Period|Month") Then
                ' For period-like codes, each item's code is wrapped in a SmartPeriod and compared
                ' with the text, so the match follows SmartPeriod.Equals rather than plain string
                ' equality.
                For Each pinfo As IInfo In myItemList
                    Dim mypr As New SmartPeriod(pinfo.Code)
                    If mypr.Equals(code) Then
                        retv = pinfo.Description
                        Exit For
                    End If
                Next
            ElseIf CType(myItemList, IList).Count > 0 AndAlso TypeOf myItemList(0) Is IInfo Then
                For Each myo As IInfo In myItemList
                    If myo.Code.Equals(code) OrElse myo.ToString.Equals(code) Then
                        retv = myo.Description
                        Exit For
                    End If
                Next
            End If
        End If

        Return retv
    End Function
End Class
End Namespace
