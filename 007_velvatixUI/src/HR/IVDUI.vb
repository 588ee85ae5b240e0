' A data-entry screen for interview detail lines (IVD), each tied to one interview held in _info.
' Create, fetch, copy, delete, navigation and criteria definition all call checkCurrentInterview
' first, so none of them proceeds without an interview. RouteCommand stores the command in WP.Tag,
' and CommitCommand later reads it back to save and complete it. Choosing an interview goes
' through a value selector whose result DialogClosed writes into _info. After each change to the
' line, BindBO rebinds the form and refreshes the interview caption.
Imports velvatix.Helper
Imports velvatix.BO.HR
Imports velvatix.UI.UIGenPart
Imports Gizmox.WebGUI.Forms
Imports Csla
Namespace HR
Public Class IVDUI
#Region "Properties"


    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("IVD")
        End Get
    End Property

    Private Property _IVD() As IVD
        Get
            Return _obj
        End Get
        Set(ByVal value As IVD)
            _obj = value
        End Set
    End Property

    Private WithEvents miniInterview As Gizmox.WebGUI.Forms.Button

    ''' <summary>The interview whose detail lines the screen shows and new lines go to.</summary>
    Private _info As ITVInfo

    ''' <summary>
    ''' Opens on the detail line the arguments name, else on a blank one, under the interview the
    ''' arguments hand over, else under the line's own interview.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        miniInterview = New Gizmox.WebGUI.Forms.Button With {.Name = "miniInterview"}
        _IVD = IVD.BlankIVD
        ' Replaces the blank line with the one the arguments name, so _IVD below already refers to
        ' the fetched line.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
        If args IsNot Nothing AndAlso TypeOf args.BO Is ITVInfo Then
            _info = args.BO
        ElseIf _IVD.ItvNo <> 0 Then
            _info = ITVInfoList.GetITVInfo(_IVD.ItvNo)
        End If
    End Sub

#End Region

#Region "Page Life Cycle"

    Private Sub IVDUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '1.Set selection button
        _specButtons.insert(0, miniInterview)
        miniInterview.Text = SatResourceProxy.ResStr("Select Interview")
        miniInterview.Width = 200
        miniInterview.Name = "miniInterview"

        '2.BindBO
        Me.BindBO()

        '3.same reset

        UIReset()

    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' The command that RouteCommand stored in WP.Tag; it is either completed after a
        ' successful save or executed directly.
        Dim cmd = WP.Tag
        If _state = State.DataAccept Then
            '0.Validate
            If SaveIVD() Then
                Complete(cmd)
            Else
                ' A failed save has already been reported by SaveIVD; exiting keeps the screen in
                ' DataAccept so the user can correct and retry.
                Exit Sub
            End If
        Else
            Execute(cmd)
        End If
    End Sub

#End Region

#Region "General Methods"

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Only commands that change which lines exist drop the cached info list, so lists shown
        ' later are rebuilt.
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend" Then
            IVDInfoList.InvalidateCache()
        End If
    End Sub

#End Region

