' Provides an editing screen for one WDE record, built on the UIGenPart base. The constructor
' loads the record and the Load handler binds it and resets the buttons. Create, fetch, copy,
' delete and existence checks are all keyed on the trimmed text of the code box. Every method that
' replaces the record rebinds it, so the form always shows the current object. The Dictionary
' command opens a ValueSelector, and DialogClosed appends the variable the user picks to the
' expression box.
Namespace WF
Public Class WDEUI
    Inherits UIGenPart
    ''' <summary>
    ''' Reads and writes go straight to the base field _obj, so the base part and this class share
    ''' one object.
    ''' </summary>
    Private Property _WDE() As velvatix.BO.WF.WDE
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.WF.WDE)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' A blank record is set first, so a null args, an empty ID or a failed lookup still leaves
        ' an object to bind. A lookup failure is only logged, not shown.
        _WDE = velvatix.BO.WF.WDE.BlankWDE()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' The ID is trimmed, so " X " looks up "X".
                _WDE = velvatix.BO.WF.WDE.GetWDE(args.ID.Trim)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("WDE")
        End Get
    End Property
    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Expression", False, Nothing)
        End Get
    End Property
    Private Sub WDEUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        BindBO()
        'set buttons
        UIReset()
    End Sub
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object = WP.Tag
        ' In DataAccept state, Complete runs only if the save succeeds. A failed save has already
        ' shown its message and leaves the state unchanged. Any other state executes the command
        ' taken from WP.Tag.
        Select Case _state
            Case UIGenPart.State.DataAccept
                'save the data changed
                If SaveWDE() Then Complete(cmd)
            Case Else
                Execute(cmd)
        End Select
    End Sub
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' Only these four commands clear the cached WDEInfoList; every other command leaves it
            ' as it is.
            Case "Create", "Delete", "Copy", "Amend"
                'Invalidate all WDEInfoList, we might not have those to be refreshed cache there
                'but since it is lost under the scenario of creating a server http session restart (that is when it matters)
                'so no harm in clear it here.
                velvatix.BO.WF.WDEInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Dictionary"
                    'load the WHD and selection
                    If String.IsNullOrEmpty(_WDE.Whd) Then
                        SendCmd("Dictionary is not available if you did not enter the Workflow Code")
                        Exit Sub
                    End If

                    Dim allVar As List(Of SimpleInfo) = _WDE.MyWHDInfo.GetVariables
                    ' cmd ("Dictionary") is passed to the selector, and DialogClosed matches the
                    ' selector by the Name "Dictionary".
                    ValueSelector.SelectValue(allVar, Me, SatResourceProxy.ResStr("Select workflow variable from the list"), cmd, Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Any failure while routing is reported to the user instead of being raised.
            SendMsg(ex)
        End Try

    End Sub

#Region "Data Operations"
    Protected Overrides Function BOExists() As Boolean
        ' Checks by the trimmed code text, the same key that NewBO, GetBO and DeleteBO use.
        Return velvatix.BO.WF.WDE.Exists(WdeCodeKryptonTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The clone takes the code now in the box. If cloning throws, _WDE still holds the
            ' original record.
            Dim satServer As velvatix.BO.WF.WDE = _WDE.CloneWDE(WdeCodeKryptonTextBox.Text.Trim)
            _WDE = satServer
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            _WDE = velvatix.BO.WF.WDE.NewWDE(WdeCodeKryptonTextBox.Text.Trim)
            ' ret is set before rebinding, so the result means the record was created.
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function
    Protected Overrides Function GetBO() As Boolean
        Dim ret As Boolean = False
        Try
            _WDE = velvatix.BO.WF.WDE.GetWDE(WdeCodeKryptonTextBox.Text.Trim)
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim ret As Boolean = False
        Try
            ' Nothing is rebound here, so _WDE keeps whatever record it held before.
            velvatix.BO.WF.WDE.DeleteWDE(WdeCodeKryptonTextBox.Text.Trim)
            ret = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function
    Private Function SaveWDE() As Boolean
        Dim ret As Boolean = False
        Try
            ' ApplyEdit commits pending edits first. Save returns the object to keep, so _WDE is
            ' replaced and rebound.
            _WDE.ApplyEdit()
            _WDE = _WDE.Save()
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return ret
    End Function
    Protected Overrides Sub BindBO()
        ' Must follow every assignment to _WDE, or the form stays bound to the old instance.
        WDEBindingSource.DataSource = _WDE
    End Sub
    Protected Overrides Sub FocusFirstKey()
        WdeCodeKryptonTextBox.focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        DescriptnKryptonTextBox.focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        ' Reverts uncommitted changes on the current object, the counterpart of ApplyEdit in
        ' SaveWDE.
        _WDE.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Return BO.WF.WDEInfoList.GetMyReportDataset
    End Function
#End Region

    Protected Overrides Sub TransferIn()
        Try
            ' The dialog gets the key field name, a blank record as template and a prompt, and the
            ' Using block disposes it once it closes.
            Using tf As New TIDL(Of velvatix.BO.WF.WDE)("WdeCode", velvatix.BO.WF.WDE.BlankWDE, SatResourceProxy.ResStr("TransferInPrompt"))
                tf.ShowDialog()
            End Using
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub btnDictionary_Click(sender As Object, e As EventArgs) Handles btnDictionary.Click
        RouteCommand("Dictionary")
    End Sub

    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Only an OK result from the Dictionary selector with a non-empty code changes
            ' anything. For example, "A + " with code "X" becomes "A + X", then the box is
            ' selected. Other senders go to the base class.
            If Sender Is Nothing Then
                Exit Sub
            End If
            If TypeOf Sender Is ValueSelector Then
                Dim sel As ValueSelector

                sel = CType(Sender, ValueSelector)
                Select Case sel.Name
                    Case "Dictionary"
                        If sel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim v As String = sel.Code
                            If Not String.IsNullOrEmpty(v) Then
                                Me.ExpressionKryptonTextBox.Text &= v
                                Me.ExpressionKryptonTextBox.Select()
                            End If
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Errors here are only logged, not shown to the user.
            TextLogger.Log(ex)
        End Try
    End Sub

End Class
End Namespace
