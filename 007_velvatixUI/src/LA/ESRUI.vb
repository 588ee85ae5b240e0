' Provides the screen for viewing and maintaining one extended description record, identified by
' account code, transaction reference, journal number and journal line. The constructor chooses
' the record: a passed-in object, a lookup by id, or a blank one. The Load handler then binds it.
' The overridden hooks (NewBO, GetBO, DeleteBO, Copy, BOExists) each read the four key text boxes.
' Commit either saves on DataAccept or runs the command held in WP.Tag. ClearDown is confirmed
' through a non-modal dialog, and its answer is handled in DialogClosed.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.LA
Imports Csla
Imports System.Data.SqlClient
Imports velvatix.Helper

Namespace LA
Public Class ESRUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Extended Description")
        End Get
       
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "ESRUI"
    End Function

    ''' <summary>
    ''' True only when the constructor received an ESR object. Amend then edits that object directly
    ''' instead of taking the base routing.
    ''' </summary>
    Private _editESR As Boolean

    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Starting from a blank record means _ESR is never Nothing. If the id lookup below throws,
        ' the blank record stays and the error is only logged.
        _ESR = velvatix.BO.LA.ESR.BlankESR()
        ' A ledger line's extended description handed in (the ESR dialog of LQ and JQ) is the one
        ' amended, whether it is stored yet or not; an id among the arguments opens that record.
        If args IsNot Nothing AndAlso TypeOf args.BO Is ESR Then
            _ESR = args.BO
            _editESR = True
        ElseIf args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _ESR = _ESR.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads and writes _obj, so each assignment here replaces the object held there.
    ''' </summary>
    Private Property _ESR() As ESR
        Get
            Return _obj
        End Get
        Set(ByVal value As ESR)
            _obj = value
        End Set
    End Property


    Private Sub ESRUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' WP.Tag holds the command to run once this view is done. On DataAccept it runs only if
        ' the save succeeded, so a failed save leaves the screen where it is.
        Dim AfterViewCmd = WP.Tag

        Select Case _state
            Case State.DataAccept
                If SaveESR() Then
                    Complete(AfterViewCmd)
                End If
            Case Else
                Execute(AfterViewCmd)
                ' refresh ESR list if changes is made
                Select Case AfterViewCmd
                    ' These commands change which records exist, so the cached list is dropped.
                    ' Amend does not, and leaves the cache as it is.
                    Case "Create", "Delete", "Copy"
                        ESRInfoList.InvalidateCache()
                End Select
        End Select


    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)

        Try

            Select Case cmd
                Case "ClearDown"
                    ' The dialog is non-modal and takes the command text as its name. The
                    ' cleardown itself runs later in DialogClosed, when a dialog named ClearDown
                    ' returns OK.
                    ConfirmDialog.ConfirmNonDialog(cmd, Nothing, Me, ResStr("This cleardown all extended description record without content. Process ?"))

                Case "Amend"
                    If _editESR = True Then
                        UIAmend()
                    Else
                        MyBase.RouteCommand(cmd)
                    End If

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            SendMsg(ex)
            TextLogger.Log(ex)
        End Try

        ' The cursor is restored after every command, including one whose exception was caught
        ' above.
        Me.Cursor = Cursors.Arrow

    End Sub


    Protected Overrides Function BOExists() As Boolean
        ' TrimEnd keeps any leading spaces in the reference. CInt throws on empty or non-numeric
        ' journal text, for example "". Here that exception is not caught, unlike in the methods
        ' below, which report it through SendMsg and return False.
        Dim AccntCode As String = AccntCodeKryptonTextBox.Text.Trim()
        Dim Treference As String = TreferenceKryptonTextBox.Text.TrimEnd()
        Dim JrnalNo As Integer = CInt(JrnalNoKryptonTextBox.Text.Trim())
        Dim JrnalLine As Integer = CInt(JrnalLineKryptonTextBox.Text.Trim())
        Return ESR.Exists(AccntCode, Treference, JrnalNo, JrnalLine, "", "")
    End Function

    Protected Overrides Sub Copy()
        Try
            Dim AccntCode As String = AccntCodeKryptonTextBox.Text.Trim()
            Dim Treference As String = TreferenceKryptonTextBox.Text.TrimEnd()
            Dim JrnalNo As Integer = CInt(JrnalNoKryptonTextBox.Text.Trim())
            Dim JrnalLine As Integer = CInt(JrnalLineKryptonTextBox.Text.Trim())
            ' The clone takes its keys from the text boxes and is then bound and put into amend
            ' mode. Nothing is stored until a later commit saves it.
            _ESR = _ESR.CloneESR(AccntCode, Treference, JrnalNo, JrnalLine, "")

            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


    Protected Overrides Function NewBO() As Boolean
        Dim ok = False

        Try
            Dim AccntCode As String = AccntCodeKryptonTextBox.Text.Trim()
            Dim Treference As String = TreferenceKryptonTextBox.Text.TrimEnd()
            Dim JrnalNo As Integer = CInt(JrnalNoKryptonTextBox.Text.Trim())
            Dim JrnalLine As Integer = CInt(JrnalLineKryptonTextBox.Text.Trim())

            ' ok is set before BindBO, so a binding failure still reports the error but returns
            ' True.
            _ESR = ESR.NewESR(AccntCode, Treference, JrnalNo, JrnalLine)
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim ok = False

        Try
            Dim AccntCode As String = AccntCodeKryptonTextBox.Text.Trim()
            Dim Treference As String = TreferenceKryptonTextBox.Text.TrimEnd()
            Dim JrnalNo As Integer = CInt(JrnalNoKryptonTextBox.Text.Trim())
            Dim JrnalLine As Integer = CInt(JrnalLineKryptonTextBox.Text.Trim())

            _ESR = ESR.GetESR(AccntCode, Treference, JrnalNo, JrnalLine, "")
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim ok = False

        Try
            Dim AccntCode As String = AccntCodeKryptonTextBox.Text.Trim()
            Dim Treference As String = TreferenceKryptonTextBox.Text.TrimEnd()
            Dim JrnalNo As Integer = CInt(JrnalNoKryptonTextBox.Text.Trim())
            Dim JrnalLine As Integer = CInt(JrnalLineKryptonTextBox.Text.Trim())

            ' Deletes by key only. _ESR still holds the old object afterwards.
            ESR.DeleteESR(AccntCode, Treference, JrnalNo, JrnalLine, "")
            ok = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Private Function SaveESR() As Boolean
        Dim ok = False

        Try
            ' ApplyEdit commits the pending edit level before saving. Save returns a new object,
            ' which is reassigned and rebound so the form does not keep the stale instance.
            _ESR.ApplyEdit()
            _ESR = _ESR.Save()
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Sub BindBO()
        ESRBindingSource.DataSource = _ESR
    End Sub

    Protected Overrides Sub FocusFirstKey()

        AccntCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()

        ExtDescriptn1KryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Reverts the bound record to its state at the last edit level, discarding unsaved
        ' changes.
        _ESR.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' The cache is dropped so the report reflects current data. The whole list is shredded
        ' into a single DataTable.
        ESRInfoList.InvalidateCache()
        Dim lst As List(Of ESRInfo) = ESRInfoList.GetESRInfoList().ToList()
        Dim ss = New ObjectShredder(Of ESRInfo)()
        Dim ds = New List(Of DataTable)
        ds.Add(ss.Shred(lst, Nothing, LoadOption.OverwriteChanges))

        Return ds
    End Function


    Protected Overrides Sub TransferIn()
        Try
            ESRInfoList.InvalidateCache()
            ' Key fields TIDL uses for the records it transfers in, with a blank ESR as the
            ' template.
            Dim sKeyFieldList() As String = {"AccntCode", "Treference", "JrnalNo", "JrnalLine"}
            Dim TIDLForm As New TIDL(Of ESR)(sKeyFieldList, BO.LA.ESR.BlankESR(), ResStr("TransferInPrompt"))
            TIDLForm.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        ' Only a confirm dialog named ClearDown is handled here. Every other dialog goes to the
        ' base class. On OK, the number of records cleared is reported.
        If Sender Is Nothing Then Return
        Try
            If TypeOf Sender Is ConfirmDialog Then

                Dim dlg As ConfirmDialog = CType(Sender, ConfirmDialog)
                If dlg.Name = "ClearDown" Then
                    If CType(dlg.DialogResult, DialogResult) = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim iRecs As Integer = BO.LA.ESR.ClearDown()
                        SendMsg(ResStr("Cleardown {0} records"), iRecs)
                    End If
                Else
                    MyBase.DialogClosed(Sender, e)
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
