' Serves as the selection screen for the payroll inquiry. The constructor builds the payroll query
' definition _QD, sets the EPR layout type and security key, and keeps any ID passed in the
' arguments. ExtractData checks that _QD is ready for SQL, then sends a copy of it with the EPRQ
' command. FlexcelOutput_Asked turns the same _QD into payroll tables for the chosen template.
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Namespace HR
Partial Public Class EPRSUI

    Inherits velvatix.UI.UIQueryPart

    Public Overrides Function GetIdValue() As Object
        Return "EPRSUI"
    End Function

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatix.UI.velvatixRes.ResImg("EPR")

        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.ResStr("Payroll Inquiry - Selection")
        End Get
    End Property

    ''' <summary>
    ''' Opens on the payroll inquiry; the arguments may name one of the user's saved queries instead.
    ''' </summary>
    Public Sub New(ByVal Args As velvatixCmdArgs)
        InitializeComponent()
        _ReportLayoutType = "EPR"
        SecurityKey = GetType(BO.HR.EPR).ToString
        ' A build failure is reported instead of thrown, so construction still completes.
        Try
            _QD = BO.SQLBuilder.QDFactory.BuildPayrollInquiry()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        If Args IsNot Nothing AndAlso Not String.IsNullOrEmpty(Args.ID) Then
            _selectedID = Args.ID
        End If
    End Sub

    Private Sub EPRSUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Protected Overrides Sub FlexcelOutput_Asked(ByVal cmd As String, ByVal _templateID As String)
        ' With no template ID, the cancellation is reported and the payroll data is never queried.
        If String.IsNullOrEmpty(_templateID) Then
            SendMsg(velvatix.Helper.ResStr("Cancel preview report"))
            Return
        End If

        Dim _ds As List(Of DataTable) = BO.DataSetFactory.GetPayRollDataset(_QD)
        FlexcelOuput_WithData(_ds, cmd, _templateID)
    End Sub


    Protected Overrides Sub ExtractData()
        Cursor = Cursors.WaitCursor
        Try
            If Not _QD.IsValidForSQL Then
                SendMsg(velvatix.Helper.ResStr("Filter criteria are not valid yet"))
                ' Exit Try skips the send but still reaches the cursor reset below.
                Exit Try
            End If
            ' Sends a clone rather than _QD itself, so the receiver gets its own query definition.
            SendCmd("EPRQ", _QD.Clone)
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Cursor = Cursors.Arrow
    End Sub

End Class
End Namespace
