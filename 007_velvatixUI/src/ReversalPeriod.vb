' Shows a modal dialog where the user picks a reversal period: the original period, the current
' ledger period, or a custom period typed into a text box. Each option's handler writes a period
' string into SelectedPeriod, which reads and writes the Text of _selectedPeriod. That property is
' also data-bound to txtPeriod. The caller gets the outcome through its own DialogClosed handler,
' attached to FormClosing.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.LA

Public Class ReversalPeriod
    Implements IDialogClosing
    Public _selectedPeriod As SmartPeriod
    Public _originalPeriod As SmartPeriod
    Public _jrnalNo As Integer
    ''' <summary>
    ''' The target's handler runs on FormClosing, before the Using block disposes the form, so the
    ''' caller must read DialogResult and _selectedPeriod there.
    ''' </summary>
    Public Shared Sub GetPeriod(ByVal originalPeriod As SmartPeriod, _
                                     ByVal Target As IDialogClosing, _
                                     ByVal pJrnalNo As Integer)

        Using f_res = New ReversalPeriod(originalPeriod)
            f_res._jrnalNo = pJrnalNo
            AddHandler f_res.FormClosing, AddressOf Target.DialogClosed
            f_res.ShowDialog()
        End Using
    End Sub

    Private Sub optOriginal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles labOriginalPeriod.CheckedChanged
        SelectedPeriod = CStr(_originalPeriod.DBValue)
    End Sub


    Private Sub optCurrentPeriod_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbCurrentPeriod.CheckedChanged
        SelectedPeriod = CStr(LDInfo.CurrentPeriod.DBValue)
    End Sub

    ''' <summary>
    ''' If the text does not parse as a SmartPeriod, the exception is swallowed, focus goes back to
    ''' the box and SelectedPeriod keeps its previous value.
    ''' </summary>
    Private Sub optCustomPeriod_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles labCustomPeriod.CheckedChanged
        Try
            Dim prd As New SmartPeriod(txtPeriod.Text)
            SelectedPeriod = CStr(prd.DBValue)
        Catch ex As Exception
            txtPeriod.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' A period that parses also checks the custom option, so typing a valid period selects it.
    ''' </summary>
    Private Sub txtPeriod_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriod.Validated
        Try
            Dim prd As New SmartPeriod(txtPeriod.Text)
            SelectedPeriod = CStr(prd.DBValue)
            labCustomPeriod.Checked = True
        Catch ex As Exception
            txtPeriod.Focus()
        End Try
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub New(ByVal pPeriod As SmartPeriod)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me._originalPeriod = pPeriod
        _selectedPeriod = pPeriod

        ' OnPropertyChanged pushes each edit of the box into SelectedPeriod, with formatting
        ' enabled.
        txtPeriod.DataBindings.Add(New Binding("Text",
                                 Me,
                                 "SelectedPeriod",
                                 True,
                                 DataSourceUpdateMode.OnPropertyChanged))

    End Sub
    Public Property SelectedPeriod() As String
        Get

            Return _selectedPeriod.Text
        End Get
        Set(ByVal value As String)
            _selectedPeriod.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Checking the original option here raises its handler, so SelectedPeriod starts as the
    ''' original period's DBValue.
    ''' </summary>
    Private Sub ReversalPeriod_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        labOriginalPeriod.Checked = True
        Localization.Localize(Me)
    End Sub

    ''' <summary>
    ''' Raised when the dialog box is closed
    ''' </summary>
    Public Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs) Implements IDialogClosing.DialogClosed

    End Sub
    ''' <summary>
    ''' DialogResult is set before Close so the FormClosing handler can tell OK from Cancel.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.Close()
    End Sub



End Class
