' Presents a modal date-range picker whose calendar fills a From and a To text box in turn,
' starting with From. SelectValue builds the form with an optional start date and prompt, stores
' the target, attaches the target's dialog-closing handler when one exists, and shows the form. OK
' and Cancel only set the dialog result and close.
Imports velvatix.Helper

Public Class RangeSelectorDate
    Inherits Gizmox.WebGUI.Forms.Form
    Private Sub New(ByVal start As String, Optional ByVal prompt As String = "")
        InitializeComponent()
        Me.Text = prompt
        Try
            ' A start value that SmartDate cannot parse is ignored, and txtFrom keeps its designer
            ' text.
            txtFrom.Text = CStr(SmartDate.Parse(start).DBValue)
        Catch ex As Exception
        End Try
    End Sub

    Private _target As Object
    Private _prompt As String = String.Empty
    Private _FromFocus As Boolean = True
    Private _row As Gizmox.WebGUI.Forms.DataGridViewRow
    Public Shared Sub SelectValue(ByVal Target As Gizmox.WebGUI.Forms.Control, Optional ByVal prompt As String = "", Optional ByVal defaultDate As String = "")
        Dim RangeSelector As New RangeSelectorDate(defaultDate, prompt)
        RangeSelector._target = Target
        RangeSelector.Tag = prompt
        RangeSelector.Name = prompt
        Dim dch As IDialogClosing = ControlExtensions.MyDialogHandler(Target)
        If dch IsNot Nothing Then
            ' The handler is attached before ShowDialog, so it receives the FormClosing raised by
            ' both OK and Cancel.
            AddHandler RangeSelector.FormClosing, AddressOf dch.DialogClosed
        End If
        RangeSelector.ShowDialog()
    End Sub
    Private Sub RangeSelectorDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Localization.Localize(KryptonPanel1)
    End Sub
    ''' <summary>
    ''' Chooses which box the next calendar change writes to; it starts True, so the first pick goes
    ''' to From.
    ''' </summary>
    Private _FillFromTextBox As Boolean = True
    Private Sub MonthCalendar1_DateSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthCalendar1.DateChanged
        With MonthCalendar1
            If _FillFromTextBox Then
                txtFrom.Text = CStr((New SmartDate(.Value)).DBValue)
            Else
                txtTo.Text = CStr((New SmartDate(.Value)).DBValue)

            End If
            ' Each change flips the target box. The first pick fills From, the second fills To,
            ' and the third overwrites From again.
            _FillFromTextBox = Not _FillFromTextBox
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
