' Maintains the entries of lookup categories on one screen. It holds a single LOOKUP object in the
' base class's _obj, bound through LOOKUPBindingSource, plus the current category code and its
' CATEGORYInfo. UIGenPart drives the commands, and this class supplies the create, fetch, copy,
' delete and save steps; each one checks the category first and then calls BindBO. BindBO keeps
' _currentCategory in step with the object's LookupCategory and refreshes the category button, so
' any swap of the current object should go through it. A category picked in the ValueSelector
' dialog arrives through DialogClosed.
Imports velvatix.Helper
Imports velvatix.BO

Public Class LOOKUPUI
    Inherits UIGenPart

    ''' <summary>The category whose entries the screen keeps.</summary>
    Private _currentCategory As String = String.Empty

    ''' <summary>
    ''' Opens on the entry the arguments name ("category:code"), else on a new entry of the
    ''' category they name (how a list's Create opens it).
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        miniCategory = New Gizmox.WebGUI.Forms.Button With {.Name = "miniCategory"}
        ' A missing args or ID gives an empty id, which opens a blank entry with no category.
        Dim id As String = If(args Is Nothing, String.Empty, StrUtilities.Nz(args.ID, String.Empty))
        ' An ID with a colon is a full key. Anything else is only a category code, so "CITY" opens
        ' a blank entry in CITY. In the colon branch _currentCategory stays empty until BindBO
        ' fills it from the loaded object.
        If id.Contains(":") Then
            _LOOKUP = LOOKUP.GetBO(id)
        Else
            _currentCategory = id
            _LOOKUP = LOOKUP.BlankLOOKUP(id)
        End If
    End Sub
  
    Public Overrides Function GetIdValue() As Object
        Return "LOOKUPUI"
    End Function
    '********************************
    ' 1. Part Header
    '********************************
    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            Return SatResourceProxy.ResStr("Category")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Maintain Lookup Lists")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("LookupList", False, Nothing)
        End Get
    End Property

    '********************************
    ' 2. UI Special
    '********************************
    Private WithEvents miniCategory As Gizmox.WebGUI.Forms.Button
    
    ''' <summary>
    ''' Typed view over the base class's _obj. Every read and replacement of the current object in
    ''' this class goes through it.
    ''' </summary>
    Private Property _LOOKUP() As LOOKUP
        Get
            Return Me._obj
        End Get
        Set(ByVal value As LOOKUP)
            Me._obj = value
        End Set
    End Property

    Private Sub LOOKUPUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Inserted at index 0, so the category button comes first among the special buttons.
        Me._specButtons.insert(0, miniCategory)
        miniCategory.Text = "Select Employee"
        miniCategory.Width = 200
        ' Runs before UIAmend, because UIAmend reads _currentCategory, which BindBO sets when the
        ' entry was opened by its full key.
        Me.BindBO()

        'check the whether user select the one record from a list
        If _LOOKUP.IsNew Then
            Me.UIAmend()
        Else
            Me.UIReset()
        End If

    End Sub


    ' 2.2 Confirm button.
    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' WP.Tag holds the command that RouteCommand stored, so the commit knows which command it
        ' is confirming.
        Dim cmd As Object = Me.WP.Tag
        ' While in DataAccept, the command completes only if the save succeeds. In any other
        ' state, the command is executed directly.
        If _state = State.DataAccept Then
            If SaveLOOKUP() Then
                Me.Complete(CStr(cmd))
            End If
        Else
            Execute(CStr(cmd))
        End If
    End Sub

    '********************************
    '3. UIGenPart Override Methods
    '********************************
    
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' These commands change stored entries, so the cached list is dropped and the next
            ' query reloads it.
            Case "Create", "Delete", "Copy", "Amend"
                LOOKUPInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.WP.Tag = cmd
        Try
            Select Case cmd
                ' The category button and "Select" both open the category picker. DialogClosed
                ' picks up the result by matching the same two names.
                Case miniCategory.Name, "Select"
                    ValueSelector.SelectValue("CAT", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("CAT")), cmd, Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Any failure while routing is reported as a message rather than propagated.
            SendMsg(ex)
        End Try
    End Sub

    '********************************
    '4. Fields and types
    '********************************
    Private _cat As CATEGORYInfo

    '********************************
    '5. UIGenPart Implementation
    '********************************

    ' Check selection, if master category is not selected, raise error message.
    Private Sub checkCurrentCategory()
        ' Two rules apply: a category must be chosen, and a category with a query ID is read-only.
        ' The callers catch the stop and report it through SendMsg, so their operation returns
        ' False.
        If String.IsNullOrEmpty(_currentCategory) Then
            ExceptionThower.BusinessRuleStop("Please select a lookup category first.")
        ElseIf Not String.IsNullOrEmpty(_cat.InfoQdID) Then
            ExceptionThower.BusinessRuleStop("This category is linked to a predefined query. It's read-only lookup.")
        End If
    End Sub

    ' Branch 1
    Protected Overrides Sub UIAmend()
        MyBase.UIAmend()
        ' Limits the code to the category's Len.
        CodeKryptonTextBox.MaxLength = CATEGORYInfoList.GetCATEGORYInfo(_currentCategory).Len
    End Sub

    ' Branch 2
    Protected Overrides Sub UIDefineCriteria()
        ' Criteria entry is refused unless an editable category is chosen.
        checkCurrentCategory()
        MyBase.UIDefineCriteria()
        CodeKryptonTextBox.MaxLength = CATEGORYInfoList.GetCATEGORYInfo(_currentCategory).Len
    End Sub

    ' Branch 3
    Protected Overrides Function myQueryList() As IList
        If Not String.IsNullOrEmpty(_currentCategory) Then
            Return LOOKUPInfoList.GetLOOKUPInfoList_ByCategory(_currentCategory, False)
        Else
            ' With no category, the user gets a message and the query list is Nothing.
            SendMsg(SatResourceProxy.ResStr("Please select a category first. (Command S)"))
            Return Nothing
        End If
    End Function

    '5.3 BO Control
    Protected Overrides Function BOExists() As Boolean
        ' An entry's key is its category plus the trimmed code.
        Return LOOKUP.Exists(_currentCategory, CodeKryptonTextBox.Text.Trim)
    End Function

    'Duplicate the current BO with a new code
    Protected Overrides Sub Copy()
        Try
            checkCurrentCategory()
            ' Clones the current entry under the current category with the typed code. UIAmend
            ' then puts the copy into editing.
            Dim tmp As LOOKUP = _LOOKUP.CloneLOOKUP(_currentCategory, CodeKryptonTextBox.Text.Trim)

            _LOOKUP = tmp

            BindBO()

            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        Dim done As Boolean = False
        Try

            checkCurrentCategory()
            ' done becomes True before BindBO, so a failure in binding is reported but the method
            ' still returns True.
            _LOOKUP = LOOKUP.NewLOOKUP(_currentCategory, CodeKryptonTextBox.Text.Trim)
            done = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return done
    End Function


    Protected Overrides Function GetBO() As Boolean
        Dim ok As Boolean = False
        Try

            checkCurrentCategory()
            _LOOKUP = LOOKUP.GetLOOKUP(_currentCategory, CodeKryptonTextBox.Text.Trim)
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim ok As Boolean = False
        Try

            checkCurrentCategory()
            ' Deletes by category and trimmed code. The displayed object is not rebound
            ' afterwards.
            LOOKUP.DeleteLOOKUP(_currentCategory, CodeKryptonTextBox.Text.Trim)
            ok = True


        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Private Function SaveLOOKUP() As Boolean
        Dim up As Boolean = False
        Try

            ' ApplyEdit commits the pending edits before Save. The object Save returns then
            ' replaces the current one and is rebound, so the screen shows the saved state.
            _LOOKUP.ApplyEdit()
            _LOOKUP = DirectCast(_LOOKUP.Save(), LOOKUP)

            up = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return up
    End Function


    Protected Overrides Sub BindBO()
        ' Rebinding the source makes the screen fields follow the new object.
        LOOKUPBindingSource.DataSource = _LOOKUP
        'refresh category
        _currentCategory = StrUtilities.Nz(_LOOKUP.LookupCategory, _currentCategory)

        ' Called after _currentCategory is refreshed, so the button reflects the object's own
        ' category.
        UpdateCategoryButton()
    End Sub

    '6 UI Extension
    Private Sub UpdateCategoryButton()
        ' Reloads the category info and reshows navigation when no info is held, when its Code is
        ' non-empty, or when its Code differs from _currentCategory.
        If _cat Is Nothing OrElse Not String.IsNullOrEmpty(_cat.Code) OrElse _cat.Code <> _currentCategory Then
            _cat = CATEGORYInfoList.GetCATEGORYInfo(_currentCategory)
            ShowNavigation()
        End If
        ' The label joins the description and query ID with " _". For example, "Cities" and "Q1"
        ' give "Cities _Q1", and with no query ID it reads "Cities _".
        If _cat IsNot Nothing AndAlso Not String.IsNullOrEmpty(_cat.Code) Then
            miniCategory.Text = String.Format("{0} _{1}", _cat.Description, _cat.InfoQdID)
        Else
            miniCategory.Text = SatResourceProxy.ResStr("Click here to select a category")
        End If

    End Sub

    Protected Overrides Sub FocusFirstKey()
        CodeKryptonTextBox.Focus()

    End Sub

    Protected Overrides Sub FocusDataFields()
        LookupAltKryptonTextBox.Focus()
    End Sub

    '13. Transaction Change
    Protected Overrides Sub CancelEdit()
        _LOOKUP.CancelEdit()
    End Sub


    '16. Report Methods
    '16.1 Get datasets
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        'always refresh cache
        LOOKUPInfoList.InvalidateCache()

        ' Takes the current category's entries after the cache reset above, so the report reflects
        ' stored data rather than a stale list.
        Dim obs As Generic.List(Of LOOKUPInfo) = LOOKUPInfoList.GetLOOKUPInfoList_ByCategory(_currentCategory, False).ToList

        ' create a reader based on typelist object and convert it to a datatable 
        Dim shredder As New ObjectShredder(Of LOOKUPInfo)()

        Dim rptDataSet As New List(Of DataTable)
        ' The report gets a single table with one row per entry.
        rptDataSet.Add(shredder.Shred(obs, Nothing, LoadOption.OverwriteChanges))

        Return rptDataSet
    End Function

    '17. Transfer In and Transfer out
    Protected Overrides Sub TransferIn()
        Try
            LOOKUPInfoList.InvalidateCache()
            ' The transfer dialog keys rows by LookupCategory and Code, using a blank entry as its
            ' template. The cache is cleared first so lists reload after the import.
            Dim dl As New TIDL(Of LOOKUP)("LookupCategory", "Code", LOOKUP.BlankLOOKUP(""), SatResourceProxy.ResStr("TransferInPrompt"))
            dl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)

        Try
            ' A closing event with no sender is ignored.
            If Sender Is Nothing Then
                Exit Sub
            End If

            If TypeOf Sender Is ValueSelector Then
                Dim vs As ValueSelector = DirectCast(Sender, ValueSelector)
                Select Case vs.Name
                    Case miniCategory.Name, "Select"
                        ' Only an OK result from the picker changes anything.
                        If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim selectedID As String = vs.ReturnID
                            ' An empty return leaves the category as it was, but the button is
                            ' still refreshed.
                            If Not String.IsNullOrEmpty(selectedID) Then
                                _currentCategory = selectedID
                                If _cat Is Nothing Then
                                    _cat = CATEGORYInfoList.GetCATEGORYInfo(selectedID)
                                Else
                                    If Not _currentCategory.Equals(selectedID) Then
                                        _cat = CATEGORYInfoList.GetCATEGORYInfo(selectedID)
                                    End If
                                End If
                            End If
                            UpdateCategoryButton()
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            Else
                ' Dialogs other than the category picker are left to the base class.
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
