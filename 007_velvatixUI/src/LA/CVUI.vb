' A form edits one conversion-rate record identified by four trimmed text boxes: code, period,
' from account and to account. It overrides the base part's hooks for create, fetch, delete, copy
' and existence checks, and each successful load rebinds CVBindingSource to the current object. On
' commit it either saves the bound record or runs the stage held in WP.Tag. The record is kept in
' the base's _obj field and is exposed here typed as CV.
Imports velvatix.Helper
Imports Csla

Imports velvatix.BO
Imports velvatix.BO.LA

Namespace LA
Public Class CVUI
    Inherits velvatix.UI.UIGenPart

#Region " Private "

    Public Sub New()
        InitializeComponent()
        ' Starts with a blank record so the Load handler's BindBO has an object to bind before any
        ' key is looked up.
        _CV = velvatix.BO.LA.CV.BlankCV()
    End Sub

    ''' <summary>
    ''' Reads and writes the base class's _obj, so the base and this form work on the same object.
    ''' </summary>
    Private Shadows Property _CV() As CV
        Get
            Return _obj
        End Get
        Set(ByVal value As CV)
            _obj = value
        End Set
    End Property

#End Region

#Region " Component Properties "

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Conversion Rate")
        End Get
    End Property

#End Region

#Region " Wiring functions "

    Private Sub CVUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        BindBO()
        MyBase.UIReset()
        
        ' The reporting-rate controls are shown only when LEX reports that the other amount is the
        ' pivot.
        Dim IsPivot As Boolean = LEX.GetLEX.OtherAmountIsPivot
        OperatorTextBox1.Visible = IsPivot
        ReportingRateLabel.Visible = IsPivot
        ReportingRateTextBox.Visible = IsPivot
    End Sub

#End Region

#Region " Commands "

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim stagetodo As Object = WP.Tag
        ' In DataAccept state the stage completes only if the save succeeds; a failed save leaves
        ' the form as it was.
        If _state = State.DataAccept Then
            If SaveCV() Then
                Complete(CStr(stagetodo))
            End If
        Else
            Execute(CStr(stagetodo))
            ' Create, Delete and Copy clear the cached info list; any other stage leaves the cache
            ' as it is.
            If stagetodo = "Create" Then
                CVInfoList.InvalidateCache()
            End If
            If stagetodo = "Delete" Then
                CVInfoList.InvalidateCache()
            End If
            If stagetodo = "Copy" Then
                CVInfoList.InvalidateCache()
            End If
        End If
    End Sub

#End Region

    Protected Overrides Function BOExists() As Boolean
        Return CV.Exists(CodeTextBox.Text.Trim, PeriodTextBox.Text.Trim, FromAcctTextBox.Text.Trim, ToAcctTextBox.Text.Trim)
    End Function
    ' For Window - request construct from an existing UI
    Protected Overrides Sub Copy()
        Try
            Dim x As Object
            ' The clone takes its new key from the text boxes, so the target key must be typed in
            ' before copying; if CloneCV throws, _CV is left unchanged.
            x = _CV.CloneCV( _
                CodeTextBox.Text.Trim, PeriodTextBox.Text.Trim, FromAcctTextBox.Text.Trim, ToAcctTextBox.Text.Trim)
            _CV = CType(x, CV)
            BindBO()
            MyBase.UIAmend()
        Catch ex As Exception
            MyBase.SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim success As Boolean = False
        Try
            _CV = CV.NewCV(CodeTextBox.Text.Trim, PeriodTextBox.Text.Trim, FromAcctTextBox.Text.Trim, ToAcctTextBox.Text.Trim)
            success = True
            BindBO()
        Catch ex As Exception
            MyBase.SendMsg(ex)
        End Try
        Return success
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim success As Boolean = False
        Try
            ' If the fetch throws, the error is reported, False is returned and _CV keeps its
            ' previous object.
            _CV = CV.GetCV(CodeTextBox.Text.Trim, PeriodTextBox.Text.Trim, FromAcctTextBox.Text.Trim, ToAcctTextBox.Text.Trim)
            success = True
            BindBO()
        Catch ex As Exception
            MyBase.SendMsg(ex)
        End Try
        Return success
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim success As Boolean = False
        Try
            CV.DeleteCV(CodeTextBox.Text.Trim, PeriodTextBox.Text.Trim, FromAcctTextBox.Text.Trim, ToAcctTextBox.Text.Trim)
            success = True
        Catch ex As Exception
            MyBase.SendMsg(ex)
        End Try
        Return success
    End Function

    Private Function SaveCV() As Boolean
        Dim success As Boolean = False
        Try
            ' ApplyEdit commits the pending edit before saving; Save returns the saved object,
            ' which replaces _CV and is rebound so later edits go to it.
            _CV.ApplyEdit()
            _CV = CType(_CV.Save(), CV)
            success = True
            BindBO()
        Catch ex As Exception
            MyBase.SendMsg(ex)
        End Try
        Return success
    End Function

    Protected Overrides Sub BindBO()
        CVBindingSource.DataSource = _CV
    End Sub

    Protected Overrides Sub FocusFirstKey()
        CodeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        NameTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _CV.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' The cache is cleared first so the report reads current data; the shredder turns the list
        ' into the single table returned.
        CVInfoList.InvalidateCache()
        Dim OLV As List(Of CVInfo) = CVInfoList.GetCVInfoList.ToList
        Dim shredder As New ObjectShredder(Of CVInfo)
        Dim dt2 As New List(Of DataTable)
        dt2.Add((shredder.Shred(OLV, Nothing, LoadOption.OverwriteChanges)))
        Return dt2
    End Function

    Protected Overrides Sub TransferIn()
        Try
            CVInfoList.InvalidateCache()
            ' These key fields and a blank CV template are passed to the transfer-in dialog after
            ' the cache is cleared.
            Dim fields As String() = {"Code", "Period", "FromAcct", "ToAcct"}
            Dim tidl As New TIDL(Of CV)(fields, CV.BlankCV, ResStr("TransferInProm" & _
                                        "pt"))
            tidl.ShowDialog()
        Catch ex As Exception
            MyBase.SendMsg(ex)
        End Try
    End Sub


End Class
End Namespace
