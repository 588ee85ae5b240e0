Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Namespace HR
Partial Public Class EPRUI
    Inherits UIGenPart

    Public Sub New()
        InitializeComponent()
        AddHandler ExtDate1KryptonTextBox.Enter, AddressOf MarketKryptonTextBox_Enter
        miniEmployee = New Button With {.Name = "miniEmployee"}
        _EPR = BO.HR.EPR.BlankEPR
        _emp = BO.HR.EMPInfo.EmptyEMPInfo(String.Empty)
    End Sub

    ''' <summary>
    ''' Opens on the payroll entry the arguments name ("journal:line"), else on a blank one, for the
    ''' employee the arguments hand over, else for the entry's own employee.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        Me.New()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
        If args IsNot Nothing AndAlso TypeOf args.BO Is BO.HR.EMPInfo Then
            _emp = args.BO
        ElseIf Not String.IsNullOrEmpty(_EPR.EmplCode) Then
            _emp = BO.HR.EMPInfoList.GetEMPInfo(_EPR.EmplCode)
        End If
    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("Payroll Entry")
        End Get
    End Property

    Private WithEvents miniEmployee As Button

    ''' <summary>The employee whose payroll entries the screen lists and new ones are for.</summary>
    Private _emp As BO.HR.EMPInfo
    Private Property _EPR() As BO.HR.EPR
        Get
            Return _obj
        End Get
        Set(ByVal value As BO.HR.EPR)
            _obj = value
        End Set
    End Property

    Private Sub EPRUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
