' A dialog for editing the six extended description fields of an ESR record, whose captions come
' from the SDD entry matching a given code. The caller passes the record and the code to the
' Friend constructor. On load, the record is bound to the panel, the labels get the SDD
' descriptions and the panel enters edit mode. Saving, by the button or a "v" key press reaching
' the form, stores the record in the session as a template and closes with OK; Escape closes with
' Cancel. A lone dot typed in any description box replaces that field with the same field of the
' session template, or with an empty string when no template exists.
Imports System
Imports Gizmox.WebGUI.Forms

Imports velvatix.Helper

Partial Public Class ESRDialog
    Inherits Form
    Implements IDialogClosing

#Region " constructor "
    ''' <summary>
    ''' Leaves _ESR and _SDDInfo as Nothing, while the Load handler reads both.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The record being edited, which the description boxes read and write through
    ''' ESRBindingSource.
    ''' </summary>
    Public _ESR As velvatix.BO.LA.ESR
    ''' <summary>
    ''' Kept in the current user's session, so it outlives this dialog. A dot typed in a later dialog
    ''' of the same session reads from whatever record was last saved here in that session.
    ''' </summary>
    Private Shared Property _templateESR As velvatix.BO.LA.ESR
        Get
            ' TryCast yields Nothing when the session has no entry under this key or holds another
            ' type, so callers treat Nothing as "no template yet".
            Return TryCast(VWGContext.Current.HttpContext.Session("ESRDialog._templateESR"), velvatix.BO.LA.ESR)
        End Get
        Set(ByVal value As velvatix.BO.LA.ESR)
            VWGContext.Current.HttpContext.Session("ESRDialog._templateESR") = value
        End Set
    End Property
    ''' <summary>
    ''' Supplies the caption text for the six description labels.
    ''' </summary>
    Public _SDDInfo As BO.LA.SDDInfo

    ''' <summary>
    ''' _SDDInfo is set only when pESR is given, and Load dereferences it, so callers pass a record.
    ''' </summary>
    Friend Sub New(ByVal pESR As velvatix.BO.LA.ESR, ByVal pSDDCode As String)
        MyBase.New()
        InitializeComponent()
        If pESR IsNot Nothing Then
            _ESR = pESR
            _SDDInfo = velvatix.BO.LA.SDDInfo.EmptySDDInfo("")
            ' ContainsCode is given the empty entry along with the code. Only when it returns True
            ' is the entry assigned to the record; otherwise the labels show the empty entry's
            ' descriptions.
            If velvatix.BO.LA.SDDInfoList.ContainsCode(pSDDCode, _SDDInfo) Then
                _ESR.AssignSDDInfo(_SDDInfo)
            End If
        End If
        Me.Text = velvatix.Helper.SatResourceProxy.ResStr("Extended Description")
        Me.Icon = velvatix.UI.velvatixRes.ResIco("SDD", False)

    End Sub
