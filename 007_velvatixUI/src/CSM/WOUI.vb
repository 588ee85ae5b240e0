' Keeps a single business object in _WO, binds it to WOBindingSource, and lets the UIGenPart base
' class drive it through the overridden NewBO, GetBO, DeleteBO, Copy, BindBO and CancelEdit hooks.
' Load adds the permitted mini buttons to the navigator, then binds and resets the form.
' RouteCommand sends mini-button clicks to the matching part and sends print and export commands
' to FlexcelReport_Asked. Create takes a detour: with several types it opens a ValueSelector, and
' the choice comes back through DialogClosed into NewBO_Asked. A commit in the DataAccept state
' saves before completing, and commands that change records clear the WOInfoList cache.
Imports System.Windows.Forms.Keys
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.CSM
Imports velvatix.Helper

Imports velvatix.UsrMan
Imports velvatix.UI.DataGridSheetHelper
Namespace CSM
Public Class WOUI
    Inherits UIGenPart

    ''' <summary>
    ''' These are built in the constructor but shown only when permitted; their Name strings are the
    ''' command keys matched in RouteCommand.
    ''' </summary>
    Private WithEvents miniWOE As Button
    Private WithEvents miniWOP As Button
    Private WithEvents miniWOL As Button

    ''' <summary>
    ''' Type code for the next new record, set while routing Create or in DialogClosed and read by
    ''' NewBO.
    ''' </summary>
    Private _woType As String

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("WO")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base _obj, so assigning here replaces what the base class works with;
    ''' callers follow it with BindBO to refresh the bindings.
    ''' </summary>
    Private Property _WO() As WO
        Get
            Return CType(_obj, WO)
        End Get
        Set(ByVal Value As WO)
            _obj = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens the work order handed over (a new one of a type, from the inquiry) or the one the id
    ''' names; without either a blank order. The buttons to its events, labour and parts lines go
    ''' beside the navigator.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        miniWOE = New Button With {.Name = "miniWOE"}
        miniWOP = New Button With {.Name = "miniWOP"}
        miniWOL = New Button With {.Name = "miniWOL"}
        ' Starting from a blank object keeps _WO set even when args is Nothing or the lookup below
        ' fails, since that failure is only logged.
        _WO = WO.BlankWO()
        If args Is Nothing Then Return
        If TypeOf args.BO Is WO Then
            _WO = DirectCast(args.BO, WO)
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            Try
                _WO = _WO.GetBO(args.ID)
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub WOUI_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Dim terms = SatResourceProxy.UserVocabulary

        ' Each permitted button is inserted at index 0, pushing earlier ones right, so with all
        ' three allowed the order ends as miniWOP, miniWOL, miniWOE.
        If Permission.isPermited(spcExtensions.ToClassSchemaName(GetType(WOE))) Then
            miniWOE.Image = velvatixRes.ResImg("miniWOE", False, Nothing)
            _specButtons.Insert(0, miniWOE)
        End If

        If Permission.isPermited(spcExtensions.ToClassSchemaName(GetType(WOL))) Then
            miniWOL.Image = velvatixRes.ResImg("miniWOL", False, Nothing)
            _specButtons.Insert(0, miniWOL)
        End If

        If Permission.isPermited(spcExtensions.ToClassSchemaName(GetType(WOP))) Then
            miniWOP.Image = velvatixRes.ResImg("miniWOP", False, Nothing)
            _specButtons.Insert(0, miniWOP)
        End If

        BindBO()
        UIReset()

    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit

        ' The command text is taken from WP.Tag before deciding whether to save first.
        Dim cmd = WP.Tag

        If _state = velvatix.UI.UIGenPart.State.DataAccept Then

            ' The command is completed only if the save succeeded; on failure SaveWO has already
            ' shown the error and the command stays pending.
            If SaveWO() Then
                Me.Complete(cmd)
            End If
        Else
            Me.Execute(cmd)
        End If

    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Only commands that add, remove or change records clear the cache, so later GetWOInfo
        ' calls read fresh entries.
        Select Case cmd
            Case "Create", "Delete", "Copy", "Amend"
                WOInfoList.InvalidateCache()
        End Select
    End Sub

    Private Sub FlexcelReport_Asked(ByVal cmd As String, ByVal pTemplate As String)
        If _WO IsNot Nothing AndAlso
            Not String.IsNullOrEmpty(pTemplate) Then

            Me.Cursor = Cursors.WaitCursor

            ' Report tables come from the info entry for the current WoId, not from the bound
            ' object.
            Dim woInfo = WOInfoList.GetWOInfo(_WO.WoId)

            Dim dt As List(Of DataTable) = woInfo.MyFormDataSet
            Dim t As String


            Dim t2 As String

            ' Print hands the tables and template code to the DGUI part, ExcelF writes a file and
            ' opens it, and Word writes an RTF report and passes it to DownloadGateway.
            Select Case cmd
                Case "Print"
                    MyBase.SendCmd("DGUI", New RD_ParamsBag() With {.Data = dt, .RdCode = pTemplate})

                Case "ExcelF"
                    t = BO.FlexelReporter.CreateReport(dt, pTemplate, Nothing)
                    SendMsg(SatResourceProxy.ResStr("Your report has been written to the Excel file {0}.xls. Openning {0}.xls ..."), pTemplate)
                    Process_Start(t)
                Case "Word"
                    t2 = BO.RtfReporter.CreateReport(dt, pTemplate, Nothing)
                    SendMsg(SatResourceProxy.ResStr("Your report has been written to the Word file {0}.doc. Openning {0}.doc ..."), pTemplate)
                    DownloadGateway.Start(t2, Me)
            End Select

            Me.Cursor = Cursors.Arrow
        Else
            SendMsg(SatResourceProxy.ResStr("No Template defined"))
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd

                ' Each mini button sends the info entry for the current WoId to the part named
                ' after it.
                Case miniWOP.Name
                    MyBase.SendCmd("WOP", WOInfoList.GetWOInfo(_WO.WoId))

                Case miniWOL.Name
                    MyBase.SendCmd("WOL", WOInfoList.GetWOInfo(_WO.WoId))

                Case miniWOE.Name
                    MyBase.SendCmd("WOE", WOInfoList.GetWOInfo(_WO.WoId))

                Case "Create"
                    ' 可以让用户选择cteate 的worType
                    Dim woTypeLst = WOTInfoList.GetWOTInfoList()

                    ' With exactly one type it is used without a prompt; with several a selector
                    ' named NewBO opens and creation resumes in DialogClosed; with none the type
                    ' is an empty string.
                    If woTypeLst.Count = 1 Then
                        _woType = woTypeLst(0).WoType
                        MyBase.RouteCommand(cmd)

                    ElseIf woTypeLst.Count > 1 Then
                        ValueSelector.SelectValue(woTypeLst, Me, "Select WO type", "NewBO", Nothing, Nothing, "")
                    Else
                        _woType = String.Empty
                        MyBase.RouteCommand(cmd)
                    End If

                Case "Print", "Word", "ExcelF"

                    If _WO IsNot Nothing Then
                        ' The template comes from the type of the object currently shown.
                        Dim t = _WO.GetWoType.DocTemplate
                        FlexcelReport_Asked(cmd, t)
                    End If

                Case Else
                    MyBase.RouteCommand(cmd)

            End Select

        Catch ex As Exception
            ' Errors are logged rather than shown, and the cursor reset below runs whether or not
            ' one occurred.
            TextLogger.Log(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Sub UIAmend()
        ' The status check runs before the base class switches the form into editing.
        If _WO IsNot Nothing Then _WO.CheckStatusBeforeEditing()
        MyBase.UIAmend()
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return WO.Exists(WoIdKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone replaces the current object and goes straight into amend, so the user
            ' edits the copy before it is saved.
            Dim lWO = _WO.CloneWO(0)
            _WO = lWO
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim lStatus As Boolean = False

        Try
            _WO = WO.NewWO(0)
            ' Uses the type chosen during Create routing, so a NewBO call without that routing
            ' reuses whatever type was last set.
            _WO.WoType = _woType
            _WO.ApplyPreset()
            lStatus = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return lStatus
    End Function

    ''' <summary>
    ''' Reached from DialogClosed; unlike NewBO it enters amend mode and moves focus itself, because
    ''' the base create path was not taken.
    ''' </summary>
    Private Function NewBO_Asked(ByVal pWoType As String) As Boolean
        Dim lStatus As Boolean = False

        _WO = WO.NewWO(0)
        _WO.WoType = pWoType
        _WO.ApplyPreset()
        lStatus = True
        BindBO()

        Me.UIAmend()

        FocusDataFields()


        Return lStatus
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim lStatus As Boolean = False

        Try
            ' CInt on the trimmed key text throws on non-numeric input; the message is shown,
            ' False is returned and _WO keeps its previous value.
            _WO = WO.GetWO(CInt(WoIdKryptonTextBox.Text.Trim))
            lStatus = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return lStatus
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim lStatus As Boolean = False

        Try
            ' The bound object is left as it is; only the success flag reports the deletion.
            WO.DeleteWO(CInt(WoIdKryptonTextBox.Text.Trim))
            lStatus = True
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return lStatus
    End Function

    Private Function SaveWO() As Boolean
        Dim lStatus As Boolean = False

        Try
            ' Pending edits are applied before saving, and the result is rebound only after Save
            ' returns.
            _WO.ApplyEdit()

            _WO.Save()
            lStatus = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return lStatus
    End Function


    Protected Overrides Sub BindBO()
        WOBindingSource.DataSource = _WO
    End Sub

    Protected Overrides Sub FocusFirstKey()
        ReferenceNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        ' The form is selected before the text box so that focus can move into it.
        Me.Select()
        ReferenceNoKryptonTextBox.Focus()
        ReferenceNoKryptonTextBox.Select()
    End Sub

    Protected Overrides Sub CancelEdit()
        _WO.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Return WOInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog keys rows on WoId and uses a blank object as its template.
            Dim ti As New TIDL(Of WO)("WoId", WO.BlankWO, SatResourceProxy.ResStr("TransferInPrompt"))
            ti._autoIndexColumn = "WoId"
            ti._seed = -1
            ti._start = -1
            ti.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' A ValueSelector is handled here only when it returns OK; a cancelled selector does
            ' nothing, and any other sender goes to the base class.
            If Sender IsNot Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
                Dim vs = CType(Sender, ValueSelector)
                If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If vs.Name = "NewBO" Then
                        Dim cmd = vs.Code
                        Dim wotInfo As WOTInfo = Nothing
                        ' The code is accepted only if WOTInfoList knows it; an unknown code
                        ' creates nothing.
                        If WOTInfoList.ContainsCode(cmd, wotInfo) Then
                            _woType = cmd
                            NewBO_Asked(_woType)
                        End If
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