#Region "Overrides UIGenPart"

    ''' <summary>
    ''' Query first, 因为Query要根据Key去perfrom，所以这本来就是定义Query的地方
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub UIDefineCriteria()

        ' Defining criteria without an interview stops here, before the base class sets up the
        ' query.
        checkCurrentInterview()

        MyBase.UIDefineCriteria()

    End Sub

    ''' <summary>
    ''' Entrance for each command
    ''' </summary>
    ''' <param name="cmd"></param>
    ''' <remarks>
    ''' Goal: 1.select empno /none
    ''' </remarks>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        WP.Tag = cmd
        Try

            Select Case cmd
                Case "Next", "Previous", "Last", "First"

                    ' Moving between records needs a current interview.
                    checkCurrentInterview()

                    MyBase.RouteCommand(cmd)
                Case "Create"
                    ' A missing interview, or one with LineNo 0, opens the selector instead. When
                    ' it closes with name "Create", DialogClosed loads the interview and then
                    ' resumes Create.
                    If _info Is Nothing OrElse _info.LineNo = 0 Then
                        velvatix.UI.ValueSelector.SelectValue("ITV", Me, String.Format(Helper.SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("ITV")), cmd, Nothing, Nothing, "")
                    Else
                        MyBase.RouteCommand("Create")
                    End If
                Case miniInterview.Name, "Select"

                    ' Explicit selection always reopens the selector, even when an interview is
                    ' already set.
                    velvatix.UI.ValueSelector.SelectValue("ITV", Me, String.Format(Helper.SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("ITV")), cmd, Nothing, Nothing, "")

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Runs after both success and a reported failure, so the cursor is always reset.
        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Function BOExists() As Boolean

        ' Existence is checked by the key typed in the LineNo box, not by the bound object.
        Return IVD.Exists(LineNoKryptonTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()
        Try
            checkCurrentInterview()

            ' The copy becomes the bound line and the screen enters amend mode; the original line
            ' is not changed.
            Dim clonedIVD As IVD = DirectCast(_IVD, IVD).CloneIVD("0")
            _IVD = clonedIVD

            Me.BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim result = False
        Try
            '1.Checking
            checkCurrentInterview()

            '2.Creating
            _IVD = IVD.NewIVD("0")
            ' Safe to dereference because checkCurrentInterview above guarantees a non-zero
            ' interview; it ties the new line to that interview.
            _IVD.ItvNo = _info.LineNo

            result = True

            '4.Bind
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim result = False
        Try

            checkCurrentInterview()

            ' Fetches by the key in the LineNo box and rebinds only when the fetch does not throw.
            _IVD = IVD.GetIVD(LineNoKryptonTextBox.Text.Trim())
            result = True

            Me.BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim result = False
        Try
            checkCurrentInterview()

            ' Deletes by key only; _IVD still holds the old object afterwards.
            IVD.DeleteIVD(LineNoKryptonTextBox.Text.Trim())

            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Private Function SaveIVD() As Boolean
        Dim result = False
        Try
            ' ApplyEdit commits the pending edit level before Save. The instance that Save returns
            ' replaces _IVD and is rebound.
            DirectCast(_IVD, Csla.Core.BusinessBase).ApplyEdit()
            _IVD = _IVD.Save()
            result = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Sub BindBO()
        ' Every load, create, copy and save ends here, which keeps the binding and the interview
        ' caption in step.
        IVDBindingSource.DataSource = _IVD
        Me.UpdateITV()
    End Sub

    Private Sub UpdateITV()
        If Not _info Is Nothing Then
            ' Caption built from the interview's number, candidate name and code.
            miniInterview.Text = String.Format("Interview No:{0} of {1}({2})", _info.LineNo, _info.CddName, _info.CddCode)
            ShowNavigation()
        Else
            miniInterview.Text = SatResourceProxy.ResStr("Please select an interview first. (Command S)")
        End If
    End Sub

    Protected Overrides Sub FocusFirstKey()
        LineNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        RoundNoKryptonTextBox.Focus()
    End Sub


    ''' <summary>
    ''' Rolls the bound line back to its last applied edit level.
    ''' </summary>
    Protected Overrides Sub CancelEdit()
        DirectCast(_IVD, Csla.Core.BusinessBase).CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Dim result As List(Of DataTable)
        Dim rawData As IList = myQueryList()
        ' When no interview is set, myQueryList returns Nothing; the empty list still lets the
        ' shredder build the table columns.
        If rawData Is Nothing Then rawData = velvatix.BO.HR.IVDInfoList.EmptyIVDInfoList() '先确保Empty List可以提供FieldInfo
        Dim shredder As New velvatix.BO.ObjectShredder(Of IVDInfo)()
        result = New List(Of DataTable)
        result.Add(shredder.Shred(rawData, Nothing, LoadOption.OverwriteChanges))
        Return result
    End Function

    Protected Overrides Function myQueryList() As IList
        ' Report and query rows are limited to the lines of the current interview.
        If Not _info Is Nothing Then
            Return IVDInfoList.GetIVDInfoListByItvNo(_info.LineNo)
        Else
            SendMsg(SatResourceProxy.ResStr("Please select an interview first. (Command S)"))
            Return Nothing
        End If
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' Errors while building or showing the transfer dialog are reported rather than
            ' raised.
            Dim tiDL As New TIDL(Of IVD)("LineNo", IVD.BlankIVD(), SatResourceProxy.ResStr("TransferInPrompt")) With {._autoIndexColumn = "LineNo", ._start = -1, ._seed = -1}
            tiDL.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region

#Region "Specific function from here"

    Private Sub checkCurrentInterview()
        ' A missing interview and one with LineNo 0 count the same; EmptyITVInfo(0) from
        ' DialogClosed produces the latter.
        If _info Is Nothing OrElse _info.LineNo = 0 Then
            Helper.ExceptionThower.BusinessRuleStop("Please select an interview first.")
        End If
    End Sub

#End Region

#Region "MiniUIGenPart"

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
        ' Only value-selector dialogs are handled here; every other dialog goes to the base class.
        If Not Sender Is Nothing AndAlso TypeOf Sender Is ValueSelector Then

            Dim vs As ValueSelector = DirectCast(Sender, velvatix.UI.ValueSelector)

            If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then

                ' Closing of the selector opened by Create: a picked interview becomes current and
                ' Create is resumed.
                If vs.Name = "Create" Then

                    Dim Value = vs.Code

                    If Not System.String.IsNullOrEmpty(Value) Then
                        If _info Is Nothing Then
                            _info = ITVInfoList.GetITVInfo(Value.ToInteger())
                        Else
                            ' Re-fetches only when the picked number differs from the current one;
                            ' CInt fails on a non-numeric code.
                            If Not _info.LineNo.Equals(Value.ToInteger()) Then
                                _info = ITVInfoList.GetITVInfo(CInt(Value))
                            End If
                        End If
                        Me.UpdateITV()
                        MyBase.RouteCommand("Create")
                    Else
                        ' An empty pick leaves an interview with LineNo 0, so a later Create opens
                        ' the selector again.
                        _info = ITVInfo.EmptyITVInfo(0)
                        Me.UpdateITV()
                    End If

                ElseIf (vs.Name = "Select" OrElse vs.Name = miniInterview.Name) Then

                    Dim Value = vs.Code

                    If Not System.String.IsNullOrEmpty(Value) Then
                        If _info Is Nothing Then
                            _info = ITVInfoList.GetITVInfo(Value.ToInteger())
                        Else
                            If Not _info.LineNo.Equals(Value.ToInteger()) Then
                                _info = ITVInfoList.GetITVInfo(CInt(Value))
                            End If
                        End If
                    Else
                        _info = ITVInfo.EmptyITVInfo(0)
                    End If
                    Me.UpdateITV()

                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                ' Any non-OK close of a value selector shows this message, whichever selector it
                ' was.
                SendMsg(SatResourceProxy.ResStr("Please select an employee first"))
            End If
        Else
            MyBase.DialogClosed(Sender, e)
        End If
    End Sub

#End Region

End Class
End Namespace
