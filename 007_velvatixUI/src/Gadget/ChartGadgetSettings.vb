' Lets the user configure a chart gadget, binding five query-link controls to the selected fields
' of the query design whose ID is typed in QdIdTextBox. On load the form localizes itself, sets
' its icons and fills the links once. The links are refilled whenever the ID box is validated, or
' when a ValueSelector dialog tagged with that box closes. Other handlers open the query designer
' for the ID, download an Excel template named from the template box or the ID, and close the
' dialog with OK.
Namespace Gadget
Public Class ChartGadgetSettings
    Implements IDialogClosing

    Private Sub ListBoxGadgetSettings_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Localization.Localize(Me)

        ' Passing Nothing works because the handler ignores its arguments; this fills the links
        ' from any ID already in the box before the user edits it.
        QdIdTextBox_Validated(Nothing, Nothing)
        '
        btnSave.Image = velvatixRes.ResImg("miniSave.gif")
        btnSave.ImageAlign = ContentAlignment.MiddleLeft
        '
        navAction.Image = velvatixRes.ResImg("miniAction")
        navDataSource.Image = velvatixRes.ResImg("miniDataSource")
        navVisual.Image = velvatixRes.ResImg("miniVisual")
        Me.Icon = velvatixRes.ResIco("Parameters", False)

    End Sub

    Private Sub btnQueryDesigner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQueryDesigner.Click
        Dim partType As String = "QD"
        Dim cmd As New velvatix.Helper.velvatixCmdArgs
        cmd.ID = QdIdTextBox.Text
        Dim part As velvatix.UI.UIPart = UIPartFactory.GetPart(partType, cmd)
        PartHostingForm.ShowPartForm(part, True, , Nothing)
    End Sub

    Private Sub QdIdTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles QdIdTextBox.Validated
        RepopulateFieldsSource()
    End Sub


    Private Sub labDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labDesign.Click

        Try
            Dim tempName As String = Nothing
            ' The template box wins, and the query ID is used only when it is empty; if both are
            ' empty a message is shown instead of a download.
            If Not String.IsNullOrEmpty(txtTemplate.Text) Then
                tempName = velvatix.BO.FlexcelRepository.GetTemplateName(txtTemplate.Text)
            ElseIf Not String.IsNullOrEmpty(QdIdTextBox.Text) Then
                tempName = velvatix.BO.FlexcelRepository.GetTemplateName(QdIdTextBox.Text)
            End If

            If tempName IsNot Nothing Then
                DownloadGateway.Start(tempName, Me)
            Else
                ConfirmDialog.Confirm(velvatix.Helper.SatResourceProxy.ResStr("Template name is defined in Excel Template Box or from Query Designer Code. Both of them are empty now"))
            End If
        Catch ex As Exception
            ConfirmDialog.ShowError(ex)
        End Try


    End Sub

    Private Sub btnSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Setting DialogResult before Close lets the caller tell a save apart from other ways of
        ' closing.
        DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Close()
    End Sub

    Public Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Implements IDialogClosing.DialogClosed
        Try
            If Sender Is Nothing Then
                Exit Sub
            End If
            ' Matching the full type name means only an exact ValueSelector reaches the case
            ' below, not a subclass.
            Dim typeFullname As String = Sender.GetType().ToString()
            Select Case typeFullname
                Case GetType(ValueSelector).ToString
                    Dim vs As ValueSelector = Sender
                    ' Only a selector tagged with the ID box triggers a refresh, so other
                    ' selectors opened from this form leave the links alone.
                    If vs.Tag IsNot Nothing AndAlso CType(vs.Tag, Object).Equals(Me.QdIdTextBox) Then
                        RepopulateFieldsSource()
                    End If
            End Select

        Catch ex As Exception
            ConfirmDialog.ShowError(ex)
        End Try
    End Sub

    Private Sub RepopulateFieldsSource()
        ' With an empty or unknown ID the links keep their previous sources rather than being
        ' cleared.
        If Not String.IsNullOrEmpty(QdIdTextBox.Text) AndAlso velvatix.BO.SQLBuilder.QD.Exists(QdIdTextBox.Text) Then
            Dim myQd = velvatix.BO.SQLBuilder.QD.GetQD(QdIdTextBox.Text)
            QueryLink2.LinkSource = myQd.Selected
            QueryLink3.LinkSource = myQd.Selected
            QueryLink4.LinkSource = myQd.Selected
            QueryLink5.LinkSource = myQd.Selected
            QueryLink6.LinkSource = myQd.Selected

        End If
    End Sub

End Class
End Namespace
