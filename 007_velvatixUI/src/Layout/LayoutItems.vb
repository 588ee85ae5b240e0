' Layout item classes for a web forms layout engine: each wraps a web control (panel, label, tab
' control or tab page) and reads its size and options from serialized layout properties in
' ApplyXtraPropertyInfo. All of them use the same Accept pattern. Visit runs only when StartVisit
' returns True, and EndVisit always follows. The two container classes then hand each child to the
' visitor, with the visitor's _container set to their own tab control or tab page.
' SLookupLayoutItem also restores its settings from XML and then attaches to an editor on the
' owning LayoutControl, so that its label follows that editor's value.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms.Layout
Imports DevExpress.Utils
Imports DevExpress.Utils.Serializing.Helpers
Imports DevExpress.Utils.Serializing
Imports Gizmox.WebGUI.Forms
Imports System.Xml
Imports System.Xml.Linq
Imports System.Xml.XPath

Namespace Layout
''' <summary>
''' Thin line item drawn as a Panel. A serialized thickness of 2 is reduced to 1, and that thickness
''' also decides its orientation.
''' </summary>
Public Class SeperatorLayoutItem
    Inherits LayoutControlItem

    ''' <summary>
    ''' Set only in ApplyXtraPropertyInfo. It stays False until that method runs.
    ''' </summary>
    Private _isVertial As Boolean

    Sub New(pParent As LayoutItemContainer)

        _control = New Gizmox.WebGUI.Forms.Panel()

    End Sub

    Public Overrides Sub ApplyXtraPropertyInfo(Info As DevExpress.Utils.Serializing.Helpers.XtraPropertyInfo)
        MyBase.ApplyXtraPropertyInfo(Info)

        ' The width test comes first, so a 2x2 item counts as vertical and becomes 1x2. For
        ' example, 2x100 becomes 1x100 and vertical, 300x2 becomes 300x1 and horizontal, and any
        ' other size is kept and left horizontal.
        If Me.Size.Width = 2 Then
            Me.Size = New Size(1, Me.Size.Height)
            _isVertial = True
        ElseIf Me.Size.Height = 2 Then
            Me.Size = New Size(Me.Size.Width, 1)
        End If

        ' The panel takes the adjusted size, not the serialized one.
        _control.Size = Me.Size
        Me.IsTextVisible = False

    End Sub

    Public Overrides ReadOnly Property TypeName() As String
        Get
            Return "SeperatorLayoutItem"
        End Get
    End Property

    Public Overrides ReadOnly Property ViewInfo As BaseLayoutItemViewInfo
        Get
            ' Created on first access and reused after that.
            If _viewInfo Is Nothing Then
                _viewInfo = New SeperatorLayoutItemViewInfo(Me)
            End If
            Return _viewInfo
        End Get
    End Property

    Public ReadOnly Property ISVertical As Boolean
        Get
            Return _isVertial
        End Get
    End Property

    ''' <summary>
    ''' EndVisit runs even when StartVisit declines the item, so the visitor can pair its start and
    ''' end calls.
    ''' </summary>
    Public Overrides Sub Accept(visitor As BaseVisitor)

        If visitor.StartVisit(Me) Then
            visitor.Visit(Me)
        End If

        visitor.EndVisit(Me)
    End Sub
End Class

''' <summary>
''' Text-less label item. Its Label control is sized to the item after deserialization.
''' </summary>
Public Class SimpleLabelLayoutItem
    Inherits LayoutControlItem

    Sub New(pParent As LayoutItemContainer)
        _control = New Gizmox.WebGUI.Forms.Label()
    End Sub

    Public Overrides Sub ApplyXtraPropertyInfo(Info As XtraPropertyInfo)
        MyBase.ApplyXtraPropertyInfo(Info)

        _control.Size = Me.Size

        Me.IsTextVisible = False

    End Sub

    ''' <summary>
    ''' Always reports False, and the setter ignores any value, so this item never shows a caption
    ''' whatever is serialized or assigned.
    ''' </summary>
    Public Overrides Property IsTextVisible() As Boolean
        Get
            Return False
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Overrides ReadOnly Property TypeName() As String
        Get
            Return "SimpleLabelLayoutItem"
        End Get
    End Property

    Public Overrides Sub Accept(visitor As BaseVisitor)

        If visitor.StartVisit(Me) Then
            visitor.Visit(Me)
        End If

        visitor.EndVisit(Me)
    End Sub


End Class

