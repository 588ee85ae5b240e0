' Builds and shows confirmation and error messages on a ConfirmDialog form. The shared Confirm,
' Confirm1 and ConfirmNonDialog methods format the question with String.Format and pass it to
' Confirm2. Confirm2 stores the dialog ID in Name and the caller's data in Tag. It then wires
' FormClosing to the given IDialogClosing handler or, failing that, to a main form that implements
' IPartHost. A closing handler can tell dialogs apart by Name and read Tag back through the
' GetAttachedData methods. OK and Cancel set DialogResult before closing.
Imports Gizmox.WebGUI.Forms
Imports System.Runtime.CompilerServices
Imports System.ComponentModel
Imports System.Reflection.Emit
Imports velvatix.Helper
Imports velvatix.Helper.spcExtensions

Public Class ConfirmDialog
    Inherits Gizmox.WebGUI.Forms.Form

    Public Shared Sub Confirm1(ByVal DialogID As String, ByVal pData As Object, ByVal _handler As IDialogClosing, ByVal Format As String, ByVal ParamArray Params() As Object)
        ' Confirm1 passes nonDialog as False, so the dialog opens modally through ShowDialog.
        Confirm2(DialogID, pData, String.Format(Format, Params), _handler, False)
    End Sub

    Public Shared Sub ConfirmNonDialog(ByVal DialogID As String, ByVal pData As Object, ByVal _handler As IDialogClosing, ByVal Format As String, ByVal ParamArray Params() As Object)
        Confirm2(DialogID, pData, String.Format(Format, Params), _handler, True)
    End Sub


    Public Function GetAttachedDataAsString() As String

        Return DNz(Me.Tag, String.Empty) 'cast tag object as string

    End Function

    Public Function GetAttachedDataAsInteger() As Integer

        Return ToInteger(DNz(Me.Tag, 0)) 'cast tag object as integer

    End Function

    Public Function GetAttachedData() As Object

        Return Me.Tag 'cast tag object 

    End Function


    Public Shared Sub Confirm(ByVal Format As String, ByVal ParamArray Params() As Object)
        ' Uses the fixed ID "Confirm" and attaches no data; since no handler is passed, only a
        ' main form implementing IPartHost can be notified.
        Confirm2("Confirm", Nothing, String.Format(Format, Params))
    End Sub
    Private Shared Sub Confirm2(ByVal DialogId As String, ByVal pData As Object, ByVal question As String, Optional ByVal ClosingHandler As IDialogClosing = Nothing, Optional nonDialog As Boolean = False)
        Dim myDlg = New ConfirmDialog()
        myDlg.TopLevel = True
        myDlg.Text = ResStr(".:| Information |:.")
        myDlg.Name = DialogId
        myDlg.Tag = pData
        myDlg.Caption.Text = question

        ' An explicit handler takes precedence over the main form; if neither exists, closing the
        ' dialog notifies nobody.
        If ClosingHandler IsNot Nothing Then
            AddHandler myDlg.FormClosing, AddressOf ClosingHandler.DialogClosed
        ElseIf TypeOf Gizmox.WebGUI.Forms.VWGContext.Current.MainForm Is IPartHost Then
            Dim ph = DirectCast(Gizmox.WebGUI.Forms.VWGContext.Current.MainForm, IPartHost)
            AddHandler myDlg.FormClosing, AddressOf ph.DialogClosed
        End If
        If nonDialog Then
            myDlg.Show()
        Else
            myDlg.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Error dialogs attach no closing handler and are shown non-modally, so the caller continues
    ''' at once.
    ''' </summary>
    Public Shared Sub ShowError(ByVal ErrorMsg As String)
        Dim myDlg = New ConfirmDialog()
        myDlg.TopLevel = True
        myDlg.Text = ResStr(".:| Error |:.")
        myDlg.Caption.Text = ErrorMsg
        myDlg.Show()
    End Sub

    Public Shared Sub ShowError(ByVal Ex As Exception)
        Dim myDlg = New ConfirmDialog()
        myDlg.TopLevel = True
        myDlg.Text = ResStr(".:| Error |:.")
        Dump(Ex, myDlg.Caption.Text)
        myDlg.Show()
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Caption.Text = String.Empty

    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ConfirmDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' OK gets the initial focus when the dialog opens.
        btnOK.Focus()
    End Sub
End Class
