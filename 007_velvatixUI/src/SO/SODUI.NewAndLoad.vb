Imports velvatix.Helper
Imports velvatix.Data
Imports velvatix.BO
Imports Csla
Imports Gizmox.WebGUI.Forms

Namespace SO
Partial Public Class SODUI
    Inherits velvatix.UI.UIGenPart

    Public Overrides Function GetIdValue() As Object
        Return "SOD"
    End Function

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("SOD")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base _obj, so reading it assumes the part holds a SOD.
    ''' </summary>
    Private Property _SOD As velvatix.BO.SO.SOD
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.SO.SOD)
            _obj = value
        End Set
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Detail", False, Nothing)
        End Get
    End Property

    Private WithEvents miniSOH As Button
    ''' <summary>The order whose lines the screen keeps, and the order type the fields were last laid out for.</summary>
    Private _SOH As velvatix.BO.SO.SOHInfo
    Private oldType As String = String.Empty
    ''' <summary>Set when the lines may be looked at only: the calculated values then stay read-only.</summary>
    Private _viewOnly As Boolean

    ''' <summary>
    ''' An id among the arguments chooses the order ("transRef") or opens one of its lines
    ''' ("transRef:transLine"); without one the line is blank and the order is picked with Select.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        miniSOH = New Button With {.Name = "miniSOH"}
        _SOD = velvatix.BO.SO.SOD.BlankSOD()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _SOH = velvatix.BO.SO.SOHInfoList.GetSOHInfo_Direct(args.ID.Split(":"c)(0))
            Try
                If args.ID.Contains(":") Then _SOD = velvatix.BO.SO.SOD.GetBO(args.ID)
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub SODUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Index 0 puts the order-header button ahead of every other special button on this part.
        _specButtons.insert(0, miniSOH)
        miniSOH.Image = velvatixRes.ResImg("miniSOH", False, Nothing)
        BindBO()
        ' New lines open for editing; saved lines open in the reset, non-editing state.
        If _SOD.IsNew Then
            UIAmend()
        Else
            UIReset()
        End If
        DecorateAnalysis()
    End Sub

    Private Sub DecorateAnalysis()
        ' The order type is read once per load, and each DAnalM flag shows or hides the analysis
        ' box with the same number.
        Dim s = _SOD.GetTransType()

        AnalM0KryptonTextBox.Visible = s.DAnalM0
        AnalM1KryptonTextBox.Visible = s.DAnalM1
        AnalM2KryptonTextBox.Visible = s.DAnalM2
        AnalM3KryptonTextBox.Visible = s.DAnalM3
        AnalM4KryptonTextBox.Visible = s.DAnalM4
        AnalM5KryptonTextBox.Visible = s.DAnalM5
        AnalM6KryptonTextBox.Visible = s.DAnalM6
        AnalM7KryptonTextBox.Visible = s.DAnalM7
        AnalM8KryptonTextBox.Visible = s.DAnalM8
        AnalM9KryptonTextBox.Visible = s.DAnalM9

    End Sub
End Class
End Namespace