''' <summary>
''' Label whose text describes the current value of another editor on the same LayoutControl, found
''' by ListCode. The Language, Currency and SubCurrency settings decide how currency amounts are
''' written out in words.
''' </summary>
Public Class SLookupLayoutItem
    Inherits LayoutControlItem

    Private WithEvents _editor As Forms.velvatixButtonEdit
    Private WithEvents _combo As Forms.velvatixCombo

    ''' <summary>
    ''' These fields start as String.Empty and are only assigned through the property setters, so
    ''' the Equals calls in those setters always have a non-null receiver.
    ''' </summary>
    Friend _listCode As String = String.Empty
    Friend _language As String = String.Empty
    Friend _currency As String = String.Empty
    Friend _subCurrency As String = String.Empty

    Sub New()
        _control = New Gizmox.WebGUI.Forms.Label()
    End Sub

    Public Property ListCode As String
        Get
            Return _listCode
        End Get
        Set(value As String)
            ' Every setter passes its input through Nz with an empty default before comparing, so
            ' the backing fields hold that result and never the raw input.
            value = Helper.StrUtilities.Nz(value, String.Empty)
            If Not _listCode.Equals(value) Then
                _listCode = value
            End If
        End Set
    End Property

    Public Property Language As String
        Get
            Return _language
        End Get
        Set(value As String)
            value = Helper.StrUtilities.Nz(value, String.Empty)
            If Not _language.Equals(value) Then
                _language = value
            End If
        End Set
    End Property

    Public Property Currency As String
        Get
            Return _currency
        End Get
        Set(value As String)
            value = Helper.StrUtilities.Nz(value, String.Empty)
            If Not _currency.Equals(value) Then
                _currency = value
            End If
        End Set
    End Property

    Public Property SubCurrency As String
        Get
            Return _subCurrency
        End Get
        Set(value As String)
            value = Helper.StrUtilities.Nz(value, String.Empty)
            If Not _subCurrency.Equals(value) Then
                _subCurrency = value
            End If
        End Set
    End Property


    Public Overrides ReadOnly Property TypeName() As String
        Get
            Return "SLookupLayoutItem"
        End Get
    End Property

    Public Function SaveSettings() As XElement
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads each setting from the first descendant element with that name at any depth. A missing
    ''' element gives Nothing from VB's Value, and Nz replaces it with an empty string.
    ''' </summary>
    Public Sub RestoreSettings(pSettings As System.Xml.Linq.XElement)
        Dim vNs As XNamespace = ""

        Dim vListCodeName As XName = vNs.GetName("ListCode")
        Dim vLanguageName As XName = vNs.GetName("Language")
        Dim vCurrencyName As XName = vNs.GetName("Currency")
        Dim vSubCurrencyName As XName = vNs.GetName("SubCurrency")
        Dim vAppearanceName As XName = vNs.GetName("Appearance")

        Try

            ListCode = velvatix.Helper.StrUtilities.Nz(pSettings.Descendants(vListCodeName).Value, String.Empty)
            Language = velvatix.Helper.StrUtilities.Nz(pSettings.Descendants(vLanguageName).Value, String.Empty)
            Currency = velvatix.Helper.StrUtilities.Nz(pSettings.Descendants(vCurrencyName).Value, String.Empty)
            SubCurrency = velvatix.Helper.StrUtilities.Nz(pSettings.Descendants(vSubCurrencyName).Value, String.Empty)

            ' An empty Appearance string leaves the label's current look as it is.
            Dim pAppearance As String = velvatix.Helper.StrUtilities.Nz(pSettings.Descendants(vAppearanceName).Value, "")
            If Not String.IsNullOrEmpty(pAppearance) Then
                ' The appearance is applied only when the hosted control is a Label, which the
                ' constructor creates.
                Dim lbl As Gizmox.WebGUI.Forms.Label = TryCast(Me.Control, Gizmox.WebGUI.Forms.Label)
                If lbl IsNot Nothing Then
                    Extensions.FormControlExtrension.ApplyAppearance(lbl, Extensions.FormControlExtrension.RestoreAppearance(pAppearance))
                End If
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Call this after RestoreSettings, so that ListCode is set, and after the control is placed
    ''' inside a LayoutControl. Otherwise GetParent finds nothing and the method returns without
    ''' attaching.
    ''' </summary>
    Public Sub SettingsAfterRestoring()
        Dim oLayoutControl = Me.Control.GetParent(Of LayoutControl)()
        If oLayoutControl Is Nothing Then Exit Sub

        ' ListCode is the key into the LayoutControl's editor map. A code that is not in the map
        ' leaves the item unattached.
        If oLayoutControl.GetMyEditors.ContainsKey(ListCode) Then
            Dim vEditor = oLayoutControl.GetMyEditors(ListCode)
            If vEditor Is Nothing Then Exit Sub

            _editor = TryCast(vEditor, Forms.velvatixButtonEdit)
            If _editor IsNot Nothing Then
                If _editor IsNot Nothing Then
                    ' Removing the handler before adding it means repeated calls for the same
                    ' editor do not attach UpdateDescription twice.
                    RemoveHandler DirectCast(_editor.TextBoxControl, Gizmox.WebGUI.Forms.Control).TextChangedQueued, AddressOf UpdateDescription
                End If
                ' The button edit is tracked through its inner text box. In this branch the label
                ' is not refreshed until that text first changes.
                AddHandler DirectCast(_editor.TextBoxControl, Gizmox.WebGUI.Forms.Control).TextChangedQueued, AddressOf UpdateDescription
            ElseIf TypeOf (vEditor) Is Forms.velvatixCombo Then
                If _combo IsNot Nothing Then
                    RemoveHandler _combo.SelectedIndexChangedQueued, AddressOf UpdateDescription
                End If
                _combo = DirectCast(vEditor, Forms.velvatixCombo)
                AddHandler _combo.SelectedIndexChangedQueued, AddressOf UpdateDescription
                ' A combo is refreshed straight away, so the label shows the current selection
                ' without waiting for a change.
                UpdateDescription(_combo, Nothing)
            End If

        End If
    End Sub

    ''' <summary>
    ''' For a button edit, the sender is its inner text box, so GetParent climbs to the enclosing
    ''' velvatixButtonEdit. A combo sender gets no such parent and falls through to the second
    ''' branch.
    ''' </summary>
    Private Sub UpdateDescription(Sender As Object, e As EventArgs)
        Dim ctrl As Gizmox.WebGUI.Forms.Control = TryCast(Sender, Gizmox.WebGUI.Forms.Control)
        If ctrl Is Nothing Then Exit Sub

        Dim oEditor As Forms.velvatixButtonEdit = ctrl.GetParent(Of Forms.velvatixButtonEdit)()

        If oEditor IsNot Nothing Then
            If oEditor.MyCellinfo._cellDataType = BO.Forms.CellDataType.CELL_TYPE_CURRENCY Then
                Dim vAmount As Decimal = Helper.spcExtensions.ToDecimal(Helper.StrUtilities.DNz(oEditor.Value, 0))
                ' Language is never null because its setter normalizes it, and the match ignores
                ' case. For example, "RU" becomes "ru" and is written by ToWord_RU. Any value not
                ' listed, including an empty one, uses English.
                Select Case Language.ToLower
                    Case "vi", "vietnamese"
                        Me._control.Text = velvatix.Helper.Number2Word.ToWord_VN(vAmount, Currency, SubCurrency)
                    Case "ru", "russian"
                        Me._control.Text = velvatix.Helper.Number2Word.ToWord_RU(vAmount, Currency, SubCurrency)
                    Case Else
                        Me._control.Text = velvatix.Helper.Number2Word.ToWord_EN(vAmount, Currency, SubCurrency)
                End Select
            Else
                ' Cells that are not currency show the description of the selected code instead of
                ' a spelled-out amount.
                Me._control.Text = oEditor.GetDescriptionOfTheSelectedCode
            End If


        ElseIf TypeOf (Sender) Is Forms.velvatixCombo Then

            Me._control.Text = DirectCast(Sender, Forms.velvatixCombo).Value

        End If

    End Sub

    Public Overrides Sub Accept(visitor As BaseVisitor)
        If visitor.StartVisit(Me) Then
            visitor.Visit(Me)
        End If

        visitor.EndVisit(Me)

    End Sub

End Class


''' <summary>
''' Splitter item drawn as a Panel. A serialized thickness of 5 marks its orientation.
''' </summary>
Public Class SplitterLayoutItem
    Inherits LayoutControlItem

    Private _isVertial As Boolean

    Sub New(pParent As LayoutItemContainer)

        _control = New Gizmox.WebGUI.Forms.Panel()

    End Sub

    Public Overrides Sub ApplyXtraPropertyInfo(Info As DevExpress.Utils.Serializing.Helpers.XtraPropertyInfo)

        MyBase.ApplyXtraPropertyInfo(Info)

        Me.IsTextVisible = False

        ' Width is checked first, so a 5x5 item counts as vertical. A height of 5 alone leaves it
        ' horizontal, and so does any other size. The panel's size is not set here.
        If Me.Size.Width = 5 Then
            Me.Size = New Size(5, Me.Size.Height)
            _isVertial = True
        ElseIf Me.Size.Height = 5 Then
            Me.Size = New Size(Me.Size.Width, 5)
        End If

    End Sub

    Public Overrides ReadOnly Property TypeName() As String
        Get
            Return "SplitterLayoutItem"
        End Get
    End Property

    Public ReadOnly Property IsVertical As Boolean
        Get
            Return _isVertial
        End Get
    End Property

    Public Overrides Sub Accept(visitor As BaseVisitor)
        If visitor.StartVisit(Me) Then
            visitor.Visit(Me)
        End If

        visitor.EndVisit(Me)
    End Sub
