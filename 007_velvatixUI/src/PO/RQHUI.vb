' Edits RQH records, each linked to a PRH the user picks, on top of the generic screen flow of
' UIGenPart. The base class drives commands through RouteCommand, the BO hooks (NewBO, GetBO,
' DeleteBO, Copy) and CommitCommand, while this class holds the bound RQH in the base's _obj and
' the chosen PRHInfo in _prh. _prh is set by a ValueSelector result in DialogClosed or from the
' PrNo of the RQH that BindBO binds, and UpdatePRH shows it on the miniPRH button. Creating,
' amending and defining criteria prompt for a PRH when none is held, and listing returns nothing
' without one.
Imports velvatix.BO.PO
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms


Namespace PO
Public Class RQHUI
    Inherits UIGenPart

#Region " Property "
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("RQH")
        End Get
    End Property

    ''' <summary>
    ''' Typed view of the base class's _obj, so this class and the generic base work on one and the
    ''' same object.
    ''' </summary>
    Private Property _RQH() As velvatix.BO.PO.RQH
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.PO.RQH)
            _obj = value
        End Set
    End Property

#End Region

#Region " UI Handling  "
    ''' <summary>
    ''' Extra button put first among the special buttons on load. Its Name is also the command that
    ''' RouteCommand matches to open the PRH selector, and its text shows the current PRH.
    ''' </summary>
    Private WithEvents miniPRH As Button
    ''' <summary>The requisition whose quotations the screen keeps.</summary>
    Private _prh As PRHInfo

    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        miniPRH = New Button With {.Name = "miniPRH"}
        ' Starting from a blank RQH means BindBO at load always has an object, even with no args
        ' or a failed lookup.
        _RQH = velvatix.BO.PO.RQH.BlankRQH()
        ' A quotation sent with the command (the inquiry's Create and Amend) opens as it is; else an
        ' id among the arguments opens that quotation, and one not found leaves the blank one.
        If args IsNot Nothing AndAlso TypeOf args.BO Is velvatix.BO.PO.RQH Then
            _RQH = CType(args.BO, velvatix.BO.PO.RQH)
        ElseIf args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _RQH = velvatix.BO.PO.RQH.GetRQH(args.ID)
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub RQHUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _specButtons.Insert(0, miniPRH)
        miniPRH.Text() = "Select PR"

        ' BindBO runs before UIReset, so a PRH named by the loaded RQH is already held and shown
        ' on the button.
        BindBO()
        UIReset()

        DecorateLabels()
    End Sub

    Private Sub DecorateLabels()
    End Sub


    Protected Overrides Sub UIDefineCriteria()
        'makesure _prh not empty
        checkCurrentPRH()
        MyBase.UIDefineCriteria()
    End Sub

    Protected Overrides Sub UIAmend()
        'makesure _prh not empty
        checkCurrentPRH()
        MyBase.UIAmend()
    End Sub
    ''' <summary>
    ''' Opens the PRH ValueSelector only when no PRH with a PrNo is held; the choice is handled in
    ''' DialogClosed, not returned here. A failure to open is logged, and the caller carries on.
    ''' </summary>
    Private Sub checkCurrentPRH()
        'makesure _prh not empty
        If _prh Is Nothing OrElse String.IsNullOrEmpty(_prh.PrNo) Then
            Try
                ValueSelector.SelectValue("PRH", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("PRH")), "Select", Nothing, Nothing, "")
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try

        End If
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' RouteCommand stored the command string in WP.Tag, and it is read back so the commit
        ' finishes or replays that same command.
        Dim origCommand As Object = Me.WP.Tag

        ' In DataAccept the command is completed only if the save worked; a failed save skips
        ' Complete. In any other state the stored command is executed again.
        If _state = State.DataAccept Then
            If SaveRQH() Then
                Complete(origCommand)
            End If
        Else
            Me.Execute(origCommand)
        End If
    End Sub
#End Region

#Region "Cache Handling"
    ''' <summary>
    ''' Commands that change the set of RQH records drop the cached RQHInfoList so the next listing
    ''' reloads; any other command keeps the cache.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            Case "Create", "Delete", "Copy", "Amend"
                velvatix.BO.PO.RQHInfoList.InvalidateCache()
        End Select
    End Sub

#End Region

#Region "Command Routing"
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.WP.Tag = cmd

        Try
            Select Case cmd
                Case miniPRH.Name, "Select"
                    ValueSelector.SelectValue("PRH", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("PRH")), "Select", Nothing, Nothing, "")
                    Exit Select

                ' Copies the detail lines of the linked PRH into the current RQH, only when an RQH
                ' exists under the key typed in RfqNo, and reports the count returned.
                Case "Create.FromTemplate"
                    If BOExists() Then
                        Dim qty As Integer = _RQH.CopyRQD_From_PRH()
                        SendMsg(SatResourceProxy.ResStr("'{0}' detail lines created"), qty)
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please select/create a request for quotation first"))
                    End If

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

