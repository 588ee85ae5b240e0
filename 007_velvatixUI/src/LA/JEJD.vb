' Lets the user choose a journal type and fill in a new journal header before journal entry
' starts. On load a fresh header is created and bound, navigation and query buttons are hidden,
' and the form enters edit mode. When the type text changes, the start button is enabled if the
' code exists, and the queued change shows only the analysis boxes and extended-info fields that
' the type's JDInfo and SDDInfo ask for. Starting checks the header and hands a clone to the "JED"
' command. Error icons follow PropertyChanged on the bound header through its IDataErrorInfo.
Namespace LA
Public Class JEJD
    Inherits cmdUIPart

    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
    End Sub

    Public Overrides Function GetIdValue() As Object

        Return "JEJD"
    End Function

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("Journal Entry - Select Journal Type")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("JE")
        End Get
    End Property

    ''' <summary>
    ''' The header being edited. It is Nothing until Load runs, which is why the template methods at
    ''' the end check it before use.
    ''' </summary>
    Dim _j As BO.LA.J

    Private Sub JEJD_Load(sender As Object, e As EventArgs) Handles Me.Load
        _j = BO.LA.J.NewJ()
        JBindingSource.DataSource = _j

        SetupErrorProvider()

        JournalTypeTextBox.Focus()

        ' Only one new header is bound, so record navigation, position and query buttons have
        ' nothing to act on and are hidden.
        MyBase._specButtons.btnFirst.Visible = False
        MyBase._specButtons.btnLast.Visible = False
        MyBase._specButtons.btnNext.Visible = False
        MyBase._specButtons.btnPrevious.Visible = False
        MyBase._specButtons.btnNavPosition.Visible = False
        MyBase._specButtons.btnQuery.Visible = False
        Part.ToEditMode
        ' Applies the layout for whatever text the type box already holds, so the fields match
        ' before the user types anything.
        DecorateTBoxes(JournalTypeTextBox.Text)
        JDLink.LinkSource = BO.LA.JDInfoList.GetJDInfoListForJE
        Me.SetCatMappingLink(Me)

    End Sub

    Public Overrides Sub velvatixKeyDownHandler(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
            Case ChrW(Gizmox.WebGUI.Forms.Keys.Escape)
                Me.Close()
                Return
            ' Lower-case "v" acts as a shortcut for the start button. Escape closes the form, and
            ' every other key falls through to the base handler.
            Case "v"c
                btnStartJournal.PerformClick()
                Return
        End Select
        MyBase.velvatixKeyDownHandler(sender, e)
    End Sub
    Private Sub Start_Journal(sender As Object, e As EventArgs) Handles btnStartJournal.Click
        ' first validate the header
        If Not _j.IsValid Then
            SendMsg("Journal Header is not valid")
        Else
            ' The command receives _j.Clone rather than the header this form keeps bound.
            SendCmd("JED", _j.Clone)
        End If
        Return
    End Sub
    Private Sub DecorateTBoxes(JType As String)

        ' If the lookup yields Nothing, the first member access inside the Try throws, and the
        ' catch returns with the visibility left as it was.
        Dim jdl As BO.LA.JDInfo = BO.LA.JDInfoList.GetJDInfo(JType)
        Try
            DecorateExtInfo(jdl.ExtendedDescTemplate)
            Dim vis As Boolean
            ' Boxes are handled from T9 down to T0 and each visible one takes focus, so the
            ' lowest-numbered visible box keeps it. For example, if T7 and T2 are needed, T2 ends
            ' focused. A hidden box's header value is cleared so a value from a previous type does
            ' not stay on the header.
            vis = jdl.NeedT("T9") : AnalT9TextBox.Visible = vis
            If vis Then AnalT9TextBox.Focus()
            If Not vis Then _j.AnalT9 = String.Empty
            vis = jdl.NeedT("T8") : AnalT8TextBox.Visible = vis
            If vis Then AnalT8TextBox.Focus()
            If Not vis Then _j.AnalT8 = String.Empty
            vis = jdl.NeedT("T7") : AnalT7TextBox.Visible = vis
            If vis Then AnalT7TextBox.Focus()
            If Not vis Then _j.AnalT7 = String.Empty
            vis = jdl.NeedT("T6") : AnalT6TextBox.Visible = vis
            If vis Then AnalT6TextBox.Focus()
            If Not vis Then _j.AnalT6 = String.Empty
            vis = jdl.NeedT("T5") : AnalT5TextBox.Visible = vis
            If vis Then AnalT5TextBox.Focus()
            If Not vis Then _j.AnalT5 = String.Empty
            vis = jdl.NeedT("T4") : AnalT4TextBox.Visible = vis
            If vis Then AnalT4TextBox.Focus()
            If Not vis Then _j.AnalT4 = String.Empty
            vis = jdl.NeedT("T3") : AnalT3TextBox.Visible = vis
            If vis Then AnalT3TextBox.Focus()
            If Not vis Then _j.AnalT3 = String.Empty
            vis = jdl.NeedT("T2") : AnalT2TextBox.Visible = vis
            If vis Then AnalT2TextBox.Focus()
            If Not vis Then _j.AnalT2 = String.Empty
            vis = jdl.NeedT("T1") : AnalT1TextBox.Visible = vis
            If vis Then AnalT1TextBox.Focus()
            If Not vis Then _j.AnalT1 = String.Empty
            vis = jdl.NeedT("T0") : AnalT0TextBox.Visible = vis
            If vis Then AnalT0TextBox.Focus()
            If Not vis Then _j.AnalT0 = String.Empty
            Update()
        Catch ex As Exception
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Last template applied. A repeat of the same template skips the re-layout. It is reset to
    ''' Nothing for an empty template, so the next non-empty one is always applied.
    ''' </summary>
    Dim _currentTemplate As String
    Private Sub DecorateExtInfo(template As String)
        If String.IsNullOrEmpty(template) Then
            Panel1.Visible = False
            _currentTemplate = Nothing
            Return
        End If
        ' The template is stored before the SDD check. A later call with the same template
        ' therefore returns here with the panel still hidden if that template does not show
        ' extended info.
        If template = _currentTemplate Then Return
        _currentTemplate = template

        Dim sdd As BO.LA.SDDInfo
        sdd = BO.LA.SDDInfoList.GetSDDInfo(template)
        If Not sdd.ShowExtendedLedgerInfo Then
            Panel1.Visible = False
            Return
        End If

        Panel1.Visible = True
        Panel1.Focus()
        ' After the panel gets focus, focus moves forward to the next tab-stop control, including
        ' nested ones, without wrapping.
        SelectNextControl(ActiveControl, True, True, True, False)
        Dim vis As Boolean
        ' Each of the four groups has a date, a document number, a prefix and a description. A
        ' field is shown only when the SDD gives it a caption, and that caption becomes the label
        ' text. Date fields also toggle their calendar link.
        vis = Not String.IsNullOrEmpty(sdd.ExtDate1)
        ExtDate1Label.Visible = vis
        ExtDate1KryptonTextBox.Visible = vis
        CalendarLink1.Visible = vis
        If vis Then ExtDate1Label.Text = sdd.ExtDate1

        vis = Not String.IsNullOrEmpty(sdd.DocNumber1)
        DocNumber1Label.Visible = vis
        DocNumber1KryptonTextBox.Visible = vis
        If vis Then DocNumber1Label.Text = sdd.DocNumber1

        vis = Not String.IsNullOrEmpty(sdd.DocNumPref1)
        DocNumPref1Label.Visible = vis
        DocNumPref1KryptonTextBox.Visible = vis
        If vis Then DocNumPref1Label.Text = sdd.DocNumPref1

        vis = Not String.IsNullOrEmpty(sdd.ExtDesc1)
        If vis Then ExtDesc1Label.Text = sdd.ExtDesc1
        ExtDesc1Label.Visible = vis
        ExtDesc1KryptonTextBox.Visible = vis


        vis = Not String.IsNullOrEmpty(sdd.ExtDate2)
        ExtDate2Label.Visible = vis
        ExtDate2KryptonTextBox.Visible = vis
        If vis Then ExtDate2Label.Text = sdd.ExtDate2
        CalendarLink2.Visible = vis

        vis = Not String.IsNullOrEmpty(sdd.DocNumber2)
        DocNumber2Label.Visible = vis
        DocNumber2KryptonTextBox.Visible = vis
        If vis Then DocNumber2Label.Text = sdd.DocNumber2

        vis = Not String.IsNullOrEmpty(sdd.DocNumPref2)
        DocNumPref2Label.Visible = vis
        DocNumPref2KryptonTextBox.Visible = vis
        If vis Then DocNumPref2Label.Text = sdd.DocNumPref2

        vis = Not String.IsNullOrEmpty(sdd.ExtDesc2)
        If vis Then ExtDesc2Label.Text = sdd.ExtDesc2
        ExtDesc2Label.Visible = vis
        ExtDesc2KryptonTextBox.Visible = vis

        vis = Not String.IsNullOrEmpty(sdd.ExtDate3)
        ExtDate3Label.Visible = vis
        ExtDate3KryptonTextBox.Visible = vis
        If vis Then ExtDate3Label.Text = sdd.ExtDate3
        CalendarLink3.Visible = vis

        vis = Not String.IsNullOrEmpty(sdd.DocNumber3)
        DocNumber3Label.Visible = vis
        DocNumber3KryptonTextBox.Visible = vis
        If vis Then DocNumber3Label.Text = sdd.DocNumber3

        vis = Not String.IsNullOrEmpty(sdd.DocNumPref3)
        DocNumPref3Label.Visible = vis
        DocNumPref3KryptonTextBox.Visible = vis
        If vis Then DocNumPref3Label.Text = sdd.DocNumPref3

        vis = Not String.IsNullOrEmpty(sdd.ExtDesc3)
        If vis Then ExtDesc3Label.Text = sdd.ExtDesc3
        ExtDesc3Label.Visible = vis
        ExtDesc3KryptonTextBox.Visible = vis

        vis = Not String.IsNullOrEmpty(sdd.ExtDate4)
        ExtDate4Label.Visible = vis
        ExtDate4KryptonTextBox.Visible = vis
        If vis Then ExtDate4Label.Text = sdd.ExtDate4
        CalendarLink4.Visible = vis

        vis = Not String.IsNullOrEmpty(sdd.DocNumber4)
        DocNumber4Label.Visible = vis
        DocNumber4KryptonTextBox.Visible = vis
        If vis Then DocNumber4Label.Text = sdd.DocNumber4

        vis = Not String.IsNullOrEmpty(sdd.DocNumPref4)
        DocNumPref4Label.Visible = vis
        DocNumPref4KryptonTextBox.Visible = vis
        If vis Then DocNumPref4Label.Text = sdd.DocNumPref4

        vis = Not String.IsNullOrEmpty(sdd.ExtDesc4)
        If vis Then ExtDesc4Label.Text = sdd.ExtDesc4
        ExtDesc4Label.Visible = vis
        ExtDesc4KryptonTextBox.Visible = vis

        Update()
    End Sub
    Private Sub JournalTypeTextBox_TextChange(sender As Object, e As EventArgs) Handles JournalTypeTextBox.TextChanged
        Dim jd As BO.LA.JDInfo = Nothing
        ' Only checks that the typed code exists. The JDInfo returned through jd is not kept.
        btnStartJournal.Enabled = BO.LA.JDInfoList.ContainsCode(JournalTypeTextBox.Text, jd)
    End Sub
    Private Sub JBindingSource_CurrentItemChanged(sender As Object, e As EventArgs) Handles JBindingSource.CurrentItemChanged
        ' Recomputes the enabled state from full header validity after any bound edit. This
        ' handler and the text-change handler both set Enabled, so the later event decides.
        btnStartJournal.Enabled = _j.IsValid
    End Sub

    Private Sub JOURNAL_TYPE_TextChangedQueued(sender As Object, e As EventArgs) Handles JournalTypeTextBox.TextChangedQueued
        ' The layout rebuild runs on the queued text-change event. The plain TextChanged event
        ' only toggles the button.
        DecorateTBoxes(JournalTypeTextBox.Text)
    End Sub

    Private Sub SetupErrorProvider()
        ' Hooks up only when the error provider is bound to a BindingSource. Otherwise the error
        ' icons are never refreshed by this code.
        If ErrorProvider1.DataSource Is Nothing Then Exit Sub
        If Not TypeOf ErrorProvider1.DataSource Is Gizmox.WebGUI.Forms.BindingSource Then Exit Sub

        Dim b As Gizmox.WebGUI.Forms.BindingSource = CType(ErrorProvider1.DataSource, Gizmox.WebGUI.Forms.BindingSource)
        AddHandler b.CurrentItemChanged, AddressOf FixErrorProvider

    End Sub
    Private Sub FixErrorProvider(ByVal sender As Object, ByVal e As System.EventArgs)
        'ErrorProvider.DataSource may be a BindingSource (with Current as an INotifyPropertyChanged)
        ' or possibly something else without properties
        Dim bs As Gizmox.WebGUI.Forms.BindingSource = CType(ErrorProvider1.DataSource, Gizmox.WebGUI.Forms.BindingSource)

        If bs.Current Is Nothing Then
            Exit Sub
        End If
        If TypeOf bs.Current Is System.ComponentModel.INotifyPropertyChanged Then
            Dim myObject As System.ComponentModel.INotifyPropertyChanged = CType(bs.Current, System.ComponentModel.INotifyPropertyChanged)
            ' Removing the handler first means a repeated CurrentItemChanged for the same object
            ' attaches it only once. Removing a handler that is not attached does nothing.
            RemoveHandler myObject.PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
            AddHandler myObject.PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
        End If

    End Sub
    Private Sub ErrorProviderHandlesNotifyPropertyChanged(ByVal myObject As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        ' Captured before the error icons are set and refocused at the end, so the user's focus is
        ' put back afterwards.
        Dim activeTBox As Gizmox.WebGUI.Forms.Control = ActiveControl

        If Not TypeOf myObject Is System.ComponentModel.IDataErrorInfo Then
            Exit Sub
        End If
        Dim myError As System.ComponentModel.IDataErrorInfo = CType(myObject, System.ComponentModel.IDataErrorInfo)
        If Not TypeOf ErrorProvider1.DataSource Is Gizmox.WebGUI.Forms.BindingSource Then
            Exit Sub
        End If
        Dim b As Gizmox.WebGUI.Forms.BindingSource = CType(ErrorProvider1.DataSource, Gizmox.WebGUI.Forms.BindingSource)

        Dim mb As Gizmox.WebGUI.Forms.Binding
        Dim memb As String

        ' For each bound control, the error text for its bound member is read from the
        ' IDataErrorInfo indexer. An empty string clears that control's icon.
        For Each mb In b.CurrencyManager.Bindings
            memb = mb.BindingMemberInfo.BindingMember

            ErrorProvider1.SetIconPadding(mb.Control, 3)
            ErrorProvider1.SetIconAlignment(mb.Control, Gizmox.WebGUI.Forms.ErrorIconAlignment.MiddleRight)
            ErrorProvider1.SetError(mb.Control, myError(memb))

        Next mb
        If Not activeTBox Is Nothing Then activeTBox.Focus()
    End Sub

    Protected Overrides Function GetDataForBackingTemplate() As List(Of DataTable)
        Dim l As New List(Of DataTable)
        ' Returns an empty list when no header exists yet. Otherwise the factory's tables for the
        ' header are returned.
        If _j IsNot Nothing Then l = BO.DataSetFactory.GetJQDataset(_j)
        Return l
    End Function

    Protected Overrides Sub PushVariablesBacktoTheForm(_variables As Dictionary(Of String, String))
        ' Copies each dictionary entry onto the header property with the same name. The True
        ' argument ignores entries that have no matching property.
        If _j IsNot Nothing Then Csla.Data.DataMapper.Map(_variables, _j, True)
    End Sub


End Class
End Namespace