End Class

''' <summary>
''' Container that turns its children into tabs of one TabControl.
''' </summary>
Public Class TabbedGroupLayoutItem
    Inherits LayoutItemContainer

    Private _tabControl As Gizmox.WebGUI.Forms.TabControl
    Sub New(pParent As LayoutItemContainer)
        MyBase.New(pParent)
    End Sub


    Public Overrides ReadOnly Property TypeName() As String
        Get
            Return "TabbedGroupLayoutItem"
        End Get
    End Property

    Public Overrides Sub ApplyXtraPropertyInfo(Info As DevExpress.Utils.Serializing.Helpers.XtraPropertyInfo)
        MyBase.ApplyXtraPropertyInfo(Info)

        ' TextLocation is read directly from the serialized properties after the base values are
        ' applied.
        Me.TextLocation = Info.GetValueByKey(Of Locations)("TextLocation")
    End Sub

    Public ReadOnly Property MyTabControl As Gizmox.WebGUI.Forms.TabControl
        Get
            ' The control is created lazily and named from the item's Name at first access. A
            ' later rename does not reach the control.
            If _tabControl Is Nothing Then
                _tabControl = New Gizmox.WebGUI.Forms.TabControl()
                _tabControl.Name = Me.Name
            End If
            Return _tabControl
        End Get
    End Property

    Public Overrides Sub Accept(visitor As BaseVisitor)

        If visitor.StartVisit(Me) Then
            visitor.Visit(Me)
        End If

        visitor.EndVisit(Me)

        ' Children are visited after EndVisit and whatever StartVisit returned, so a visitor
        ' cannot prune the subtree by declining the container.
        If Me.HasChildren Then
            For Each itm In Me.Children
                ' _container is reset before each child because a nested container's Accept
                ' overwrites it while visiting its own children.
                visitor._container = Me.MyTabControl
                itm.Accept(visitor)
            Next
        End If

    End Sub

End Class


''' <summary>
''' A layout group placed inside a tabbed group. Its children are hosted in a TabPage.
''' </summary>
Public Class TabPageLayoutItem
    Inherits LayoutItemContainer

    Private _tabPage As Gizmox.WebGUI.Forms.TabPage
    Private _padding As Padding
    Sub New(pParent As LayoutItemContainer)
        MyBase.New(pParent)
    End Sub

    Public Overrides ReadOnly Property TypeName() As String
        Get
            Return "TabPageLayoutItem"
        End Get
    End Property

    Public Overrides Sub ApplyXtraPropertyInfo(Info As DevExpress.Utils.Serializing.Helpers.XtraPropertyInfo)
        MyBase.ApplyXtraPropertyInfo(Info)

        ' The name of the tabbed group parent is kept in _parentName so the page can later be
        ' matched to its tab control.
        _parentName = Info.GetValueByKey("TabbedGroupParentName")

        _padding = Info.GetValueByKey(Of Padding)("Padding")

    End Sub

    Public ReadOnly Property MyTabPage As Gizmox.WebGUI.Forms.TabPage
        Get
            If _tabPage Is Nothing Then
                _tabPage = New Gizmox.WebGUI.Forms.TabPage()
                _tabPage.Name = Me.Name
            End If
            Return _tabPage
        End Get
    End Property

    Public ReadOnly Property Padding As Padding
        Get
            Return _padding
        End Get
    End Property

    ''' <summary>
    ''' Uses the same order as TabbedGroupLayoutItem: the page itself first, then each child with
    ''' _container pointing at MyTabPage.
    ''' </summary>
    Public Overrides Sub Accept(visitor As BaseVisitor)

        If visitor.StartVisit(Me) Then
            visitor.Visit(Me)
        End If

        visitor.EndVisit(Me)

        If Me.HasChildren Then
            For Each itm In Me.Children
                visitor._container = Me.MyTabPage
                itm.Accept(visitor)
            Next
        End If

    End Sub
End Class

End Namespace
