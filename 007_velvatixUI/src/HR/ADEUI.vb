' Edits one advance line (ADE) under an advance header (ADHInfo), with the header linked to the
' line by AdvNo. The constructor loads the line and header and Load binds them. The base part then
' drives NewBO, GetBO, DeleteBO, Copy and RouteCommand, and CommitCommand saves using the command
' RouteCommand last stored in WP.Tag. The header is chosen through a ValueSelector named "Select",
' whose result comes back through DialogClosed. Every path ends in BindBO or UpdateHeader, which
' reload _ADH and refresh the header button and navigation.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.HR
Imports Gizmox.WebGUI.Forms

Namespace HR
Public Class ADEUI
    Inherits velvatix.UI.UIGenPart

#Region "Override Properties"
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("ADE")
        End Get
    End Property
    ''' <summary>
    ''' Typed view of the base field _obj, so the base part and this screen always work on the same
    ''' line object.
    ''' </summary>
    Private Property _ADE() As ADE
        Get
            Return Me._obj
        End Get
        Set(value As ADE)
            Me._obj = value
        End Set
    End Property
#End Region

#Region "Local Private Variables"
    Private WithEvents miniSOH As Gizmox.WebGUI.Forms.Button
    'System enter this page if no new BO is created, so either new BO or should be populated.

    ''' <summary>The advance header whose lines the screen shows and new lines go to.</summary>
    Private _ADH As ADHInfo

    ''' <summary>
    ''' Opens on the line the arguments name, else on a blank one, under the advance header the
    ''' arguments hand over (the header screen's Detail), else under the line's own header.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' The button's Name is also the command string that RouteCommand matches, so renaming it
        ' changes routing.
        miniSOH = New Gizmox.WebGUI.Forms.Button With {.Name = "miniSOH"}
        _ADE = ADE.BlankADE
        ' The blank line is used only to call GetBO; when an ID is given, the loaded line replaces
        ' it.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
        If args IsNot Nothing AndAlso TypeOf args.BO Is ADHInfo Then
            _ADH = args.BO
        ElseIf Not String.IsNullOrEmpty(_ADE.AdvNo) Then
            _ADH = ADHInfoList.GetADHInfo(_ADE.AdvNo)
        End If
    End Sub
    Private Sub ADEUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Inserting at index 0 places the header button first among the special buttons.
        _specButtons.insert(0, miniSOH)
        miniSOH.Text = "Select Advance header"
        BindBO()
        If Me._ADE.IsNew Then
            UIAmend()
        Else
            UIReset()
        End If
    End Sub


    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' WP.Tag holds the command RouteCommand stored at its start. In DataAccept state that
        ' command is completed only if SaveADE returns True; otherwise it is executed.
        Dim complete_cmd As Object = WP.Tag
        If Me._state = UIGenPart.State.DataAccept Then
            If Me.SaveADE Then
                Complete(CStr(complete_cmd))
            End If
        Else
            Execute(CStr(complete_cmd))
        End If
    End Sub
#End Region

#Region "Protected Methods"

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' Only commands that change lines clear the cached list; every other command leaves it
            ' untouched.
            Case "Create", "Delete", "Copy", "Amend"
                ADEInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        WP.Tag = cmd
        Try
            Select Case cmd
                Case "Amend", "Delete"
                    If Not Me._ADE Is Nothing Then
                        ' If the header's status check throws, the Catch reports it and the base
                        ' routing never runs. If _ADE is Nothing, the command is ignored.
                        Me._ADE.GetADHInfo.CheckStatusBeforeEditing() 'Only check, not self refresh
                        MyBase.RouteCommand(cmd)
                    End If
                Case miniSOH.Name, "Select"
                    ' The selector is named "Select", and DialogClosed uses that name to pick up
                    ' the chosen AdvNo.
                    ValueSelector.SelectValue(ADHInfoList.GetADHInfoList, Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("ADH")), "Select", Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Existence is checked against the trimmed line number typed in, not against the bound
        ' object.
        Return ADE.Exists(LineNoKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' Without a selected header, the copy stops before any clone is made.
            checkCurrentHeader()
            Me._ADE = Me._ADE.CloneADE(0)
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim retValue As Boolean = False
        Try
            'Must select AD Header before create new ADE.
            checkCurrentHeader()

            Me._ADE = ADE.NewADE(0)
            ' A new line takes its advance number from the header and defaults its expense date to
            ' the header's AdvDate.
            Me._ADE.AdvNo = Me._ADH.AdvNo
            Me._ADE.ExpDate = Me._ADH.AdvDate
            retValue = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return retValue
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim retValue As Boolean = False
        Try
            ' Check first.
            checkCurrentHeader()

            Me._ADE = ADE.GetADE(LineNoKryptonTextBox.Text.Trim)
            retValue = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return retValue
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim retValue As Boolean = False
        Try
            If Not Me._ADE Is Nothing Then
                Me._ADE.GetADHInfo.CheckStatusBeforeEditing() 'Only check, not self refresh
            End If
            ' Deletion uses the trimmed text box value as the key, not the key of the bound _ADE.
            ADE.DeleteADE(LineNoKryptonTextBox.Text.Trim)
            retValue = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return retValue
    End Function

    Private Function SaveADE() As Boolean
        Dim RetValue As Boolean = False
        Try
            ' ApplyEdit commits pending binding edits before Save. On any exception this returns
            ' False, so CommitCommand skips Complete.
            Me._ADE.ApplyEdit()
            Me._ADE.Save()
            RetValue = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex)

        End Try
        Return RetValue
    End Function

    Protected Overrides Sub BindBO()
        ADEBindingSource.DataSource = Me._ADE


        If Not Me._ADH Is Nothing AndAlso Not String.IsNullOrEmpty(Me._ADH.AdvNo) Then
            ' The header is fetched again by number so that the button shows current data, such as
            ' its status image, after saves or changes.
            Me._ADH = ADHInfoList.GetADHInfo(Me._ADH.AdvNo)
        End If
        UpdateHeader()

    End Sub

    Private Sub UpdateHeader()
        If Not Me._ADH Is Nothing AndAlso Not String.IsNullOrEmpty(Me._ADH.AdvNo) Then
            Me.miniSOH.Text = String.Format(SatResourceProxy.ResStr("Advance#:{0}-({1})"), Me._ADH.AdvNo, Me._ADH.EmplCode)
            Me.miniSOH.Image = GetImage_ByStatus(Me._ADH.AdvStatus)

            ' If the bound line belongs to another advance, navigation jumps to the first line.
            ' For example, with header A2 and line A1, GoFirst runs.
            If Not Me._ADE.AdvNo.Equals(Me._ADH.AdvNo) Then
                GoFirst()
            End If
            ShowNavigation()
        Else
            ' With no header, the button prompts for one and the screen goes to the first record.
            Me.miniSOH.Text = SatResourceProxy.ResStr("Select a Advance header")
            GoFirst()
        End If
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.LineNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.ExpDateKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        Me._ADE.CancelEdit()
    End Sub

    Protected Overrides Function myQueryList() As System.Collections.IList
        ' Without a header there is no list to navigate, and Nothing is returned.
        If Not _ADH Is Nothing AndAlso Not String.IsNullOrEmpty(_ADH.AdvNo) Then
            Return ADEInfoList.GetADEInfoListByADH_No(_ADH.AdvNo)
        End If
        Return Nothing
    End Function

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return ADEInfoList.GetADEInfoListByADH_No(Me._ADH.AdvNo).GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            Dim ss As New TIDL(Of ADE)("LineNo", ADE.BlankADE, SatResourceProxy.ResStr("TransferInPrompt"))
            ss._autoIndexColumn = "LineNo"
            ss._start = -1  'can not garantee the start should be 0 or 1, so suggest to use -1 to tell Trans-in logic calc it. 
            ss._seed = -1   'When using the DB field as the calc seed, prefer to use same value as _start. Same as above, so fill -1.
            ss.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

#Region "Private Methods"
    Private Sub miniHeader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miniSOH.Click
        RouteCommand("Select")
    End Sub

    Private Sub checkCurrentHeader()

        ' NewBO, GetBO and Copy call this before using _ADH, so a missing header or a blank AdvNo
        ' reaches the business rule stop instead of reading _ADH.
        If Me._ADH Is Nothing OrElse String.IsNullOrEmpty(Me._ADH.AdvNo) Then
            ExceptionThower.BusinessRuleStop("Please select an Advance header first. (Command S)")
        End If
    End Sub
#End Region

#Region "Dialog Interaction"
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Not Sender Is Nothing Then
                If TypeOf (Sender) Is ValueSelector Then
                    Dim vs As ValueSelector = DirectCast(Sender, ValueSelector)
                    If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        If vs.Name = "Select" Then
                            Dim new_No As String = vs.Code
                            If Not String.IsNullOrEmpty(new_No) Then
                                ' The header is fetched only when none is set or the chosen number
                                ' differs; picking the same advance keeps the current object.
                                ' UpdateHeader runs even when the chosen code is empty.
                                If _ADH Is Nothing Then
                                    _ADH = ADHInfoList.GetADHInfo(new_No)
                                ElseIf Not _ADH.AdvNo.Equals(new_No) Then
                                    _ADH = ADHInfoList.GetADHInfo(new_No)
                                End If
                            End If
                            UpdateHeader()
                        Else
                            MyBase.DialogClosed(Sender, e)
                        End If
                        ' Only OK results from a ValueSelector reach this point. A cancelled
                        ' selector falls through to the later Return, so the base part never sees
                        ' it.
                        Return 'Quit after process.
                    End If
                Else
                    ' Dialogs other than ValueSelector are handled entirely by the base part.
                    MyBase.DialogClosed(Sender, e)
                End If
                Return
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
