' Provides a combo-box editor for a single form cell, plus a matching grid cell and column, that
' fill their lists from one of three sources: the cell's own Items, a lookup tag converted to a
' DataTable, or an info list found by lookup code. Unless one-column mode is on, the dropdown is
' replaced by a ValueSelector popup, and an OK result writes its ReturnID back as the value. For
' the editor, CreateCombo builds it, RestoreSettings copies XML settings into fields, and
' SettingsAfterRestoring binds the list, wires the change handler and applies the cell text. After
' that, UpdateControlValue keeps the editor in step with its CellInfo, and each selection change
' is submitted to the enclosing UserForm. The _isInitializing flag blocks submits and value writes
' while a list is being bound. The grid cell instead binds lazily on its first render and maps its
' stored value onto a matching list item.
Imports Gizmox.WebGUI.Forms
Imports velvatix.UI.Extensions
Imports System.Xml.Linq
Imports DevExpress.Utils.Win
Imports System.Drawing
Imports velvatix.Helper
Imports System.Runtime.CompilerServices
Imports velvatix.BO
Imports velvatix.Helper.TextLogger
Imports velvatix.BO.Forms


Namespace Forms

    ''' <summary>
    ''' Combo editor tied to one CellInfo; instances come only from CreateCombo.
    ''' </summary>
    Public Class velvatixCombo : Inherits ComboBox : Implements IpbsEditor

        ''' <summary>
        ''' Lower bounds that GetCustomDropDown applies, through MakeSureGreaterThan, to the
        ''' restored _width and _height of the popup.
        ''' </summary>
        Public Const PopUpWidthMin As Integer = 400
        Public Const PopUpHeightMin As Integer = 300

        ''' <summary>
        ''' Set from the OneColumnCombo setting. When True, the standard dropdown is used and item
        ''' colours and images come from _colorMember and _imageMember; otherwise the ValueSelector
        ''' popup replaces the list.
        ''' </summary>
        Private _oneColumnCombo As Boolean = False

        ''' <summary>
        ''' Created lazily by GetCustomDropDown, then disposed and set to Nothing in Popup_Closing,
        ''' so each opening after a close builds a new popup.
        ''' </summary>
        Private _popupForm As velvatix.UI.ModalDialog.ValueSelector

        ''' <summary>Connected column name</summary>
        Private _colorMember As String = String.Empty
        Private _imageMember As String = String.Empty
        Private _valueMember As String = String.Empty
        ''' <summary>
        ''' Friend fields can be written directly within the assembly, which skips the property
        ''' setters that also forward the value to the base class.
        ''' </summary>
        Friend _displayMember As String = String.Empty

        Friend _lookupCode As String = String.Empty
        ''' <summary>
        ''' Last lookup tag bound to the list; UpdateControlValue compares against it so the
        ''' DataTable is re-read only when the cell's tag changes.
        ''' </summary>
        Private _currentLookupTag As String = String.Empty

        Private _myCellInfo As CellInfo

        ''' <summary>
        ''' Restored from settings and cleared whenever LookupCode changes.
        ''' </summary>
        Private _popupLayout As String
        Private _width As Integer
        Private _height As Integer
        ''' <summary>
        ''' True while a list is being bound. During that window, Value reads return the cell text,
        ''' Value writes are ignored and SelectedValueChanged does not submit, so the interim
        ''' selection made by binding never reaches the form.
        ''' </summary>
        Private _isInitializing As Boolean = False

        ''' <summary>
        ''' Private, so instances come from CreateCombo. The name uses the mapped field, or the cell
        ''' address when that is empty; for example, a mapped field Amount gives cboAmount. The
        ''' height is copied from a velvatixButtonEdit text box.
        ''' </summary>
        Private Sub New(info As CellInfo)
            Name = $"cbo{StrUtilities.Nz(info.MappedToField, info.CellAddress)}"
            _myCellInfo = info

            Me.Height = New velvatixButtonEdit().TextBoxControl.Height

            Me.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            Me.AutoCompleteSource = AutoCompleteSource.ListItems
            Me.DropDownStyle = ComboBoxStyle.DropDownList
        End Sub


        ''' <summary>
        ''' Attached in SettingsAfterRestoring only for editable cells; hands the editor to the
        ''' enclosing UserForm's SubmitValue when there is such a form.
        ''' </summary>
        Private Sub velvatixCombo_SelectedValueChanged(sender As Object, e As EventArgs)
            If _isInitializing Then
                Exit Sub
            End If
            Dim dataEntryForm = Me.GetParent(Of UserForm)
            dataEntryForm?.SubmitValue(Me)
        End Sub

        Public Shared Function CreateCombo(info As CellInfo) As velvatixCombo
            Return New velvatixCombo(info)
        End Function

        ''' <summary>
        ''' True routes the dropdown to GetCustomDropDown; one-column mode keeps the ordinary list.
        ''' </summary>
        Protected Overrides ReadOnly Property IsCustomDropDown As Boolean
            Get
                If _oneColumnCombo Then
                    Return False
                End If
                Return True
            End Get
        End Property

        ''' <summary>
        ''' The selector is seeded with the current SelectedValue, or an empty string when there is
        ''' none. The data source is reassigned on every call, so a reused popup shows the list that
        ''' is bound now.
        ''' </summary>
        Protected Overrides Function GetCustomDropDown() As Form
            If _popupForm Is Nothing Then
                _popupForm = velvatix.UI.ModalDialog.ValueSelector.SelectForm("ComboPopup", StrUtilities.Nz(CStr(SelectedValue), String.Empty), Nothing, "")
                _popupForm.Name = "ComboPopup"
                _popupForm.Width = _width.MakeSureGreaterThan(PopUpWidthMin)
                _popupForm.Height = _height.MakeSureGreaterThan(PopUpHeightMin)
                AddHandler _popupForm.FormClosing, AddressOf Popup_Closing
            End If
            _popupForm.SetSelectDataSource(Me.DataSource)
            Return _popupForm
        End Function


        ''' <summary>
        ''' An OK result copies ReturnID into Value, which selects it in the list. The handler is
        ''' then detached and the popup released, so the next GetCustomDropDown builds a new one.
        ''' Errors are shown through AlertError rather than thrown.
        ''' </summary>
        Private Sub Popup_Closing(sender As Object, e As FormClosingEventArgs)
            Try
                If _popupForm IsNot Nothing Then
                    If _popupForm.DialogResult = DialogResult.OK Then
                        Me.Value = _popupForm.ReturnID
                    End If

                    RemoveHandler _popupForm.FormClosing, AddressOf Popup_Closing
                    _popupForm.SetSelectDataSource(Nothing)
                    _popupForm.Dispose()
                    _popupForm = Nothing
                End If
            Catch ex As Exception
                Me.AlertError(ex)
            End Try

        End Sub

        ''' <summary>Gets <see cref="System.Drawing.Color" /> for specific item</summary>
        ''' <param name="objItem">Current item</param>
        Public Overrides Function GetItemColor(objItem As Object) As Color
            ' Only in one-column mode: reads the property named by _colorMember from the item by
            ' late binding and parses it as an HTML colour such as "#FF0000" or "Red". A missing
            ' property or unparsable text falls through to the base colour without an error.
            If _oneColumnCombo Then
                If objItem IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(_colorMember) Then
                    Try
                        Dim xx = CallByName(objItem, _colorMember, CallType.Get)

                        Return ColorTranslator.FromHtml(CStr(xx))
                    Catch ex As Exception

                    End Try
                End If
            End If
            Return MyBase.GetItemColor(objItem)
        End Function

        ''' <summary>Gets <see cref="Gizmox.WebGUI.Common.Resources.ResourceHandle" /> for specific item</summary>
        ''' <param name="objItem">Current item</param>
        Public Overrides Function GetItemImage(objItem As Object) As Gizmox.WebGUI.Common.Resources.ResourceHandle
            ' Same late-bound lookup as GetItemColor, but the property value is passed as a
            ' resource name to velvatixRes.ResImg; any failure leaves the base image.
            If _oneColumnCombo AndAlso objItem IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(_imageMember) Then
                Try
                    Dim xx = CallByName(objItem, _imageMember, CallType.Get)
                    Return velvatixRes.ResImg(CStr(xx), False, Nothing)
                Catch ex As Exception

                End Try
            End If
            Return MyBase.GetItemImage(objItem)
        End Function

        ''' <summary>
        ''' While no member is stored, the getter uses the cell's ValueMember parameter with "Code"
        ''' as the fallback given to Nz. The setter treats Nothing as empty and forwards to the base
        ''' only when the value changes.
        ''' </summary>
        Public Property ValueMember As String
            Get
                If String.IsNullOrEmpty(_valueMember) Then
                    Return StrUtilities.Nz(Me.MyCellinfo.GetParamValue("ValueMember"), "Code")
                End If
                Return _valueMember
            End Get
            Set(value As String)
                value = StrUtilities.Nz(value, String.Empty)
                If _valueMember = value Then
                    Exit Property
                End If
                _valueMember = value
                MyBase.ValueMember = value
            End Set
        End Property

        ''' <summary>
        ''' Mirrors ValueMember, using the DisplayMember parameter with "Description" as the
        ''' fallback.
        ''' </summary>
        Public Property DisplayMember As String
            Get
                If String.IsNullOrEmpty(_displayMember) Then
                    Return StrUtilities.Nz(Me.MyCellinfo.GetParamValue("DisplayMember"), "Description")
                End If
                Return _displayMember
            End Get
            Set(value As String)
                value = StrUtilities.Nz(value, String.Empty)
                If _displayMember = value Then
                    Exit Property
                End If
                _displayMember = value
                MyBase.DisplayMember = value
            End Set
        End Property

        ''' <summary>
        ''' A code set on the editor wins; when it is empty, the cell's LookupCode is returned.
        ''' Setting a different code also clears _popupLayout.
        ''' </summary>
        Public Property LookupCode As String
            Get
                If Not String.IsNullOrEmpty(_lookupCode) Then
                    Return _lookupCode
                End If
                Return MyCellinfo.LookupCode
            End Get

            Set(value As String)
                value = StrUtilities.Nz(value, String.Empty)
                If _lookupCode = value Then
                    Exit Property
                End If

                _lookupCode = value
                _popupLayout = String.Empty
            End Set
        End Property


        ''' <summary>
        ''' On focus, the enclosing UserForm, if there is one, is told which editor is active
        ''' through EnterEditor.
        ''' </summary>
        Private Sub velvatixCombo_Enter(sender As Object, e As EventArgs) Handles Me.Enter
            Dim DataEntryForm = Me.GetParent(Of UserForm)()
            DataEntryForm?.EnterEditor(Me)
        End Sub

        ''' <summary>The columns of a lookup table by name, with their positions.</summary>
        Friend Shared Function MyColumnHeaders(dt As DataTable) As Dictionary(Of String, Integer)
            ' Callers take Keys(0) and Keys(1) from this map as the default value and display
            ' columns. DataTable column names are unique, so Add never meets a duplicate key.
            Dim dic As New Dictionary(Of String, Integer)
            For Each col As DataColumn In dt.Columns
                dic.Add(col.ColumnName, col.Ordinal)
            Next
            Return dic
        End Function

        Friend Shared Sub TrimColumn(dt As DataTable, columnName As String) 'trim subject code,name' of not, combo box can not match with values
            Dim dr As DataRow

            ' Each row's value in the column goes through DNz with an empty default and is trimmed
            ' at the end; for example, "A01   " becomes "A01". A column name not in the table
            ' makes the row indexer throw.
            For Each dr In dt.Rows
                dr(columnName) = StrUtilities.DNz(dr(columnName), String.Empty).TrimEnd()
            Next
        End Sub

        ''' <summary>
        ''' Converts a lookup tag into a query description with Tag2QD, then into a DataTable with
        ''' QD2Datatable; both the editor and the grid cell fill their lists through this.
        ''' </summary>
        Friend Shared Function ReadDataTableFrom_XLB_EB_Tag(XLB_Comment As String) As DataTable
            Dim qd As BO.SQLBuilder.QD = BO.FlexelReporter.Tag2QD(XLB_Comment)
            Dim dt As DataTable = BO.FlexelReporter.QD2Datatable(qd)

            Return dt
        End Function

        ''' <summary>
        ''' Same tag-to-table path, with the table then mapped to a list of SimpleInfo.
        ''' </summary>
        Private Shared Function ReadInfoListFrom_XLB_EB_Tag(XLB_Comment As String) As List(Of BO.SimpleInfo)
            Dim qd As BO.SQLBuilder.QD = BO.FlexelReporter.Tag2QD(XLB_Comment)
            Dim dt As DataTable = BO.FlexelReporter.QD2Datatable(qd)

            Return BO.SimpleInfoLists.ReadInfoListFromDataTable(dt)
        End Function

        ''' <summary>
        ''' Hold a reference to related CellInfo
        ''' </summary>
        ''' <returns></returns>
        Public Property MyCellinfo As CellInfo Implements IpbsEditor.MyCellinfo
            Get
                Return _myCellInfo
            End Get
            Set(value As CellInfo)
                ' The TemplateFormula of the previous cell info is carried over to the new one. If
                ' there was no previous info, the new one keeps its own. Assigning Nothing drops
                ' the info without copying anything.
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

