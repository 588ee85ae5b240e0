Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Namespace HR
Public Class EPRUI
    Inherits UIGenPart

    Public Sub New()
        AddHandler ExtDate1KryptonTextBox.Enter, AddressOf MarketKryptonTextBox_Enter
    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("Payroll Entry")
        End Get
    End Property

    Private WithEvents miniEmployee As Button
    Private Property _EPR() As BO.HR.EPR
        Get
            Return _obj
        End Get
        Set(ByVal value As BO.HR.EPR)
            _obj = value
        End Set
    End Property

    Private Sub EPRUI_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Inserting at index 0 puts the employee button ahead of the other toolbar buttons.
        _specButtons.insert(0, miniEmployee)
        miniEmployee.FlatStyle = FlatStyle.Flat
        miniEmployee.Width = 250
        miniEmployee.Text = "Select Employee"
        miniEmployee.TextAlign = Drawing.ContentAlignment.MiddleRight

        Me.DecorateLabels()
        Me.KryptonNavigator1.SetNavBehaviours()

        BindBO()

        Me.UIReset()
        ' New records switch straight to amend mode for entry; existing records keep the read-only
        ' state UIReset gave them.
        If _EPR.IsNew Then
            Me.UIAmend()
        Else
            Me.UIReset()
        End If
    End Sub
End Class
End Namespace
