' Edits the line records of one selected header (_rqh) on a screen built on the UIGenPart base,
' which drives the commands and the edit states. The header is picked in a ValueSelector dialog,
' opened by the extra button or the "Select" command; DialogClosed stores the choice in _rqh and
' relabels the button. New lines take their RfqNo from _rqh, and the list query filters on it, so
' both need a header first. BindBO points the binding source at _RQD and refreshes _rqh from the
' line. A commit in the DataAccept state saves through SaveRQD.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.Helper
Imports System.Web.HttpUtility
Imports velvatix.UI.UIControlFactory
Imports velvatix.Data
Imports Gizmox.WebGUI.Common.Interfaces
Imports System.Data.SqlClient

Namespace PO
Public Class RQDUI
    Inherits velvatix.UI.UIGenPart

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("RQD")
        End Get
    End Property
    ''' <summary>
    ''' Typed view of the inherited _obj field, so whatever is assigned here is the object the base
    ''' class's commands work on.
    ''' </summary>
    Private Property _RQD As velvatix.BO.PO.RQD
        Get
            Return CType(_obj, velvatix.BO.PO.RQD)
        End Get
        Set(ByVal value As velvatix.BO.PO.RQD)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Created in code, not by the designer, and added to the special buttons at Load; RouteCommand
    ''' maps its Name to the header selector.
    ''' </summary>
    Private WithEvents miniPRH As Gizmox.WebGUI.Forms.Button
    ''' <summary>The quotation whose lines the screen keeps.</summary>
    Private _rqh As velvatix.BO.PO.RQHInfo

    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        miniPRH = New Gizmox.WebGUI.Forms.Button With {.Name = "miniPRH"}
        ' BindBO and DecorateLabels read _RQD during Load, so it must hold an object even when no
        ' id is passed.
        _RQD = velvatix.BO.PO.RQD.BlankRQD()
        ' An id among the arguments opens that line; one not found leaves the blank one.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _RQD = velvatix.BO.PO.RQD.GetBO(args.ID)
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub RQDUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Index 0 puts this button ahead of any special buttons already in the list.
        _specButtons.Insert(0, miniPRH)
        miniPRH.Text = "Select PR"

        BindBO()
        UIReset()

        DecorateLabels()

    End Sub

    ''' <summary>
    ''' Follows the chain line → header by RfqNo → request header by PrNo → request type by ReqType.
    ''' Each of the ten captions PrVal0 to PrVal9 then drives its textbox and label pair. For
    ''' example, if PrVal3 is "Colour" and PrVal4 is empty, the Val3 pair shows with the label
    ''' "Colour" and the Val4 pair is hidden.
    ''' </summary>
    Private Sub DecorateLabels()

        Dim rqhInfo As velvatix.BO.PO.RQHInfo = velvatix.BO.PO.RQHInfoList.GetRQHInfo(_RQD.RfqNo)
        Dim prhInfo As velvatix.BO.PO.PRHInfo = velvatix.BO.PO.PRHInfoList.GetPRHInfo(rqhInfo.PrNo)
        Dim prtInfo As velvatix.BO.PO.PRTInfo = velvatix.BO.PO.PRTInfoList.GetPRTInfo(prhInfo.ReqType)

        If String.IsNullOrEmpty(prtInfo.PrVal0) Then
            Val0KryptonTextBox.Visible = False
            Val0Label.Visible = False
        Else
            Val0KryptonTextBox.Visible = True
            Val0Label.Visible = True
            Val0Label.Text = prtInfo.PrVal0
        End If

        If String.IsNullOrEmpty(prtInfo.PrVal1) Then
            Val1KryptonTextBox.Visible = False
            Val1Label.Visible = False
        Else
            Val1KryptonTextBox.Visible = True
            Val1Label.Visible = True
            Val1Label.Text = prtInfo.PrVal1
        End If

        If String.IsNullOrEmpty(prtInfo.PrVal2) Then
            Val2KryptonTextBox.Visible = False
            Val2Label.Visible = False
        Else
            Val2KryptonTextBox.Visible = True
            Val2Label.Visible = True
            Val2Label.Text = prtInfo.PrVal2
        End If

        If String.IsNullOrEmpty(prtInfo.PrVal3) Then
            Val3KryptonTextBox.Visible = False
            Val3Label.Visible = False
        Else
            Val3KryptonTextBox.Visible = True
            Val3Label.Visible = True
            Val3Label.Text = prtInfo.PrVal3
        End If

        If String.IsNullOrEmpty(prtInfo.PrVal4) Then
            Val4KryptonTextBox.Visible = False
            Val4Label.Visible = False
        Else
            Val4KryptonTextBox.Visible = True
            Val4Label.Visible = True
            Val4Label.Text = prtInfo.PrVal4
        End If

        If String.IsNullOrEmpty(prtInfo.PrVal5) Then
            Val5KryptonTextBox.Visible = False
            Val5Label.Visible = False
        Else
            Val5KryptonTextBox.Visible = True
            Val5Label.Visible = True
            Val5Label.Text = prtInfo.PrVal5
        End If

        If String.IsNullOrEmpty(prtInfo.PrVal6) Then
            Val6KryptonTextBox.Visible = False
            Val6Label.Visible = False
        Else
            Val6KryptonTextBox.Visible = True
            Val6Label.Visible = True
            Val6Label.Text = prtInfo.PrVal6
        End If

        If String.IsNullOrEmpty(prtInfo.PrVal7) Then
            Val7KryptonTextBox.Visible = False
            Val7Label.Visible = False
        Else
            Val7KryptonTextBox.Visible = True
            Val7Label.Visible = True
            Val7Label.Text = prtInfo.PrVal7
        End If

        If String.IsNullOrEmpty(prtInfo.PrVal8) Then
            Val8KryptonTextBox.Visible = False
            Val8Label.Visible = False
        Else
            Val8KryptonTextBox.Visible = True
            Val8Label.Visible = True
            Val8Label.Text = prtInfo.PrVal8
        End If

        If String.IsNullOrEmpty(prtInfo.PrVal9) Then
            Val9KryptonTextBox.Visible = False
            Val9Label.Visible = False
        Else
            Val9KryptonTextBox.Visible = True
            Val9Label.Visible = True
            Val9Label.Text = prtInfo.PrVal9
        End If
    End Sub

#Region "UI Events"

    ''' <summary>
    ''' Offers the header selector when no header is set, and the base call runs whether or not one
    ''' was chosen.
    ''' </summary>
    Protected Overrides Sub UIDefineCriteria()
        checkCurrentRQH()
        MyBase.UIDefineCriteria()
    End Sub

    Protected Overrides Sub UIAmend()
        checkCurrentRQH()
        MyBase.UIAmend()
    End Sub

    ''' <summary>
    ''' A header counts as missing when _rqh is Nothing or has an empty RfqNo; routing "Select" then
    ''' opens the picker.
    ''' </summary>
    Private Sub checkCurrentRQH()
        If _rqh Is Nothing OrElse String.IsNullOrEmpty(_rqh.RfqNo) Then
            RouteCommand("Select")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' WP.Tag holds the command that RouteCommand stored. In DataAccept the line is saved, and
    ''' Complete runs only if the save succeeded, so a failed save leaves the command open.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As String = WP.Tag
        If _state = State.DataAccept Then
            If SaveRQD() Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
        End If
    End Sub

    ''' <summary>
    ''' Only these four commands change stored lines, so only they clear the cached line list.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        If cmd = "Create" OrElse cmd = "Delete" _
            OrElse cmd = "Copy" OrElse cmd = "Amend" Then
            velvatix.BO.PO.RQDInfoList.InvalidateCache()
        End If
    End Sub

    ''' <summary>
    ''' The command goes into WP.Tag before dispatch so CommitCommand can read it later. The button
    ''' and "Select" both open the header picker, and any error is shown through SendMsg.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        WP.Tag = cmd
        Try
            Select Case cmd
                Case miniPRH.Name, "Select"
                    ValueSelector.SelectValue("RQH", Me, _
                                              String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("PRH")), "Select", Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#Region "Implement databinding"

    ''' <summary>
    ''' Checks for a line whose key matches the trimmed line-number text.
    ''' </summary>
    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.PO.RQD.Exists(LineNoKryptonTextBox.Text.Trim)
    End Function

    ''' <summary>
    ''' The clone is bound and then amended, and amending asks for a header first when none is set.
    ''' </summary>
    Protected Overrides Sub Copy()
        Try
            Dim oObject As velvatix.BO.PO.RQD = _RQD.CloneRQD(0)
            _RQD = oObject
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False without creating anything when no header is chosen after the selector is
    ''' offered. The new line's RfqNo comes from _rqh, which ties it to that header and to the
    ''' filtered list.
    ''' </summary>
    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            checkCurrentRQH()
            If _rqh Is Nothing OrElse String.IsNullOrEmpty(_rqh.RfqNo) Then
                Return ret
            End If
            _RQD = velvatix.BO.PO.RQD.NewRQD(0)
            _RQD.RfqNo = _rqh.RfqNo
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Loads by the trimmed line number even if no header is set; on failure _RQD keeps its
    ''' previous object and False is returned.
    ''' </summary>
    Protected Overrides Function GetBO() As Boolean
        Dim ret As Boolean = False
        Try
            checkCurrentRQH()
            _RQD = velvatix.BO.PO.RQD.GetBO(LineNoKryptonTextBox.Text.Trim)
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' True only when the delete call raised no exception; the screen is not rebound here.
    ''' </summary>
    Protected Overrides Function DeleteBO() As Boolean
        Dim ret As Boolean = False
        Try
            velvatix.BO.PO.RQD.DeleteRQD(LineNoKryptonTextBox.Text.ToInteger)
            ret = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' ApplyEdit commits pending edits before saving. The object Save returns replaces _RQD and is
    ''' rebound, so later edits act on it. On failure the old object stays and False stops
    ''' CommitCommand from completing.
    ''' </summary>
    Private Function SaveRQD() As Boolean
        Dim ret As Boolean = False
        Try
            _RQD.ApplyEdit()
            _RQD = _RQD.Save()
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' _rqh is refreshed only when the line carries an RfqNo, so a blank line keeps the header
    ''' chosen earlier.
    ''' </summary>
    Protected Overrides Sub BindBO()
        RQDBindingSource.DataSource = _RQD
        If Not String.IsNullOrEmpty(_RQD.RfqNo) Then
            _rqh = velvatix.BO.PO.RQHInfoList.GetRQHInfo(_RQD.RfqNo)
        End If

        UpdatePRH()

    End Sub

    ''' <summary>
    ''' With a header the button reads "Description (RfqNo)": a description "Pumps" with RfqNo "R12"
    ''' gives "Pumps (R12)", and navigation is shown. Without one it reads the resource text for
    ''' "Select a RFQ".
    ''' </summary>
    Private Sub UpdatePRH()
        If _rqh IsNot Nothing AndAlso Not String.IsNullOrEmpty(_rqh.RfqNo) Then
            miniPRH.Text = String.Format("{0} ({1})", _rqh.Description, _rqh.RfqNo)
            ShowNavigation()
        Else
            miniPRH.Text = SatResourceProxy.ResStr("Select a RFQ")
        End If
    End Sub

    ''' <summary>
    ''' Without a header no query runs: the user gets a message and the base receives Nothing.
    ''' </summary>
    Protected Overrides Function myQueryList() As System.Collections.IList
        If _rqh IsNot Nothing AndAlso Not String.IsNullOrEmpty(_rqh.RfqNo) Then

            Return velvatix.BO.PO.RQDInfoList.GetRQDInfoListByRfqNo(_rqh.RfqNo)
        Else
            SendMsg(SatResourceProxy.ResStr("Please select an PR first. (Command S)"))
            Return Nothing
        End If
    End Function

    Protected Overrides Sub FocusFirstKey()
        LineNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        ItemNoKryptonTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Drops unapplied edits on the current line object.
    ''' </summary>
    Protected Overrides Sub CancelEdit()
        _RQD.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return velvatix.BO.PO.RQDInfoList.GetMyReportDataset()
    End Function

#End Region

    ''' <summary>
    ''' Opens the transfer-in dialog for line objects, keyed and auto-indexed on LineNo, with a
    ''' blank line as its template.
    ''' </summary>
    Protected Overrides Sub TransferIn()
        Try
            Dim tif As New velvatix.UI.TIDL(Of velvatix.BO.PO.RQD)("LineNo", velvatix.BO.PO.RQD.BlankRQD, SatResourceProxy.ResStr("TransferInPrompt"))
            tif._autoIndexColumn = "LineNo"
            tif._seed = -1
            tif._start = -1
            tif.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Only a ValueSelector closed with OK and named "Select" is handled here; other selectors that
    ''' close with OK, and every non-selector sender, go to the base. A selector closed any other
    ''' way is ignored. The header is fetched again only when the code differs: with R12 current,
    ''' picking R12 keeps it and picking R15 loads R15. An empty code clears the header.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf (Sender) Is velvatix.UI.ValueSelector Then
                Dim vs As velvatix.UI.ValueSelector = DirectCast(Sender, velvatix.UI.ValueSelector)
                If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If vs.Name = "Select" Then
                        Dim rfqNo As String = vs.Code
                        If Not String.IsNullOrEmpty(rfqNo) Then
                            If _rqh Is Nothing Then
                                _rqh = velvatix.BO.PO.RQHInfoList.GetRQHInfo(rfqNo)
                            ElseIf Not _rqh.RfqNo.Equals(rfqNo) Then
                                _rqh = velvatix.BO.PO.RQHInfoList.GetRQHInfo(rfqNo)
                            End If
                        Else
                            _rqh = Nothing
                        End If
                        UpdatePRH()
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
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