#Region "Interface IpbsEditor"

        ''' <summary>
        ''' Identifies the editor by its CellInfo name, or by ToString when no cell is attached.
        ''' </summary>
        Public Function GetValueID() As String Implements velvatix.UI.Forms.IpbsEditor.GetValueID
            If _myCellInfo Is Nothing Then
                Return ToString()
            Else
                Return _myCellInfo.Name
            End If
        End Function

        ''' <summary>
        ''' Maps directly onto Enabled, which SettingsAfterRestoring also sets to False for
        ''' read-only or locked cells.
        ''' </summary>
        Public Property Editable As Boolean Implements velvatix.UI.Forms.IpbsEditor.Editable
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property

        ''' <summary>
        ''' Returns Nothing; settings are only read, in RestoreSettings.
        ''' </summary>
        Public Function SaveSettings() As System.Xml.Linq.XElement Implements velvatix.UI.Forms.IpbsEditor.SaveSettings
            Return Nothing
        End Function

        Public Sub RestoreSettings(settingXML As System.Xml.Linq.XElement) Implements velvatix.UI.Forms.IpbsEditor.RestoreSettings
            ' Names are in no namespace and are searched anywhere below settingXML.
            ' Descendants(...).Value gives the first matching element's text, or Nothing when
            ' there is none, which lets Nz supply the fallback.
            Dim XNS As XNamespace = XNamespace.Get("")

            Dim appearanceName As XName = XNS.GetName("Appearance")

            Dim _widthName As XName = XNS.GetName("_width")
            Dim _heightName As XName = XNS.GetName("_height")

            Dim _popupLayoutName As XName = XNS.GetName("_popupLayout")

            Dim displayMemberName As XName = XNS.GetName("DisplayMember")
            Dim valueMemberName As XName = XNS.GetName("ValueMember")
            Dim lookupCodeName As XName = XNS.GetName("LookupCode")
            Dim oneColumnComboName As XName = XNS.GetName("OneColumnCombo")
            Dim colorMemberName As XName = XNS.GetName("ColorMember")
            Dim imageMemberName As XName = XNS.GetName("ImageMember")

            Dim ss As String = StrUtilities.Nz(settingXML.Descendants(appearanceName).Value, String.Empty)
            If Not String.IsNullOrEmpty(ss) Then
                Me.ApplyAppearance(ss.RestoreAppearance)
            End If

            ' Missing sizes become 0; GetCustomDropDown then applies the popup minimums.
            _width = StrUtilities.Nz(settingXML.Descendants(_widthName).Value, 0).ToInteger
            _height = StrUtilities.Nz(settingXML.Descendants(_heightName).Value, 0).ToInteger
            _popupLayout = StrUtilities.Nz(settingXML.Descendants(_popupLayoutName).Value, String.Empty)

            ' Absent member, lookup code, colour and image elements keep the current field values
            ' instead of clearing them.
            _displayMember = StrUtilities.Nz(settingXML.Descendants(displayMemberName).Value, _displayMember)
            _valueMember = StrUtilities.Nz(settingXML.Descendants(valueMemberName).Value, _valueMember)
            _lookupCode = StrUtilities.Nz(settingXML.Descendants(lookupCodeName).Value, _lookupCode)

            ' The current flag is the fallback, and the result is converted through ToBoolean.
            _oneColumnCombo = StrUtilities.Nz(settingXML.Descendants(oneColumnComboName).Value, _oneColumnCombo).ToBoolean
            _colorMember = StrUtilities.Nz(settingXML.Descendants(colorMemberName).Value, _colorMember)
            _imageMember = StrUtilities.Nz(settingXML.Descendants(imageMemberName).Value, _imageMember)
        End Sub

        Public Function TextVisible() As Boolean Implements velvatix.UI.Forms.IpbsEditor.TextVisible
            Return True
        End Function

        ''' <summary>
        ''' Shadows the base Value so the form reads and writes the selected key as a string.
        ''' </summary>
        Public Shadows Property Value As String Implements velvatix.UI.Forms.IpbsEditor.Value
            Get
                If _isInitializing Then
                    Return Me.MyCellinfo.Text
                End If
                ' An absent selection reads as an empty string.
                Return StrUtilities.DNz(Me.SelectedValue, String.Empty)
            End Get
            Set(value As String)
                If _isInitializing Then
                    Exit Property
                End If
                Me.SelectedValue = StrUtilities.Nz(value, String.Empty)
            End Set
        End Property

        ''' <summary>
        ''' Reapplies conditional visibility and reloads the list only when the cell's tag is
        ''' non-empty and differs from the last bound tag. It then sets the value, the colour and
        ''' the validation icon from the cell. An empty tag leaves the existing list in place.
        ''' </summary>
        Sub UpdateControlValue() Implements velvatix.UI.Forms.IpbsEditor.UpdateControlValue
            Me.SetVisibilityBaseOnConditionalFormat(MyCellinfo)
            If Not String.IsNullOrEmpty(Me.MyCellinfo.CurrentLookupTag) AndAlso Me.MyCellinfo.CurrentLookupTag <> _currentLookupTag Then
                _currentLookupTag = Me.MyCellinfo.CurrentLookupTag
                Dim dt As DataTable = velvatixCombo.ReadDataTableFrom_XLB_EB_Tag(Me.MyCellinfo.CurrentLookupTag)
                velvatixCombo.TrimColumn(dt, Me.ValueMember)
                ' Binding selects the list's first item; the flag keeps that from being submitted
                ' to the form in place of the cell's value.
                _isInitializing = True
                Me.DataSource = dt
                _isInitializing = False
            End If
            ' The value is assigned after any reload above, so it is matched against the list
            ' that is now bound.
            Me.Value = Me.MyCellinfo.Text

            If Me.MyCellinfo.HavingNewConditionalFormat Then
                Me.ForeColor = Me.MyCellinfo.ForeColor
            End If
            Me.ShowValidationIcon(Me.MyCellinfo)
        End Sub

        ''' <summary>
        ''' Invoked after restoring info.
        ''' </summary>
        Public Sub SettingsAfterRestoring() Implements velvatix.UI.Forms.IpbsEditor.SettingsAfterRestoring
            ' The flag covers all binding below and is cleared in Finally before the cell text is
            ' applied, so that last Value assignment is not ignored.
            _isInitializing = True
            Try
                ' Source precedence is: the cell's Items when no own lookup code is set, then the
                ' cell's lookup tag, then the own lookup code resolved to an info list. With none
                ' of these, the list stays unbound.
                If String.IsNullOrEmpty(_lookupCode) AndAlso MyCellinfo.Items IsNot Nothing Then
                    Me.DataSource = MyCellinfo.Items
                    TextLogger.Debug("Assign list of items to lookup datasource")
                    ' Assigning each property its own getter result forwards the parameter or
                    ' default name to the base, provided no member was stored before.
                    Me.DisplayMember = DisplayMember
                    Me.ValueMember = ValueMember
                ElseIf Not String.IsNullOrEmpty(Me.MyCellinfo.CurrentLookupTag) Then
                    _currentLookupTag = Me.MyCellinfo.CurrentLookupTag
                    Dim dt As DataTable = velvatixCombo.ReadDataTableFrom_XLB_EB_Tag(Me.MyCellinfo.CurrentLookupTag)
                    Me.DataSource = dt
                    Dim ColumnInfo As Dictionary(Of String, Integer) = MyColumnHeaders(dt)
                    TextLogger.Debug("Assign datatable to lookup datasource")
                    ' With two or more columns, the second becomes the default display column and
                    ' the first the value column; columns Code, Name, Group give display Name and
                    ' value Code. A single column serves as both, cell parameters override either
                    ' choice, and a table with no columns makes Keys(0) throw.
                    If ColumnInfo.Count > 1 Then
                        Me.DisplayMember = StrUtilities.Nz(MyCellinfo.GetParamValue("DisplayMember"), ColumnInfo.Keys(1))
                    Else
                        Me.DisplayMember = StrUtilities.Nz(MyCellinfo.GetParamValue("DisplayMember"), ColumnInfo.Keys(0))
                    End If

                    Me.ValueMember = StrUtilities.Nz(MyCellinfo.GetParamValue("ValueMember"), ColumnInfo.Keys(0))
                    ' Trimming follows the ValueMember choice so the trimmed keys are what the
                    ' Value assignment in Finally is matched against.
                    velvatixCombo.TrimColumn(dt, Me.ValueMember)
                ElseIf Not String.IsNullOrEmpty(_lookupCode) Then
                    Dim sources = LinkSources.DetectInfoListBySourceCode(Me.LookupCode)
                    Me.DataSource = sources
                    TextLogger.Debug("Assign info list '{0}' to lookup datasource", Me.LookupCode)
                    Me.DisplayMember = DisplayMember
                    Me.ValueMember = ValueMember
                End If
                ' Applied whichever source was bound, including none.
                Me.ColorMember = _colorMember
                Me.ImageMember = _imageMember

            Catch ex As Exception
                ' Rethrows with the original stack, after Finally has run.
                Throw
            Finally
                ' Read-only or locked cells get a disabled combo and no change handler, so they
                ' never submit. Editable cells get the handler only now, after binding, so binding
                ' itself cannot trigger a submit.
                If MyCellinfo.IsReadonly OrElse MyCellinfo.Locked Then
                    Me.Enabled = False
                Else
                    AddHandler Me.SelectedValueChanged, AddressOf velvatixCombo_SelectedValueChanged
                End If

                _isInitializing = False
                Value = MyCellinfo.Text
            End Try
        End Sub

#End Region

        ''' <summary>
        ''' Only a lowercase s opens the dropdown from the keyboard.
        ''' </summary>
        Private Sub velvatixCombo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
            If e.KeyChar = "s"c Then
                Me.DroppedDown = True
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Grid-cell counterpart of velvatixCombo. It reads its CellInfo from the owning column and
    ''' binds its list on the first render rather than through settings.
    ''' </summary>
    Public Class velvatixComboCell : Inherits DataGridViewComboBoxCell

        Private _popupForm As velvatix.UI.ModalDialog.ValueSelector = Nothing

        Private _valueMember As String = String.Empty
        Friend _displayMember As String = String.Empty
        Friend _lookupCode As String = String.Empty

        Private _oneColumnCombo As Boolean = False

        ''' <summary>
        ''' Set by InitilizeComboBox in Finally, even when binding fails, so binding runs at most
        ''' once per cell instance.
        ''' </summary>
        Private _isInitialized As Boolean = False

        Sub New()
            FlatStyle = FlatStyle.Flat
        End Sub

        Protected Overrides Sub RenderCellValue(objContext As Gizmox.WebGUI.Common.Interfaces.IContext, objWriter As Gizmox.WebGUI.Common.Interfaces.IAttributeWriter, objFormatedValue As Object)
            ' On the first render, the stored value is cleared, the list is bound, and the old
            ' value is compared with each item's ToString. The first match becomes the Value; when
            ' a display member is set, that item's late-bound display property replaces the
            ' formatted text for this render. With no match, the value stays Nothing.
            If Not _isInitialized Then
                Dim _value As Object = Me.Value
                Me.Value = Nothing
                Me.InitilizeComboBox()
                If Not String.IsNullOrEmpty(StrUtilities.DNz(_value, String.Empty)) Then
                    For Each item In Me.Items
                        If item.ToString = _value.ToString Then
                            Me.Value = item
                            If String.IsNullOrWhiteSpace(Me.DisplayMember) Then
                                Exit For
                            End If
                            Try
                                objFormatedValue = CallByName(item, Me.DisplayMember, CallType.Get)
                            Catch ex As Exception

                            End Try
                            Exit For
                        End If
                    Next
                End If
            End If
            MyBase.RenderCellValue(objContext, objWriter, objFormatedValue)
        End Sub

        ''' <summary>
        ''' Same fallback rules as the editor's ValueMember, but the parameters come from the
        ''' column's sample CellInfo.
        ''' </summary>
        Public Property ValueMember As String
            Get
                If String.IsNullOrEmpty(_valueMember) Then
                    Return StrUtilities.Nz(MyCellInfo.GetParamValue("ValueMember"), "Code")
                End If
                Return _valueMember
            End Get
            Set(value As String)
                value = StrUtilities.Nz(value, String.Empty)
                If _valueMember = value Then
                    Exit Property
                End If
                _valueMember = value
                MyBase.ValueMember = value
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                If String.IsNullOrEmpty(_displayMember) Then
                    Return StrUtilities.Nz(MyCellInfo.GetParamValue("DisplayMember"), "Description")
                End If
                Return _displayMember
            End Get
            Set(value As String)
                value = StrUtilities.Nz(value, String.Empty)
                If _displayMember = value Then
                    Exit Property
                End If
                _displayMember = value
                MyBase.DisplayMember = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the editor's LookupCode, changing this clears nothing else.
        ''' </summary>
        Public Property LookupCode As String
            Get
                If Not String.IsNullOrEmpty(_lookupCode) Then
                    Return _lookupCode
                End If
                Return Me.MyCellInfo.LookupCode
            End Get
            Set(value As String)
                value = StrUtilities.Nz(value, String.Empty)
                If _lookupCode = value Then
                    Exit Property
                End If

                _lookupCode = value
            End Set
        End Property

        ''' <summary>
        ''' Resolved again on each call: the SampleCellInfo of the ColumnInfo held in the owning
        ''' column's Tag, otherwise the result of CellInfo.GetCellInfo(1, 1, 1, True). This way a
        ''' cell outside a configured column still has parameters and lookup data to read.
        ''' </summary>
        Private Function MyCellInfo() As CellInfo
            If Me.OwningColumn IsNot Nothing Then
                Dim colInfo As ColumnInfo = TryCast(Me.OwningColumn.Tag, ColumnInfo)
                If colInfo IsNot Nothing Then
                    Return colInfo.SampleCellInfo
                End If
            End If
            Return CellInfo.GetCellInfo(1, 1, 1, True)
        End Function

        Protected Overrides ReadOnly Property IsCustomDropDown As Boolean
            Get
                ' Nothing in this class sets _oneColumnCombo, so the cell uses the custom popup.
                If _oneColumnCombo Then
                    Return False
                End If
                Return True
            End Get
        End Property

        Protected Overrides Function GetCustomDropDown() As Form
            If _popupForm Is Nothing Then
                ' Like the editor's popup, but seeded with ValueText and with no size applied.
                _popupForm = velvatix.UI.ModalDialog.ValueSelector.SelectForm("ComboPopup", Me.ValueText.ToString, Nothing, "")
                _popupForm.Name = "ComboPopup"
                AddHandler _popupForm.FormClosing, AddressOf Popup_Closing

            End If
            _popupForm.SetSelectDataSource(Me.DataSource)
            Return _popupForm
        End Function

        ''' <summary>
        ''' Raises the grid's cell click for this cell, passing Nothing as the event data.
        ''' </summary>
        Friend Sub RaiseClick()
            Me.RaiseCellClick(Nothing)
        End Sub

        Private Sub Popup_Closing(sender As Object, e As FormClosingEventArgs)
            Try
                If _popupForm IsNot Nothing Then
                    If _popupForm.DialogResult = DialogResult.OK Then
                        Me.Value = _popupForm.ReturnID
                    End If

                    RemoveHandler _popupForm.FormClosing, AddressOf Popup_Closing
                    _popupForm.SetSelectDataSource(Nothing)
                    _popupForm.Dispose()
                    _popupForm = Nothing
                End If
            Catch ex As Exception
                ' Errors are sent to the enclosing UIPart's SendMsg when the grid has one.
                Me.DataGridView.GetParent(Of velvatix.UI.UIPart)()?.SendMsg(ex)
            End Try

        End Sub

        ''' <summary>
        ''' Uses the same three-source order as SettingsAfterRestoring, but each branch exits once
        ''' bound, and a read-only or locked cell is made ReadOnly rather than disabled. The lookup
        ''' tag is not stored here; a later call is kept out by _isInitialized.
        ''' </summary>
        Private Sub InitilizeComboBox()
            Try
                If String.IsNullOrEmpty(_lookupCode) AndAlso MyCellInfo.Items IsNot Nothing Then
                    Me.DataSource = MyCellInfo.Items
                    TextLogger.Debug("Assign list of items to lookup datasource")
                    Me.DisplayMember = DisplayMember
                    Me.ValueMember = ValueMember
                    Exit Sub
                End If
                If Not String.IsNullOrEmpty(MyCellInfo.CurrentLookupTag) Then
                    Dim dt As DataTable = velvatixCombo.ReadDataTableFrom_XLB_EB_Tag(MyCellInfo.CurrentLookupTag)
                    Me.DataSource = dt
                    Dim ColumnInfo As Dictionary(Of String, Integer) = velvatixCombo.MyColumnHeaders(dt)

                    TextLogger.Debug("Assign datatable to lookup datasource")
                    If ColumnInfo.Count > 1 Then
                        Me.DisplayMember = StrUtilities.Nz(MyCellInfo.GetParamValue("DisplayMember"), ColumnInfo.Keys(1))
                    Else
                        Me.DisplayMember = StrUtilities.Nz(MyCellInfo.GetParamValue("DisplayMember"), ColumnInfo.Keys(0))
                    End If

                    Me.ValueMember = StrUtilities.Nz(MyCellInfo.GetParamValue("ValueMember"), ColumnInfo.Keys(0))
                    velvatixCombo.TrimColumn(dt, Me.ValueMember)
                    Exit Sub
                End If
                If Not String.IsNullOrEmpty(_lookupCode) Then
                    Dim sources = LinkSources.DetectInfoListBySourceCode(Me.LookupCode)
                    Me.DataSource = sources
                    TextLogger.Debug("Assign info list '{0}' to lookup datasource", Me.LookupCode)
                    Me.DisplayMember = DisplayMember
                    Me.ValueMember = ValueMember
                End If
            Catch ex As Exception
                Throw
            Finally
                If MyCellInfo.IsReadonly OrElse MyCellInfo.Locked Then
                    Me.ReadOnly = True
                End If
                _isInitialized = True
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' The velvatixComboCell template gives new cells of this column the lazy binding above.
    ''' Sorting is turned off, and the width starts at 100.
    ''' </summary>
    Public Class velvatixComboColumn : Inherits DataGridViewComboBoxColumn
        Public Sub New()
            CellTemplate = New velvatixComboCell
            AutoComplete = False
            AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            DataPropertyName = String.Empty
            DefaultCellStyle = New DataGridViewCellStyle()
            DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)

            DisplayStyle = DataGridViewComboBoxDisplayStyle.DropDownButton
            FlatStyle = FlatStyle.Standard
            Resizable = DataGridViewTriState.True
            SortMode = DataGridViewColumnSortMode.NotSortable
            Width = 100
        End Sub
    End Class

    ''' <summary>
    ''' Layout item whose hosted control is read back as a velvatixCombo through GetEditor.
    ''' </summary>
    Public Class velvatixComboLayoutItem : Inherits UI.Layout.LayoutControlItem

        Public Function GetEditor() As velvatixCombo
            ' Returns Nothing when the hosted control is not a velvatixCombo.
            Return TryCast(Control, velvatixCombo)
        End Function
    End Class
End Namespace
