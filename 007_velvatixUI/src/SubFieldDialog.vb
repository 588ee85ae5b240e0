' Modal dialog that edits a subfield's start, length and description. The constructor stores the
' caller's values in the public fields, and Load copies them into the controls. Save, from the
' button or the "v" key, copies the controls back into the same fields and closes with OK, so
' callers read the fields after the dialog returns.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Public Class SubFieldDialog

    Public _start, _len As Integer
    Public _description As String = String.Empty

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal start As Integer, ByVal len As Integer, ByVal desc As String)
        ' This call is required by the designer.
        InitializeComponent()
        Me.NUDStart.Increment = 1
        Me.NUDLen.Increment = 1
        Me.NUDStart.Minimum = 0
        Me.NUDLen.Minimum = 0

        ' Both spinners step by whole numbers from 0 to 99.
        Me.NUDStart.Maximum = 99
        Me.NUDLen.Maximum = 99
        Me.Text = SatResourceProxy.ResStr("SubField Setup")
        Me.Icon = velvatixRes.ResIco("Field", False)

        ' Add any initialization after the InitializeComponent() call.
        _start = start
        _len = len
        ' A null description becomes an empty string, so Load assigns that to the text box instead
        ' of Nothing.
        _description = StrUtilities.Nz(desc, String.Empty)
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case "v"c
                Me.RouteCommand("Save")
            ' Escape closes with Cancel and leaves the fields holding the values passed to the
            ' constructor.
            Case ChrW(Keys.Escape)
                Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
                Me.Close()
            Case ChrW(Keys.Enter)
                ' Enter moves focus to the next control instead of saving.
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End Select
    End Sub

    Private Sub GenerateJrnal_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Call Localization.Localize(KryptonPanel)

        DescriptnKryptonTextBox.Text = _description
        NUDStart.Value = _start
        NUDLen.Value = _len
        KryptonPanel.ToEditMode()
        Me.NUDStart.TabStop = True
        Me.NUDLen.TabStop = True
        DescriptnKryptonTextBox.Focus()
        Me.Update()

    End Sub

    Private Sub btnReturnToAllocation_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Me.RouteCommand("Save")
    End Sub

    Public Sub RouteCommand(ByVal cmd As String)
        Select Case cmd
            Case "Save"
                _start = NUDStart.Value
                _len = NUDLen.Value
                _description = DescriptnKryptonTextBox.Text
                Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                Me.Close()
        End Select
    End Sub
End Class
