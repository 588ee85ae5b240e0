' Stand-in for Visual WebGUI (Gizmox.WebGUI): the leaf controls of Gizmox.WebGUI.Forms. Each
' wraps one native Windows Forms control (a label, a button, a text box, ...) and hands its
' members on to it, with the Gizmox types (enumerations, resource handles) converted.
Imports SWF = System.Windows.Forms
Imports System.Text.RegularExpressions
Imports Gizmox.WebGUI.Common.Resources

Namespace Gizmox.WebGUI.Forms

    ''' <summary>What the leaf controls share: a native control underneath, and sizing to it.</summary>
    Public MustInherit Class LeafControl
        Inherits Control
        Implements ISupportInitialize

        Protected Sub New(objNative As SWF.Control)
            SetNative(objNative, True)
        End Sub

        ''' <summary>The designer's BeginInit and EndInit, handed to the native control where it takes them.</summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Dim objInit = TryCast(Native, ISupportInitialize)
            If objInit IsNot Nothing Then objInit.BeginInit()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Dim objInit = TryCast(Native, ISupportInitialize)
            If objInit IsNot Nothing Then objInit.EndInit()
        End Sub

        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            Return Native.GetPreferredSize(proposedSize)
        End Function

        Public Overrides Property AutoSize As Boolean
            Get
                Return MyBase.AutoSize
            End Get
            Set(value As Boolean)
                MyBase.AutoSize = value
                If value Then Size = GetPreferredSize(Size.Empty)
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If AutoSize Then Size = GetPreferredSize(Size.Empty)
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            If AutoSize Then Size = GetPreferredSize(Size.Empty)
        End Sub
    End Class

    Public Class Label
        Inherits LeafControl
        Private mobjImage As ResourceHandle

        Public Sub New()
            Me.New(New SWF.Label())
        End Sub

        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub

        Friend Sub New(objNative As SWF.Label)
            MyBase.New(objNative)
        End Sub

        Private ReadOnly Property NativeLabel As SWF.Label
            Get
                Return DirectCast(Native, SWF.Label)
            End Get
        End Property

        Public Overridable Property TextAlign As ContentAlignment
            Get
                Return NativeLabel.TextAlign
            End Get
            Set(value As ContentAlignment)
                NativeLabel.TextAlign = value
            End Set
        End Property

        Public Property Image As ResourceHandle
            Get
                Return mobjImage
            End Get
            Set(value As ResourceHandle)
                mobjImage = value
                NativeLabel.Image = If(value Is Nothing, Nothing, value.ToImage())
            End Set
        End Property

        Public Property ImageAlign As ContentAlignment
            Get
                Return NativeLabel.ImageAlign
            End Get
            Set(value As ContentAlignment)
                NativeLabel.ImageAlign = value
            End Set
        End Property

        Public Property UseMnemonic As Boolean
            Get
                Return NativeLabel.UseMnemonic
            End Get
            Set(value As Boolean)
                NativeLabel.UseMnemonic = value
            End Set
        End Property

        Public Property AutoEllipsis As Boolean
            Get
                Return NativeLabel.AutoEllipsis
            End Get
            Set(value As Boolean)
                NativeLabel.AutoEllipsis = value
            End Set
        End Property
    End Class

    Public Class LinkLabel
        Inherits Label

        Public Event LinkClicked As LinkLabelLinkClickedEventHandler

        Public Sub New()
            MyBase.New(New SWF.LinkLabel())
            AddHandler NativeLink.LinkClicked, Sub(s, e) OnLinkClicked(New LinkLabelLinkClickedEventArgs(CType(e.Button, MouseButtons)))
        End Sub

        Private ReadOnly Property NativeLink As SWF.LinkLabel
            Get
                Return DirectCast(Native, SWF.LinkLabel)
            End Get
        End Property

        Protected Overridable Sub OnLinkClicked(e As LinkLabelLinkClickedEventArgs)
            If Not String.IsNullOrEmpty(Url) Then Link.Open(Url)
            RaiseEvent LinkClicked(Me, e)
        End Sub

        Public Property LinkColor As Color
            Get
                Return NativeLink.LinkColor
            End Get
            Set(value As Color)
                NativeLink.LinkColor = value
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

        Public Property ActiveLinkColor As Color
            Get
                Return NativeLink.ActiveLinkColor
            End Get
            Set(value As Color)
                NativeLink.ActiveLinkColor = value
            End Set
        End Property

        ''' <summary>Whether the browser follows the link itself (Visual WebGUI).</summary>
        Public Property ClientMode As Boolean
        ''' <summary>The address the link opens when clicked (Visual WebGUI).</summary>
        Public Property Url As String
    End Class

    Public Class FlatButtonAppearance
        Private ReadOnly mobjNative As SWF.FlatButtonAppearance
        Private mblnTransparentBorder As Boolean

        Friend Sub New(objNative As SWF.FlatButtonAppearance)
            mobjNative = objNative
        End Sub

        ''' <summary>The browser draws a see-through border (Visual WebGUI); the desktop button, which refuses one, keeps its own.</summary>
        Public Property BorderColor As Color
            Get
                Return If(mblnTransparentBorder, Color.Transparent, mobjNative.BorderColor)
            End Get
            Set(value As Color)
                mblnTransparentBorder = (value.A < 255)
                If Not mblnTransparentBorder Then mobjNative.BorderColor = value
            End Set
        End Property

        Public Property BorderSize As Integer
            Get
                Return mobjNative.BorderSize
            End Get
            Set(value As Integer)
                mobjNative.BorderSize = value
            End Set
        End Property
    End Class

    Public MustInherit Class ButtonBase
        Inherits LeafControl
        Private mobjImage As ResourceHandle

        Protected Sub New(objNative As SWF.ButtonBase)
            MyBase.New(objNative)
        End Sub

        Private ReadOnly Property NativeButtonBase As SWF.ButtonBase
            Get
                Return DirectCast(Native, SWF.ButtonBase)
            End Get
        End Property

        Public Property Image As ResourceHandle
            Get
                Return mobjImage
            End Get
            Set(value As ResourceHandle)
                mobjImage = value
                NativeButtonBase.Image = If(value Is Nothing, Nothing, value.ToImage())
            End Set
        End Property

        Public Property ImageAlign As ContentAlignment
            Get
                Return NativeButtonBase.ImageAlign
            End Get
            Set(value As ContentAlignment)
                NativeButtonBase.ImageAlign = value
            End Set
        End Property

        Public Overridable Property TextAlign As ContentAlignment
            Get
                Return NativeButtonBase.TextAlign
            End Get
            Set(value As ContentAlignment)
                NativeButtonBase.TextAlign = value
            End Set
        End Property

        Public Property TextImageRelation As TextImageRelation
            Get
                Return CType(NativeButtonBase.TextImageRelation, TextImageRelation)
            End Get
            Set(value As TextImageRelation)
                NativeButtonBase.TextImageRelation = CType(value, SWF.TextImageRelation)
            End Set
        End Property

        Public Property FlatStyle As FlatStyle
            Get
                Return CType(NativeButtonBase.FlatStyle, FlatStyle)
            End Get
            Set(value As FlatStyle)
                NativeButtonBase.FlatStyle = CType(value, SWF.FlatStyle)
            End Set
        End Property

        Public ReadOnly Property FlatAppearance As FlatButtonAppearance
            Get
                Return New FlatButtonAppearance(NativeButtonBase.FlatAppearance)
            End Get
        End Property

        Public Property UseVisualStyleBackColor As Boolean
            Get
                Return NativeButtonBase.UseVisualStyleBackColor
            End Get
            Set(value As Boolean)
                NativeButtonBase.UseVisualStyleBackColor = value
            End Set
        End Property

        Public Property AutoEllipsis As Boolean
            Get
                Return NativeButtonBase.AutoEllipsis
            End Get
            Set(value As Boolean)
                NativeButtonBase.AutoEllipsis = value
            End Set
        End Property
    End Class

    Public Class Button
        Inherits ButtonBase

        Public Sub New()
            MyBase.New(New SWF.Button())
        End Sub

        Friend ReadOnly Property NativeButton As SWF.Button
            Get
                Return DirectCast(Native, SWF.Button)
            End Get
        End Property

        Public Property DialogResult As DialogResult
            Get
                Return CType(NativeButton.DialogResult, DialogResult)
            End Get
            Set(value As DialogResult)
                NativeButton.DialogResult = CType(value, SWF.DialogResult)
            End Set
        End Property

        ''' <summary>A menu dropped below the button when it is clicked (Visual WebGUI).</summary>
        Public Property DropDownMenu As ContextMenu

        ''' <summary>Raises Click straight away (the native one raises nothing for a button never shown).</summary>
        Public Sub PerformClick()
            If Enabled Then OnClick(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If DropDownMenu IsNot Nothing Then DropDownMenu.Show(Me, New Point(0, Height))
        End Sub

    End Class

    Public Class CheckBox
        Inherits ButtonBase

        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler

        Public Sub New()
            MyBase.New(New SWF.CheckBox())
            AddHandler NativeCheckBox.CheckedChanged, Sub(s, e) OnCheckedChanged(e)
            AddHandler NativeCheckBox.CheckStateChanged, Sub(s, e) OnCheckStateChanged(e)
        End Sub

        Private ReadOnly Property NativeCheckBox As SWF.CheckBox
            Get
                Return DirectCast(Native, SWF.CheckBox)
            End Get
        End Property

        Protected Overridable Sub OnCheckedChanged(e As EventArgs)
            RaiseEvent CheckedChanged(Me, e)
        End Sub

        Protected Overridable Sub OnCheckStateChanged(e As EventArgs)
            RaiseEvent CheckStateChanged(Me, e)
        End Sub

        Public Property Checked As Boolean
            Get
                Return NativeCheckBox.Checked
            End Get
            Set(value As Boolean)
                NativeCheckBox.Checked = value
            End Set
        End Property

        Public Property CheckState As CheckState
            Get
                Return CType(NativeCheckBox.CheckState, CheckState)
            End Get
            Set(value As CheckState)
                NativeCheckBox.CheckState = CType(value, SWF.CheckState)
            End Set
        End Property

        Public Property ThreeState As Boolean
            Get
                Return NativeCheckBox.ThreeState
            End Get
            Set(value As Boolean)
                NativeCheckBox.ThreeState = value
            End Set
        End Property

        Public Property CheckAlign As ContentAlignment
            Get
                Return NativeCheckBox.CheckAlign
            End Get
            Set(value As ContentAlignment)
                NativeCheckBox.CheckAlign = value
            End Set
        End Property
    End Class

    ''' <summary>A radio button; checking one unchecks the radio buttons beside it.</summary>
    Public Class RadioButton
        Inherits ButtonBase

        Public Event CheckedChanged As EventHandler

        Public Sub New()
            MyBase.New(New SWF.RadioButton())
            AddHandler NativeRadio.CheckedChanged, Sub(s, e) OnCheckedChanged(e)
        End Sub

        Private ReadOnly Property NativeRadio As SWF.RadioButton
            Get
                Return DirectCast(Native, SWF.RadioButton)
            End Get
        End Property

        Protected Overridable Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso Parent IsNot Nothing Then
                For Each objSibling In Parent.Controls.OfType(Of RadioButton)()
                    If objSibling IsNot Me Then objSibling.Checked = False
                Next
            End If
            RaiseEvent CheckedChanged(Me, e)
        End Sub

        Public Property Checked As Boolean
            Get
                Return NativeRadio.Checked
            End Get
            Set(value As Boolean)
                NativeRadio.Checked = value
            End Set
        End Property

        Public Property CheckAlign As ContentAlignment
            Get
                Return NativeRadio.CheckAlign
            End Get
            Set(value As ContentAlignment)
                NativeRadio.CheckAlign = value
            End Set
        End Property
    End Class

    Public MustInherit Class TextBoxBase
        Inherits LeafControl

        Protected Sub New(objNative As SWF.TextBoxBase)
            MyBase.New(objNative)
        End Sub

        Private ReadOnly Property NativeText As SWF.TextBoxBase
            Get
                Return DirectCast(Native, SWF.TextBoxBase)
            End Get
        End Property

        Public Overridable Property MaxLength As Integer
            Get
                Return NativeText.MaxLength
            End Get
            Set(value As Integer)
                NativeText.MaxLength = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return NativeText.ReadOnly
            End Get
            Set(value As Boolean)
                NativeText.ReadOnly = value
            End Set
        End Property

        Public Property WordWrap As Boolean
            Get
                Return NativeText.WordWrap
            End Get
            Set(value As Boolean)
                NativeText.WordWrap = value
            End Set
        End Property

        Public Overridable Property Multiline As Boolean
            Get
                Return NativeText.Multiline
            End Get
            Set(value As Boolean)
                NativeText.Multiline = value
            End Set
        End Property

        Public Property AcceptsTab As Boolean
            Get
                Return NativeText.AcceptsTab
            End Get
            Set(value As Boolean)
                NativeText.AcceptsTab = value
            End Set
        End Property

        Public Property SelectedText As String
            Get
                Return NativeText.SelectedText
            End Get
            Set(value As String)
                NativeText.SelectedText = value
            End Set
        End Property

        Public Property SelectionStart As Integer
            Get
                Return NativeText.SelectionStart
            End Get
            Set(value As Integer)
                NativeText.SelectionStart = value
            End Set
        End Property

        Public Property SelectionLength As Integer
            Get
                Return NativeText.SelectionLength
            End Get
            Set(value As Integer)
                NativeText.SelectionLength = value
            End Set
        End Property

        Public Sub Clear()
            NativeText.Clear()
        End Sub

        Public Sub SelectAll()
            NativeText.SelectAll()
        End Sub

        Public Overloads Sub [Select](start As Integer, length As Integer)
            NativeText.Select(start, length)
        End Sub

        Public Sub AppendText(text As String)
            NativeText.AppendText(text)
        End Sub
    End Class

    Public Class TextBox
        Inherits TextBoxBase
        Private menmCasing As CharacterCasing

        Public Sub New()
            MyBase.New(New SWF.TextBox())
        End Sub

        ''' <summary>A text box of the framework built on another desktop box (the masked box).</summary>
        Protected Sub New(objNative As SWF.TextBoxBase)
            MyBase.New(objNative)
        End Sub

        ''' <summary>The desktop text box, where this box is one (not a masked box).</summary>
        Private ReadOnly Property NativeTextBox As SWF.TextBox
            Get
                Return TryCast(Native, SWF.TextBox)
            End Get
        End Property

        Public Property CharacterCasing As CharacterCasing
            Get
                Return If(NativeTextBox Is Nothing, menmCasing, CType(NativeTextBox.CharacterCasing, CharacterCasing))
            End Get
            Set(value As CharacterCasing)
                menmCasing = value
                If NativeTextBox IsNot Nothing Then NativeTextBox.CharacterCasing = CType(value, SWF.CharacterCasing)
            End Set
        End Property

        Public Property TextAlign As HorizontalAlignment
            Get
                Return CType(CallByName(Native, "TextAlign", CallType.Get), HorizontalAlignment)
            End Get
            Set(value As HorizontalAlignment)
                CallByName(Native, "TextAlign", CallType.Let, CType(value, SWF.HorizontalAlignment))
            End Set
        End Property

        Public Property ScrollBars As ScrollBars
            Get
                Return If(NativeTextBox Is Nothing, ScrollBars.None, CType(NativeTextBox.ScrollBars, ScrollBars))
            End Get
            Set(value As ScrollBars)
                If NativeTextBox IsNot Nothing Then NativeTextBox.ScrollBars = CType(value, SWF.ScrollBars)
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return CChar(CallByName(Native, "PasswordChar", CallType.Get))
            End Get
            Set(value As Char)
                CallByName(Native, "PasswordChar", CallType.Let, value)
            End Set
        End Property

        Public Property UseSystemPasswordChar As Boolean
            Get
                Return CBool(CallByName(Native, "UseSystemPasswordChar", CallType.Get))
            End Get
            Set(value As Boolean)
                CallByName(Native, "UseSystemPasswordChar", CallType.Let, value)
            End Set
        End Property

        Public Property AcceptsReturn As Boolean
            Get
                Return NativeTextBox IsNot Nothing AndAlso NativeTextBox.AcceptsReturn
            End Get
            Set(value As Boolean)
                If NativeTextBox IsNot Nothing Then NativeTextBox.AcceptsReturn = value
            End Set
        End Property

        ''' <summary>A template of the browser's text box (Visual WebGUI); kept, not rendered.</summary>
        Public Property CustomTemplate As String
    End Class

    ''' <summary>A text box with a search button (Visual WebGUI): Enter raises EnterKeyDown and Search.</summary>
    Public Class SearchTextBox
        Inherits TextBox

        Public Event Search As EventHandler
        Public Event EnterKeyDown As KeyEventHandler
        Public Shadows Event Clear As EventHandler

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter Then
                RaiseEvent EnterKeyDown(Me, e)
                RaiseEvent Search(Me, EventArgs.Empty)
            ElseIf e.KeyCode = Keys.Escape AndAlso Text <> "" Then
                Text = ""
                RaiseEvent Clear(Me, EventArgs.Empty)
            End If
        End Sub
    End Class

    ''' <summary>The framework's masked box is one of its text boxes.</summary>
    Public Class MaskedTextBox
        Inherits TextBox

        Public Sub New()
            MyBase.New(New SWF.MaskedTextBox())
        End Sub

        Private ReadOnly Property NativeMasked As SWF.MaskedTextBox
            Get
                Return DirectCast(Native, SWF.MaskedTextBox)
            End Get
        End Property

        Public Property Mask As String
            Get
                Return NativeMasked.Mask
            End Get
            Set(value As String)
                NativeMasked.Mask = value
            End Set
        End Property

        Public Property AllowPromptAsInput As Boolean
            Get
                Return NativeMasked.AllowPromptAsInput
            End Get
            Set(value As Boolean)
                NativeMasked.AllowPromptAsInput = value
            End Set
        End Property

        ''' <summary>The masked box changes the case of what is typed, as the text box does.</summary>
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If CharacterCasing = CharacterCasing.Upper Then e.KeyChar = Char.ToUpper(e.KeyChar)
            If CharacterCasing = CharacterCasing.Lower Then e.KeyChar = Char.ToLower(e.KeyChar)
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    Public Class RichTextBox
        Inherits TextBoxBase
        Private mstrHtml As String

        Public Sub New()
            MyBase.New(New SWF.RichTextBox())
        End Sub

        ''' <summary>The text as HTML (Visual WebGUI); the desktop box shows its text without the markup.</summary>
        Public Property Html As String
            Get
                Return If(mstrHtml, Text)
            End Get
            Set(value As String)
                mstrHtml = value
                Text = Net.WebUtility.HtmlDecode(Regex.Replace(If(value, ""), "<[^>]*>", ""))
            End Set
        End Property
    End Class

    Public MustInherit Class ListControl
        Inherits LeafControl

        Public Event SelectedValueChanged As EventHandler
        Public Event SelectedIndexChanged As EventHandler

        Protected Sub New(objNative As SWF.ListControl)
            MyBase.New(objNative)
            AddHandler objNative.SelectedValueChanged, Sub(s, e) RaiseEvent SelectedValueChanged(Me, e)
        End Sub

        Private ReadOnly Property NativeList As SWF.ListControl
            Get
                Return DirectCast(Native, SWF.ListControl)
            End Get
        End Property

        Protected Overridable Sub OnSelectedIndexChanged(e As EventArgs)
            RaiseEvent SelectedIndexChanged(Me, e)
        End Sub

        Public Property DataSource As Object
            Get
                Return NativeList.DataSource
            End Get
            Set(value As Object)
                NativeList.DataSource = value
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return NativeList.DisplayMember
            End Get
            Set(value As String)
                NativeList.DisplayMember = value
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return NativeList.ValueMember
            End Get
            Set(value As String)
                NativeList.ValueMember = value
            End Set
        End Property

        Public Property SelectedValue As Object
            Get
                Return NativeList.SelectedValue
            End Get
            Set(value As Object)
                NativeList.SelectedValue = value
            End Set
        End Property

        Public Property FormattingEnabled As Boolean
            Get
                Return NativeList.FormattingEnabled
            End Get
            Set(value As Boolean)
                NativeList.FormattingEnabled = value
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return NativeList.SelectedIndex
            End Get
            Set(value As Integer)
                NativeList.SelectedIndex = value
            End Set
        End Property
    End Class

    Public Class ComboBox
        Inherits ListControl

        ''' <summary>Visual WebGUI sends selection changes in batches; here they come with SelectedIndexChanged.</summary>
        Public Event SelectedIndexChangedQueued As EventHandler

        Public Sub New()
            MyBase.New(New SWF.ComboBox())
            AddHandler NativeCombo.DropDown, AddressOf NativeCombo_DropDown
            AddHandler NativeCombo.SelectedIndexChanged, Sub(s, e) OnSelectedIndexChanged(e)
        End Sub

        Private ReadOnly Property NativeCombo As SWF.ComboBox
            Get
                Return DirectCast(Native, SWF.ComboBox)
            End Get
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedIndexChangedQueued(Me, e)
        End Sub

        ''' <summary>Whether a form of the program stands in for the drop-down list (Visual WebGUI).</summary>
        Protected Overridable ReadOnly Property IsCustomDropDown As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overridable Function GetCustomDropDown() As Form
            Return Nothing
        End Function

        Private Sub NativeCombo_DropDown(sender As Object, e As EventArgs)
            If Not IsCustomDropDown Then Return
            NativeCombo.DroppedDown = False
            Dim objDropDown = GetCustomDropDown()
            If objDropDown IsNot Nothing Then objDropDown.Show()
        End Sub

        Public ReadOnly Property Items As SWF.ComboBox.ObjectCollection
            Get
                Return NativeCombo.Items
            End Get
        End Property

        Public Property Sorted As Boolean
            Get
                Return NativeCombo.Sorted
            End Get
            Set(value As Boolean)
                NativeCombo.Sorted = value
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Return NativeCombo.SelectedItem
            End Get
            Set(value As Object)
                NativeCombo.SelectedItem = value
            End Set
        End Property

        Public Property MaxDropDownItems As Integer
            Get
                Return NativeCombo.MaxDropDownItems
            End Get
            Set(value As Integer)
                NativeCombo.MaxDropDownItems = value
            End Set
        End Property

        Public Property DropDownStyle As ComboBoxStyle
            Get
                Return CType(NativeCombo.DropDownStyle, ComboBoxStyle)
            End Get
            Set(value As ComboBoxStyle)
                NativeCombo.DropDownStyle = CType(value, SWF.ComboBoxStyle)
            End Set
        End Property

        Public Property DroppedDown As Boolean
            Get
                Return NativeCombo.DroppedDown
            End Get
            Set(value As Boolean)
                NativeCombo.DroppedDown = value
            End Set
        End Property

        Public Property DropDownWidth As Integer
            Get
                Return NativeCombo.DropDownWidth
            End Get
            Set(value As Integer)
                NativeCombo.DropDownWidth = value
            End Set
        End Property

        Public Property AutoCompleteMode As AutoCompleteMode
            Get
                Return CType(NativeCombo.AutoCompleteMode, AutoCompleteMode)
            End Get
            Set(value As AutoCompleteMode)
                NativeCombo.AutoCompleteMode = CType(value, SWF.AutoCompleteMode)
            End Set
        End Property

        Public Property AutoCompleteSource As AutoCompleteSource
            Get
                Return CType(NativeCombo.AutoCompleteSource, AutoCompleteSource)
            End Get
            Set(value As AutoCompleteSource)
                NativeCombo.AutoCompleteSource = CType(value, SWF.AutoCompleteSource)
            End Set
        End Property

        ''' <summary>The member that gives each item's colour, and the one that gives its image (Visual WebGUI).</summary>
        Public Property ColorMember As String
        Public Property ImageMember As String

        ''' <summary>An item's colour: its ColorMember's value (Visual WebGUI draws the item in it).</summary>
        Public Overridable Function GetItemColor(objItem As Object) As Color
            Dim objValue = ItemMember(objItem, ColorMember)
            Return If(TypeOf objValue Is Color, DirectCast(objValue, Color), Color.Empty)
        End Function

        ''' <summary>An item's image: its ImageMember's value (Visual WebGUI shows it beside the item).</summary>
        Public Overridable Function GetItemImage(objItem As Object) As ResourceHandle
            Return TryCast(ItemMember(objItem, ImageMember), ResourceHandle)
        End Function

        Private Shared Function ItemMember(objItem As Object, strMember As String) As Object
            If objItem Is Nothing OrElse String.IsNullOrEmpty(strMember) Then Return Nothing
            Dim objProperty = TypeDescriptor.GetProperties(objItem).Find(strMember, True)
            Return If(objProperty Is Nothing, Nothing, objProperty.GetValue(objItem))
        End Function
    End Class

    Public Class ListBox
        Inherits ListControl

        Public Sub New()
            MyBase.New(New SWF.ListBox())
            AddHandler NativeListBox.SelectedIndexChanged, Sub(s, e) OnSelectedIndexChanged(e)
        End Sub

        Private ReadOnly Property NativeListBox As SWF.ListBox
            Get
                Return DirectCast(Native, SWF.ListBox)
            End Get
        End Property

        Public ReadOnly Property Items As SWF.ListBox.ObjectCollection
            Get
                Return NativeListBox.Items
            End Get
        End Property

        Public ReadOnly Property SelectedItems As SWF.ListBox.SelectedObjectCollection
            Get
                Return NativeListBox.SelectedItems
            End Get
        End Property

        Public Property SelectedItem As Object
            Get
                Return NativeListBox.SelectedItem
            End Get
            Set(value As Object)
                NativeListBox.SelectedItem = value
            End Set
        End Property

        Public Property MultiColumn As Boolean
            Get
                Return NativeListBox.MultiColumn
            End Get
            Set(value As Boolean)
                NativeListBox.MultiColumn = value
            End Set
        End Property

        Public Property ColumnWidth As Integer
            Get
                Return NativeListBox.ColumnWidth
            End Get
            Set(value As Integer)
                NativeListBox.ColumnWidth = value
            End Set
        End Property

        Public Property SelectionMode As SelectionMode
            Get
                Return CType(NativeListBox.SelectionMode, SelectionMode)
            End Get
            Set(value As SelectionMode)
                NativeListBox.SelectionMode = CType(value, SWF.SelectionMode)
            End Set
        End Property

        Public Property Sorted As Boolean
            Get
                Return NativeListBox.Sorted
            End Get
            Set(value As Boolean)
                NativeListBox.Sorted = value
            End Set
        End Property

        Public Sub SetSelected(index As Integer, value As Boolean)
            NativeListBox.SetSelected(index, value)
        End Sub

        Public Function GetSelected(index As Integer) As Boolean
            Return NativeListBox.GetSelected(index)
        End Function
    End Class

    Public MustInherit Class UpDownBase
        Inherits LeafControl

        Protected Sub New(objNative As SWF.UpDownBase)
            MyBase.New(objNative)
        End Sub

        ''' <summary>When the box's value validates (the designer writes it); the box validates as its form does.</summary>
        Public Property AutoValidate As AutoValidate

        Public Property TextAlign As HorizontalAlignment
            Get
                Return CType(DirectCast(Native, SWF.UpDownBase).TextAlign, HorizontalAlignment)
            End Get
            Set(value As HorizontalAlignment)
                DirectCast(Native, SWF.UpDownBase).TextAlign = CType(value, SWF.HorizontalAlignment)
            End Set
        End Property

        Public Property UpDownAlign As LeftRightAlignment
            Get
                Return CType(DirectCast(Native, SWF.UpDownBase).UpDownAlign, LeftRightAlignment)
            End Get
            Set(value As LeftRightAlignment)
                DirectCast(Native, SWF.UpDownBase).UpDownAlign = CType(value, SWF.LeftRightAlignment)
            End Set
        End Property
    End Class

    Public Class NumericUpDown
        Inherits UpDownBase

        Public Event ValueChanged As EventHandler
        ''' <summary>Whether the value is sent as the user types it (Visual WebGUI); here it is always.</summary>
        Public Property CurrentValueChanged As Boolean

        Public Sub New()
            MyBase.New(New SWF.NumericUpDown())
            AddHandler NativeNumeric.ValueChanged, Sub(s, e) RaiseEvent ValueChanged(Me, e)
        End Sub

        Private ReadOnly Property NativeNumeric As SWF.NumericUpDown
            Get
                Return DirectCast(Native, SWF.NumericUpDown)
            End Get
        End Property

        Public Property Value As Decimal
            Get
                Return NativeNumeric.Value
            End Get
            Set(value As Decimal)
                NativeNumeric.Value = value
            End Set
        End Property

        ''' <summary>The value as the user types it (Visual WebGUI): the value.</summary>
        Public Property CurrentValue As Decimal
            Get
                Return NativeNumeric.Value
            End Get
            Set(value As Decimal)
                NativeNumeric.Value = value
            End Set
        End Property

        Public Property Increment As Decimal
            Get
                Return NativeNumeric.Increment
            End Get
            Set(value As Decimal)
                NativeNumeric.Increment = value
            End Set
        End Property

        Public Property Minimum As Decimal
            Get
                Return NativeNumeric.Minimum
            End Get
            Set(value As Decimal)
                NativeNumeric.Minimum = value
            End Set
        End Property

        Public Property Maximum As Decimal
            Get
                Return NativeNumeric.Maximum
            End Get
            Set(value As Decimal)
                NativeNumeric.Maximum = value
            End Set
        End Property

        Public Property DecimalPlaces As Integer
            Get
                Return NativeNumeric.DecimalPlaces
            End Get
            Set(value As Integer)
                NativeNumeric.DecimalPlaces = value
            End Set
        End Property
    End Class

    Public Class DateTimePicker
        Inherits LeafControl

        Public Event ValueChanged As EventHandler

        Public Sub New()
            MyBase.New(New SWF.DateTimePicker())
            AddHandler NativePicker.ValueChanged, Sub(s, e) RaiseEvent ValueChanged(Me, e)
        End Sub

        Private ReadOnly Property NativePicker As SWF.DateTimePicker
            Get
                Return DirectCast(Native, SWF.DateTimePicker)
            End Get
        End Property

        Public Property Value As Date
            Get
                Return NativePicker.Value
            End Get
            Set(value As Date)
                NativePicker.Value = value
            End Set
        End Property

        Public Property Format As DateTimePickerFormat
            Get
                Return CType(NativePicker.Format, DateTimePickerFormat)
            End Get
            Set(value As DateTimePickerFormat)
                NativePicker.Format = CType(value, SWF.DateTimePickerFormat)
            End Set
        End Property

        Public Property CustomFormat As String
            Get
                Return NativePicker.CustomFormat
            End Get
            Set(value As String)
                NativePicker.CustomFormat = value
            End Set
        End Property
    End Class

    Public Class SelectionRange
        Public Sub New(lower As Date, upper As Date)
            Start = lower
            [End] = upper
        End Sub

        Public Property Start As Date
        Public Property [End] As Date
    End Class

    Public Class MonthCalendar
        Inherits LeafControl

        Public Event DateChanged As DateRangeEventHandler

        Public Sub New()
            MyBase.New(New SWF.MonthCalendar())
            AddHandler NativeCalendar.DateChanged, Sub(s, e) RaiseEvent DateChanged(Me, New DateRangeEventArgs(e.Start, e.End))
        End Sub

        Private ReadOnly Property NativeCalendar As SWF.MonthCalendar
            Get
                Return DirectCast(Native, SWF.MonthCalendar)
            End Get
        End Property

        Public Property SelectionStart As Date
            Get
                Return NativeCalendar.SelectionStart
            End Get
            Set(value As Date)
                NativeCalendar.SelectionStart = value
            End Set
        End Property

        Public Property SelectionEnd As Date
            Get
                Return NativeCalendar.SelectionEnd
            End Get
            Set(value As Date)
                NativeCalendar.SelectionEnd = value
            End Set
        End Property

        Public Property SelectionRange As SelectionRange
            Get
                Return New SelectionRange(NativeCalendar.SelectionStart, NativeCalendar.SelectionEnd)
            End Get
            Set(value As SelectionRange)
                NativeCalendar.SelectionRange = New SWF.SelectionRange(value.Start, value.End)
            End Set
        End Property

        ''' <summary>The date the calendar shows selected (Visual WebGUI).</summary>
        Public Property Value As Date
            Get
                Return NativeCalendar.SelectionStart
            End Get
            Set(value As Date)
                NativeCalendar.SetDate(value)
            End Set
        End Property

        Public Property TodayDate As Date
            Get
                Return NativeCalendar.TodayDate
            End Get
            Set(value As Date)
                NativeCalendar.TodayDate = value
            End Set
        End Property
    End Class

    Public Class PictureBox
        Inherits LeafControl
        Private mobjImage As ResourceHandle

        Public Sub New()
            MyBase.New(New SWF.PictureBox())
        End Sub

        Private ReadOnly Property NativePicture As SWF.PictureBox
            Get
                Return DirectCast(Native, SWF.PictureBox)
            End Get
        End Property

        Public Property Image As ResourceHandle
            Get
                Return mobjImage
            End Get
            Set(value As ResourceHandle)
                mobjImage = value
                NativePicture.Image = If(value Is Nothing, Nothing, value.ToImage())
            End Set
        End Property

        Public Property SizeMode As PictureBoxSizeMode
            Get
                Return CType(NativePicture.SizeMode, PictureBoxSizeMode)
            End Get
            Set(value As PictureBoxSizeMode)
                NativePicture.SizeMode = CType(value, SWF.PictureBoxSizeMode)
            End Set
        End Property
    End Class

    Public Class ProgressBar
        Inherits LeafControl

        Public Sub New()
            MyBase.New(New SWF.ProgressBar())
        End Sub

        Private ReadOnly Property NativeProgress As SWF.ProgressBar
            Get
                Return DirectCast(Native, SWF.ProgressBar)
            End Get
        End Property

        Public Property Value As Integer
            Get
                Return NativeProgress.Value
            End Get
            Set(value As Integer)
                NativeProgress.Value = value
            End Set
        End Property

        Public Property Minimum As Integer
            Get
                Return NativeProgress.Minimum
            End Get
            Set(value As Integer)
                NativeProgress.Minimum = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return NativeProgress.Maximum
            End Get
            Set(value As Integer)
                NativeProgress.Maximum = value
            End Set
        End Property
    End Class

    Public Class TrackBar
        Inherits LeafControl

        Public Event ValueChanged As EventHandler

        Public Sub New()
            MyBase.New(New SWF.TrackBar())
            AddHandler NativeTrack.ValueChanged, Sub(s, e) RaiseEvent ValueChanged(Me, e)
        End Sub

        Private ReadOnly Property NativeTrack As SWF.TrackBar
            Get
                Return DirectCast(Native, SWF.TrackBar)
            End Get
        End Property

        Public Property Value As Integer
            Get
                Return NativeTrack.Value
            End Get
            Set(value As Integer)
                NativeTrack.Value = value
            End Set
        End Property

        Public Property Minimum As Integer
            Get
                Return NativeTrack.Minimum
            End Get
            Set(value As Integer)
                NativeTrack.Minimum = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return NativeTrack.Maximum
            End Get
            Set(value As Integer)
                NativeTrack.Maximum = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A box that shows an HTML page or address in the browser (Visual WebGUI). The desktop has no
    ''' browser engine: the box shows the page's text without its markup, or the address.
    ''' </summary>
    Public Class HtmlBox
        Inherits LeafControl
        Private mstrHtml As String
        Private mstrUrl As String

        Public Sub New()
            MyBase.New(New SWF.Label() With {.AutoEllipsis = True})
        End Sub

        Public Property Html As String
            Get
                Return mstrHtml
            End Get
            Set(value As String)
                mstrHtml = value
                Native.Text = Net.WebUtility.HtmlDecode(Regex.Replace(Regex.Replace(If(value, ""), "<(script|style)[^>]*>.*?</\1>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase), "<[^>]*>", ""))
            End Set
        End Property

        Public Property Url As String
            Get
                Return mstrUrl
            End Get
            Set(value As String)
                mstrUrl = value
                Native.Text = value
            End Set
        End Property

        Public Property Resource As ResourceHandle
        Public Property ContentType As String = "text/html"
        Public Property Expires As Integer
        Public Property IsWindowless As Boolean
    End Class

    Public Class PropertyGrid
        Inherits LeafControl

        Public Sub New()
            MyBase.New(New SWF.PropertyGrid())
        End Sub

        Public Property SelectedObject As Object
            Get
                Return DirectCast(Native, SWF.PropertyGrid).SelectedObject
            End Get
            Set(value As Object)
                DirectCast(Native, SWF.PropertyGrid).SelectedObject = value
            End Set
        End Property

        Public Sub CollapseAllGridItems()
            DirectCast(Native, SWF.PropertyGrid).CollapseAllGridItems()
        End Sub
    End Class

End Namespace
