' Edit screen for one MCD record, kept in the base class's _obj and shown through
' MCDBindingSource. The constructor loads the record for the given id, or a blank one, and Load
' binds it to the form. Toolbar commands arrive at RouteCommand. Record operations (new, get,
' copy, delete, exists) all key off the trimmed text of CodeKryptonTextBox. Commit either saves
' the record or runs the pending command, and drops the MCDInfoList cache after commands that
' change records. Every BindBO refreshes the query-link pickers from the QD named in QdIdTextBox.
Imports Csla
Imports velvatix.BO.Mail
Imports velvatix.BO.SQLBuilder
Imports VBRUN = Microsoft.VisualBasic
Imports velvatix.Helper
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms

Namespace Mail
Public Class MCDUI
    Inherits UIGenPart
#Region " Properties "
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("MCD")
        End Get
    End Property

    ''' <summary>
    ''' Wraps the base-class _obj, so the base class and this screen share one object; after any
    ''' replacement, BindBO must run for the form to show it.
    ''' </summary>
    Private Property _MCD As MCD
        Get
            Return _obj
        End Get
        Set(ByVal value As MCD)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Starts from a blank record, so the form always has something to bind, even with no id or
        ' a failed load. A load failure is only logged, never shown to the user.
        _MCD = MCD.BlankMCD()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _MCD = MCD.GetMCD(args.ID.Trim)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

