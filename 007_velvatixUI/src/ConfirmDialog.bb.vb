' Builds yes/no confirmation and error dialogs through shared factory methods. Confirm1 and
' ConfirmNonDialog format the message and pass it to Confirm2, which differ only in modal versus
' non-modal display. Confirm2 stores DialogID in Name and the caller's data in Tag, then attaches
' a FormClosing handler, so results arrive through the event rather than a return value. Confirm
' is the synchronous path, returning the DialogResult directly. The OK and Cancel buttons set
' DialogResult before closing, so both paths see which button was pressed.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Partial Public Class ConfirmDialog

#Region "簡單的YES/NO Dialog"
    Public Shared Sub Confirm1(DialogID As String, _
                           pData As Object, _
                           _handler As IDialogClosing, _
                            Format As String, _
                            ParamArray Params() As Object)
        ' Format and Params go through String.Format, e.g. "Delete {0}?" with "A" gives "Delete
        ' A?"; False makes Confirm2 use ShowDialog.
        Confirm2(DialogID, pData, String.Format(Format, Params), _handler, False)
    End Sub

    Public Shared Sub ConfirmNonDialog(DialogID As String, _
                              pData As Object, _
                              _handler As IDialogClosing, _
                               Format As String, _
                               ParamArray Params() As Object)
        Confirm2(DialogID, pData, String.Format(Format, Params), _handler, True)
    End Sub

    'Gets the data attached to this dialog as string:
    Public Function GetAttachedDataAsString() As String
        ' Tag holds the pData that Confirm2 attached, so closing handlers can read back what the
        ' dialog was about.
        Return DNz(Me.Tag, String.Empty)
    End Function

    Public Function GetAttachedDataAsInteger() As Integer
        Return DNz(Me.Tag, 0).ToInteger
    End Function

    Public Function GetAttachedData() As Object
        Return Me.Tag
    End Function
#End Region

#Region "Confirmation, hard-coded source"
    ' Simple confirm dialog to change an item

    Public Shared Function Confirm(Format As String, ParamArray Params() As Object) As DialogResult
        ' Using disposes the dialog only after ShowDialog returns, so the result is taken first.
        Using dlg As New ConfirmDialog
            dlg.Text = SatResourceProxy.ResStr(".:| Confirmation |:.")
            dlg.Caption.Text = String.Format(Format, Params)
            Return dlg.ShowDialog()
        End Using
    End Function
#End Region


    Private Shared Sub Confirm2(DialogId As String, pData As Object, question As String, _
                                Optional ClosingHandler As IDialogClosing = Nothing, _
                                Optional nonDialog As Boolean = False)
        ' Not disposed here, because the closing handler still needs Name and Tag to tell which
        ' dialog closed and with what data.
        Dim Dlg As New ConfirmDialog
        Dlg.TopLevel = True
        Dlg.Text = SatResourceProxy.ResStr(".:| Information |:.")
        Dlg.Name = DialogId
        Dlg.Tag = pData
        Dlg.Caption.Text = question

        'Using handler logic 
        If ClosingHandler IsNot Nothing Then
            ' The handler is added before the dialog is shown, so even a non-modal dialog closed
            ' right away still raises it.
            AddHandler Dlg.FormClosing, New Form.FormClosingEventHandler(AddressOf ClosingHandler.DialogClosed)
        Else
            'Use default, if available (--> IPartHost)
            If TypeOf (VWGContext.Current.MainForm()) Is IPartHost Then
                AddHandler Dlg.FormClosing, New Form.FormClosingEventHandler(AddressOf CType(VWGContext.Current.MainForm(), IPartHost).DialogClosed)
            End If
        End If

        ' The non-modal branch returns as soon as the dialog appears, so the outcome must come
        ' from the closing handler.
        If nonDialog Then
            Dlg.Show()
        Else
            Dlg.ShowDialog() 'dialog
        End If
    End Sub

    Public Shared Sub ShowError(ErrorMsg As String)
        Dim Dlg As New ConfirmDialog
        Dlg.TopLevel = True
        Dlg.Text = SatResourceProxy.ResStr(".:| Error |:.")
        Dlg.Caption.Text = ErrorMsg
        Dlg.Show()
    End Sub

    Public Shared Sub ShowError(Ex As Exception)
        Dim Dlg As New ConfirmDialog
        Dlg.TopLevel = True
        Dlg.Text = SatResourceProxy.ResStr(".:| Error |:.")
        Ex.Dump(Dlg.Caption.Text)
        Dlg.Show()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Clears the designer text, so the caption shows only the message set by the caller.
        Caption.Text = String.Empty
    End Sub

    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        ' DialogResult is set before Close, so FormClosing handlers and ShowDialog callers both
        ' see OK.
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ConfirmDialog_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        btnOK.Focus()
        Caption.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Caption.BorderWidth = New BorderWidth(0)
    End Sub

    End Class 'ConfirmDialog
