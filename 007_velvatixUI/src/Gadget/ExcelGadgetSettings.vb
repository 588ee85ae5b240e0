' Settings dialog for an Excel gadget. On load it localizes the form, sets its icons and, when the
' caller has filled the dashboard variable dictionary, offers that dictionary's keys as
' multi-value link choices. One button opens the query designer part for the entered ID, and a
' link downloads a template resolved from the template box or from that ID. Save closes the dialog
' with OK.
Imports Gizmox.WebGUI.Forms, velvatix.BO, velvatix.Helper

Namespace Gadget
Public Class ExcelGadgetSettings
    Implements IDialogClosing

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub ExcelGadgetSettings_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        TextLogger.Log("ExcelGadget settings loading  ")
        TextLogger.Flush()
        Localize(Me)
        btnSave.Image = velvatixRes.ResImg("miniSave.gif", True)
        navAction.Image = velvatixRes.ResImg("miniAction", False)
        navDataSource.Image = velvatixRes.ResImg("miniDataSource", False)
        navVisual.Image = velvatixRes.ResImg("miniVisual", False)

        Icon = velvatixRes.ResIco("Parameters", False)
        VarsLink._isMultiValue = True
        ' The dictionary is only read here, so it must be assigned before the form loads; when it
        ' is Nothing, the link source is left unset.
        If _dasboardVariables IsNot Nothing Then
            VarsLink.LinkSource = (From itm In _dasboardVariables Select New SimpleInfo With {._Code = itm.Key}).ToList
        End If
    End Sub

    ''' <summary>
    ''' Its keys become SimpleInfo codes; its values are not read in this file.
    ''' </summary>
    Friend _dasboardVariables As Dictionary(Of String, String)

    Private Sub btnQueryDesigner_Click(sender As Object, e As EventArgs) Handles btnQueryDesigner.Click
        Dim linkCode As String = "QD"
        Dim part As velvatix.UI.UIPart
        Dim args As velvatix.Helper.velvatixCmdArgs = New velvatix.Helper.velvatixCmdArgs
        args.ID = QdIdTextBox.Text
        part = UIPartFactory.GetPart(linkCode, args)
        PartHostingForm.ShowPartForm(part, True, "", Nothing)
    End Sub

    Private Sub labDesign_Click(sender As Object, e As EventArgs) Handles labDesign.Click
        Try
            Dim tplName As String = Nothing
            ' The Excel template box takes precedence over the query designer ID; when both are
            ' empty, tplName stays Nothing and the message below is shown.
            If Not String.IsNullOrEmpty(txtExcelTemplate.Text) Then
                tplName = FlexcelRepository.GetTemplateName(txtExcelTemplate.Text)
            ElseIf Not String.IsNullOrEmpty(QdIdTextBox.Text) Then
                tplName = FlexcelRepository.GetTemplateName(QdIdTextBox.Text)
            End If
            If tplName IsNot Nothing Then
                DownloadGateway.Start(tplName, Me)
            Else
                ConfirmDialog.Confirm(SatResourceProxy.ResStr("Template name is defined in Excel Template Box or from Query Designer Code. Both of them are empty now"))
            End If
        Catch ex As Exception
            ConfirmDialog.ShowError(ex)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Setting OK before Close lets the caller tell a save apart from other ways of closing the
        ' dialog.
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Implements IDialogClosing.DialogClosed

    End Sub

End Class
End Namespace