#End Region
    ''' <summary>
    ''' Matches only lowercase "v", so Shift+V does not save. ChrW(27) is Escape, which closes
    ''' without touching the session template.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As System.Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress

        Select Case e.KeyChar
            Case "v"c
                RouteCommand("Save")
            Case ChrW(27)
                'Escape
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
        End Select


    End Sub

    ''' <summary>
    ''' Binding comes first so the boxes show _ESR's current values once the panel enters edit mode.
    ''' </summary>
    Private Sub GenerateJrnal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.ESRBindingSource.DataSource = _ESR

        Localization.Localize(Me.KryptonPanel)


        Me.ExtDescriptn1Label.Text = _SDDInfo.Desc1.ToUnicode
        Me.ExtDescriptn2Label.Text = _SDDInfo.Desc2.ToUnicode
        Me.ExtDescriptn3Label.Text = _SDDInfo.Desc3.ToUnicode
        Me.ExtDescriptn4Label.Text = _SDDInfo.Desc4.ToUnicode
        Me.ExtDescriptn5Label.Text = _SDDInfo.Desc5.ToUnicode
        Me.ExtDescriptn6Label.Text = _SDDInfo.Desc6.ToUnicode

        Me.KryptonPanel.ToEditMode

        Me.ExtDescriptn1KryptonTextBox.Focus()

    End Sub

    Private Sub btnReturnToAllocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        RouteCommand("Save")

    End Sub

    Public Sub RouteCommand(ByVal cmd As String)
        Select Case cmd
            Case "Save"
                ' The session template is updated only here, so a cancelled dialog keeps the
                ' previously saved template.
                _templateESR = _ESR
                Me.DialogResult = DialogResult.OK
                Me.Close()

        End Select
    End Sub
    ''' <summary>
    ''' Runs on queued text changes despite its name. For example, " . " trims to ".", so
    ''' ExtDescriptn1 takes the template's ExtDescriptn1, or becomes empty when none is saved. Any
    ''' other text is left as typed.
    ''' </summary>
    Private Sub ExtDescriptn1KryptonTextBox_Validated(sender As Object, e As EventArgs) Handles ExtDescriptn1KryptonTextBox.TextChangedQueued
        If CType(Me.ExtDescriptn1KryptonTextBox, TextBox).Text.Trim.Equals(".") Then
            If _templateESR IsNot Nothing Then
                Me._ESR.ExtDescriptn1 = _templateESR.ExtDescriptn1
            Else
                Me._ESR.ExtDescriptn1 = String.Empty
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same dot rule to ExtDescriptn2.
    ''' </summary>
    Private Sub ExtDescriptn2KryptonTextBox_Validated(sender As Object, e As EventArgs) Handles ExtDescriptn2KryptonTextBox.TextChangedQueued
        If CType(Me.ExtDescriptn2KryptonTextBox, TextBox).Text.Trim.Equals(".") Then
            If _templateESR IsNot Nothing Then
                Me._ESR.ExtDescriptn2 = _templateESR.ExtDescriptn2
            Else
                Me._ESR.ExtDescriptn2 = String.Empty
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same dot rule to ExtDescriptn3.
    ''' </summary>
    Private Sub ExtDescriptn3KryptonTextBox_Validated(sender As Object, e As EventArgs) Handles ExtDescriptn3KryptonTextBox.TextChangedQueued
        If CType(Me.ExtDescriptn3KryptonTextBox, TextBox).Text.Trim.Equals(".") Then
            If _templateESR IsNot Nothing Then
                Me._ESR.ExtDescriptn3 = _templateESR.ExtDescriptn3
            Else
                Me._ESR.ExtDescriptn3 = String.Empty
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same dot rule to ExtDescriptn4.
    ''' </summary>
    Private Sub ExtDescriptn4KryptonTextBox_Validated(sender As Object, e As EventArgs) Handles ExtDescriptn4KryptonTextBox.TextChangedQueued
        If CType(Me.ExtDescriptn4KryptonTextBox, TextBox).Text.Trim.Equals(".") Then
            If _templateESR IsNot Nothing Then
                Me._ESR.ExtDescriptn4 = _templateESR.ExtDescriptn4
            Else
                Me._ESR.ExtDescriptn4 = String.Empty
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same dot rule to ExtDescriptn5.
    ''' </summary>
    Private Sub ExtDescriptn5KryptonTextBox_Validated(sender As Object, e As EventArgs) Handles ExtDescriptn5KryptonTextBox.TextChangedQueued
        If CType(Me.ExtDescriptn5KryptonTextBox, TextBox).Text.Trim.Equals(".") Then
            If _templateESR IsNot Nothing Then
                Me._ESR.ExtDescriptn5 = _templateESR.ExtDescriptn5
            Else
                Me._ESR.ExtDescriptn5 = String.Empty
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same dot rule to ExtDescriptn6.
    ''' </summary>
    Private Sub ExtDescriptn6KryptonTextBox_Validated(sender As Object, e As EventArgs) Handles ExtDescriptn6KryptonTextBox.TextChangedQueued
        If CType(Me.ExtDescriptn6KryptonTextBox, TextBox).Text.Trim.Equals(".") Then
            If _templateESR IsNot Nothing Then
                Me._ESR.ExtDescriptn6 = _templateESR.ExtDescriptn6
            Else
                Me._ESR.ExtDescriptn6 = String.Empty
            End If
        End If
    End Sub

    ''' <summary>
    ''' Required by IDialogClosing. It does nothing, so closing changes neither the record nor the
    ''' session.
    ''' </summary>
    Public Sub DialogClosed(Sender As Object, e As FormClosingEventArgs) Implements IDialogClosing.DialogClosed
    End Sub
End Class