#Region "BO Handling"

    ''' <summary>
    ''' Existence is judged by the trimmed key in the RfqNo box, not by the bound object.
    ''' </summary>
    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.PO.RQH.Exists(RfqNoKryptonTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the key now typed in RfqNo. It is bound and then opened for
            ' amendment, which again makes sure a PRH is held.
            _RQH = _RQH.CloneRQH(RfqNoKryptonTextBox.Text.Trim)
            BindBO()
            Me.UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim bRet As Boolean = False
        Try
            checkCurrentPRH()

            ' If the prompt has left no PRH with a PrNo, nothing is created and False is returned;
            ' otherwise the new RQH is linked to that PrNo.
            If _prh Is Nothing OrElse String.IsNullOrEmpty(_prh.PrNo) Then
                Return bRet
            End If

            _RQH = velvatix.BO.PO.RQH.NewRQH(RfqNoKryptonTextBox.Text.Trim)

            _RQH.PrNo = _prh.PrNo
            bRet = True

            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return bRet
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim bRet As Boolean = False
        Try
            checkCurrentPRH()

            _RQH = velvatix.BO.PO.RQH.GetRQH(RfqNoKryptonTextBox.Text.Trim)
            bRet = True

            ' BindBO replaces _prh with the PRH named by the loaded RQH's PrNo, so the PRH chosen
            ' before loading can change here.
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return bRet
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim bRet As Boolean = False
        Try
            ' Only the stored record is removed; _RQH and the binding stay as they are.
            velvatix.BO.PO.RQH.DeleteRQH(RfqNoKryptonTextBox.Text.Trim())
            bRet = True

        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return bRet
    End Function


    Private Function SaveRQH() As Boolean
        Dim bRet As Boolean = False
        Try

            ' ApplyEdit commits the open CSLA edit level before saving. Save returns a new object,
            ' so _RQH is replaced and rebound; otherwise the screen would go on editing the
            ' pre-save instance.
            DirectCast(_RQH, Csla.Core.BusinessBase).ApplyEdit()
            _RQH = _RQH.Save()
            bRet = True

            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return bRet
    End Function

    Protected Overrides Sub BindBO()
        RQHBindingSource.DataSource = _RQH
        ' An RQH without a PrNo, such as the blank one, keeps the _prh already chosen, so a PRH
        ' picked before creating survives the rebinding.
        If Not String.IsNullOrEmpty(_RQH.PrNo) Then
            _prh = PRHInfoList.GetPRHInfo(_RQH.PrNo)
        End If
        UpdatePRH()
    End Sub

#End Region


    Private Sub UpdatePRH()
        If _prh IsNot Nothing AndAlso Not String.IsNullOrEmpty(_prh.PrNo) Then
            ' For example, Description "Pumps", ReqType "N", a DateRequest shown as D and PrNo
            ' "PR7" give "Pumps N D-(PR7)".
            miniPRH.Text() = String.Format("{0} {1} {2}-({3})", _prh.Description, _prh.ReqType, _prh.DateRequest, _prh.PrNo)
            ShowNavigation()
        Else
            miniPRH.Text() = SatResourceProxy.ResStr("Select a PR")
        End If
    End Sub

    Protected Overrides Function myQueryList() As System.Collections.IList
        ' The list holds only RQH records of the current PrNo; without a PRH the user is told to
        ' pick one and Nothing is returned.
        If _prh IsNot Nothing AndAlso Not String.IsNullOrEmpty(_prh.PrNo) Then
            Return RQHInfoList.GetRQHInfoListByPrNo(_prh.PrNo)
        End If

        SendMsg(SatResourceProxy.ResStr("Please select an PR first. (Command S)"))
        Return Nothing
    End Function

    Protected Overrides Sub FocusFirstKey()
        Me.RfqNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.RfqDateKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Undoes the pending CSLA edit level on _RQH.
        DirectCast(_RQH, Csla.Core.BusinessBase).CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return RQHInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The TIDL dialog is keyed on the RfqNo field and is given a fresh blank RQH, not the
            ' bound one.
            Dim ln As New TIDL(Of BO.PO.RQH)("RfqNo", velvatix.BO.PO.RQH.BlankRQH(), SatResourceProxy.ResStr("TransferInPrompt"))
            ln.ShowDialog()

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


    Public Overrides Sub DialogClosed(ByVal Sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Only ValueSelector results with OK are handled here. A cancelled selector does
            ' nothing, and any other sender goes to the base class.
            If Sender IsNot Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
                Dim valueSelector As ValueSelector = DirectCast(Sender, ValueSelector)
                If valueSelector.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' A selector named Select sets _prh: an empty code clears it, the PrNo already
                    ' held keeps the current PRHInfo without a lookup, and a different code loads
                    ' that PRH. The button is then refreshed and the base handler is skipped.
                    If valueSelector.Name = "Select" Then
                        Dim selectedCode As String = valueSelector.Code

                        If Not String.IsNullOrEmpty(selectedCode) Then
                            If _prh Is Nothing Then
                                '創建
                                _prh = velvatix.BO.PO.PRHInfoList.GetPRHInfo(selectedCode)
                            ElseIf Not _prh.PrNo.Equals(selectedCode) Then
                                _prh = velvatix.BO.PO.PRHInfoList.GetPRHInfo(selectedCode)
                            End If
                        Else
                            _prh = Nothing
                        End If

                        'menu switch
                        UpdatePRH()
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If

                    Exit Sub
                End If

            Else
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