#End Region
#Region " COMMAND HANDLING "
    Private Sub MCDUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.BindBO()
        Me.UIReset()
    End Sub
    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' The pending command name is held in WP.Tag as an Object and compared against strings
        ' below.
        Dim cmd As Object = Me.WP.Tag

        ' In the DataAccept state, commit means save. Complete runs only when SaveMCD returns
        ' True, so a failed save leaves the form in its current state with the error message
        ' shown.
        If Me._state = UIGenPart.State.DataAccept Then
            If Me.SaveMCD() Then
                Me.Complete(cmd)
            End If
        Else
            Me.Execute(cmd)
            ' Only record-changing commands clear the cached MCDInfo list; for example, a plain
            ' retrieve leaves the cache as it is.
            Select Case cmd
                Case "Create", "Delete", "Copy", "Amend" : MCDInfoList.InvalidateCache()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' commands from toolbar
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Any exception from either command is reported to the user rather than thrown.
        Try
            Select Case cmd
                Case "Test"
                    ' A preview needs the record's source query to exist; otherwise only a message
                    ' is sent.
                    If QD.Exists(Me._MCD.QdId) Then
                        Dim mi As MCDInfo = MCDInfoList.GetMCDInfo(Me._MCD.Code)
                        Dim rs As MaillingList = mi.GetAllReceipients
                        Dim dic = mi.GetDictionary(Nothing)
                        ' With no recipients but a "receipient" entry in the dictionary, a single
                        ' recipient is built from that dictionary and previewed at once. In every
                        ' other case the selector is shown, even when it is empty.
                        If rs.Count = 0 AndAlso dic.ContainsKey("receipient") Then
                            Dim rc = Receipient.NewReceipient(dic)
                            Dim txt As String = mi.RunPreview(rc)
                            HtmlViewer.ShowHtmlText("Preview", txt)
                        Else
                            ' Read-only selector; the preview for the picked recipient runs in
                            ' DialogClosed.
                            Using dlg As New ListSelector With {._theList = rs, ._editMode = False, .LayoutCode = "Receipients", .ListTitle = "Receipients"}
                                AddHandler dlg.FormClosing, AddressOf DialogClosed
                                dlg.ShowDialog()
                            End Using
                        End If
                    Else
                        Me.SendMsg(SatResourceProxy.ResStr("No source query defined"))
                    End If

                Case "Design"
                    Dim sTemp As String = Me.TemplateKryptonTextBox.Text
                    Dim mct As MCTInfo = Nothing
                    ' If the template text is a known MCT code, that record is opened. Otherwise,
                    ' non-empty text is treated as a template file name and downloaded if the file
                    ' exists. Empty text does nothing.
                    If MCTInfoList.ContainsCode(sTemp, mct) Then
                        Me.SendCmd("MCT", TemplateKryptonTextBox.Text)
                    ElseIf Not String.IsNullOrEmpty(Me.TemplateKryptonTextBox.Text) Then
                        Dim sFileName As String = velvatix.BO.FlexcelRepository.GetTemplateName(Me.TemplateKryptonTextBox.Text)
                        If My.Computer.FileSystem.FileExists(sFileName) Then
                            DownloadGateway.Start(sFileName, Me)
                        Else
                            Me.SendMsg("Template File {0} does not exists", sFileName)
                        End If
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Existence is checked on the trimmed key field, not on the bound object's code.
        Return MCD.Exists(Me.CodeKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' Clones the current record under the code now in the key field, rebinds, and switches
            ' to amend so the user edits the copy.
            Dim ill As MCD = Me._MCD.CloneMCD(Me.CodeKryptonTextBox.Text.Trim)
            Me._MCD = ill
            Me.BindBO()
            MyBase.UIAmend()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        Dim ok As Boolean = False
        Try
            Me._MCD = MCD.NewMCD(Me.CodeKryptonTextBox.Text.Trim)
            ' ok is set before BindBO, so an exception raised while binding is reported, but True
            ' is still returned.
            ok = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ok
    End Function
    ''' <summary>
    ''' retrieve BO
    ''' </summary>
    Protected Overrides Function GetBO() As Boolean
        Dim ok As Boolean = False
        Try
            Me._MCD = MCD.GetMCD(Me.CodeKryptonTextBox.Text.Trim)
            ' As in NewBO, a binding exception after a successful load still returns True.
            ok = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ok
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim ok As Boolean = False
        Try
            ' Deletes by the key field's text, whatever record is currently bound.
            MCD.DeleteMCD(Me.CodeKryptonTextBox.Text.Trim)
            ok = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ok
    End Function

    Private Function SaveMCD() As Boolean
        Dim ok As Boolean = False
        Try
            ' ApplyEdit closes the pending edit level before Save. CSLA's Save returns a new
            ' instance, which must replace _MCD and be rebound, or later edits would act on the
            ' old object.
            Me._MCD.ApplyEdit()
            Me._MCD = Me._MCD.Save()
            ok = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ok
    End Function


    Protected Overrides Sub BindBO()
        Me.MCDBindingSource.DataSource = Me._MCD
        ' Calls the query validation handler directly, with Nothing arguments, to refresh links 3
        ' to 14 for the query now in QdIdTextBox.
        Me.QdIdKryptonTextBox_Validated(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' focus on the first key field
    ''' </summary>
    Protected Overrides Sub FocusFirstKey()
        Me.CodeKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        Me.DescriptnKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        ' Reverts the bound object's uncommitted edits.
        Me._MCD.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return MCDInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' Opens the transfer dialog keyed on "Code" with a blank MCD as the pattern; its
            ' result is not examined here.
            Dim dlg As New TIDL(Of MCD)("Code", MCD.BlankMCD, SatResourceProxy.ResStr("TransferInPrompt"))
            dlg.ShowDialog()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub
#End Region

    Private Sub DataRangeTextBox_Validated(sender As Object, e As System.EventArgs) Handles DataRangeTextBox2.Validated
        Try
            ' The query comes from the text box, but the range comes from the bound object's
            ' DataRange.
            Dim queryDef As QD = QD.GetQD(Me.QdIdTextBox.Text)
            Dim sSelDescriptions As String = _MCD.DataRange
            ' With no range, links 3 to 14 and 16 to 25 list the query's Selected columns.
            ' Otherwise they list the columns of the table produced by transforming the query with
            ' the range. Each column's name becomes its code, and its resource string becomes its
            ' description.
            If String.IsNullOrEmpty(sSelDescriptions) Then
                Me.QueryLink3.LinkSource = queryDef.Selected
                Me.QueryLink4.LinkSource = queryDef.Selected
                Me.QueryLink5.LinkSource = queryDef.Selected
                Me.QueryLink6.LinkSource = queryDef.Selected
                Me.QueryLink7.LinkSource = queryDef.Selected
                Me.QueryLink8.LinkSource = queryDef.Selected
                Me.QueryLink9.LinkSource = queryDef.Selected
                Me.QueryLink10.LinkSource = queryDef.Selected
                Me.QueryLink11.LinkSource = queryDef.Selected
                Me.QueryLink12.LinkSource = queryDef.Selected
                Me.QueryLink13.LinkSource = queryDef.Selected
                Me.QueryLink14.LinkSource = queryDef.Selected

                Me.QueryLink16.LinkSource = queryDef.Selected
                Me.QueryLink17.LinkSource = queryDef.Selected
                Me.QueryLink18.LinkSource = queryDef.Selected
                Me.QueryLink19.LinkSource = queryDef.Selected
                Me.QueryLink20.LinkSource = queryDef.Selected
                Me.QueryLink21.LinkSource = queryDef.Selected
                Me.QueryLink22.LinkSource = queryDef.Selected
                Me.QueryLink23.LinkSource = queryDef.Selected
                Me.QueryLink24.LinkSource = queryDef.Selected
                Me.QueryLink25.LinkSource = queryDef.Selected
            Else
                Dim dtSel As DataTable = FlexcelTransformer.Transform(queryDef, sSelDescriptions, Nothing)
                Dim sel = (From col As DataColumn In dtSel.Columns Select New SimpleInfo With {._Code = col.ColumnName, ._Description = SatResourceProxy.ResStr(col.ColumnName)}).ToList
                Me.QueryLink3.LinkSource = sel
                Me.QueryLink4.LinkSource = sel
                Me.QueryLink5.LinkSource = sel
                Me.QueryLink6.LinkSource = sel
                Me.QueryLink7.LinkSource = sel
                Me.QueryLink8.LinkSource = sel
                Me.QueryLink9.LinkSource = sel
                Me.QueryLink10.LinkSource = sel
                Me.QueryLink11.LinkSource = sel
                Me.QueryLink12.LinkSource = sel
                Me.QueryLink13.LinkSource = sel
                Me.QueryLink14.LinkSource = sel

                Me.QueryLink16.LinkSource = sel
                Me.QueryLink17.LinkSource = sel
                Me.QueryLink18.LinkSource = sel
                Me.QueryLink19.LinkSource = sel
                Me.QueryLink20.LinkSource = sel
                Me.QueryLink21.LinkSource = sel
                Me.QueryLink22.LinkSource = sel
                Me.QueryLink23.LinkSource = sel
                Me.QueryLink24.LinkSource = sel
                Me.QueryLink25.LinkSource = sel
            End If
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Sub
    Private Sub QdIdKryptonTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles QdIdTextBox.Validated
        Try
            Dim queryDef As QD = QD.GetQD(Me.QdIdTextBox.Text)
            ' Only links 3 to 14 are reset here, so links 16 to 25 keep whatever the range handler
            ' last assigned.
            Me.QueryLink3.LinkSource = queryDef.Selected
            Me.QueryLink4.LinkSource = queryDef.Selected
            Me.QueryLink5.LinkSource = queryDef.Selected
            Me.QueryLink6.LinkSource = queryDef.Selected
            Me.QueryLink7.LinkSource = queryDef.Selected
            Me.QueryLink8.LinkSource = queryDef.Selected
            Me.QueryLink9.LinkSource = queryDef.Selected
            Me.QueryLink10.LinkSource = queryDef.Selected
            Me.QueryLink11.LinkSource = queryDef.Selected
            Me.QueryLink12.LinkSource = queryDef.Selected
            Me.QueryLink13.LinkSource = queryDef.Selected
            Me.QueryLink14.LinkSource = queryDef.Selected
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#Region " dialog closed "
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Only ListSelector dialogs are handled here; every other sender goes to the base
            ' class.
            If Not Sender Is Nothing AndAlso TypeOf Sender Is ListSelector Then
                Dim dlg As ListSelector = CType(Sender, ListSelector)
                ' On OK, the chosen recipient is previewed against the MCDInfo looked up by the
                ' current code. A cancelled dialog does nothing.
                If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim rc As Receipient = dlg.RetObject
                    Dim txt As String = MCDInfoList.GetMCDInfo(Me._MCD.Code).RunPreview(rc)
                    HtmlViewer.ShowHtmlText("Preview", txt)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Errors here are logged only, not shown to the user.
            TextLogger.Log(ex)
        End Try


    End Sub
#End Region
    Private Sub btnDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesign.Click
        ' Routed through the action bar, so the button takes the same Design path as the toolbar
        ' command.
        ActionBar1.RunCommand("Design")
    End Sub
End Class
End Namespace
