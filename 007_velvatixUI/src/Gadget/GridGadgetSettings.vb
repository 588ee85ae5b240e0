' Drives a settings dialog for a grid gadget that ties a query-designer code and an Excel template
' to a set of QueryLink pickers and to Arg and column text boxes. The QueryLink pickers share one
' source list. It is filled from the query's selected items when the code is validated and once on
' load. It can then be replaced by the template's mapped fields when the Action page is opened.
' The template is found from the Excel template box, falling back to the query code. Saving
' normalizes the Arg and column boxes and closes with OK.
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.UI.Gadget
Imports velvatix
Imports velvatix.UsrMan

Imports DevExpress.Utils

Imports FlexCel.Core
Imports FlexCel.Report
Imports FlexCel.Render
Imports FlexCel.Pdf
Imports FlexCel.XlsAdapter


Namespace Gadget
Partial Public Class GridGadgetSettings
    Inherits Gizmox.WebGUI.Forms.Form

    ''' <summary>
    ''' Runs the validation handler directly so the QueryLink pickers are already populated when the
    ''' form opens with an existing query code. The handler ignores its sender and event arguments,
    ''' so Nothing is passed for both.
    ''' </summary>
    Private Sub ListBoxGadgetSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Localize(Me)
        QdIdTextBox_Validated(Nothing, Nothing)

        Me.btnSave.Image = velvatixRes.ResImg("miniSave.gif", True, Nothing)
        Me.navAction.Image = velvatixRes.ResImg("miniAction", False, Nothing)
        Me.navDataSource.Image = velvatixRes.ResImg("miniDataSource", False, Nothing)
        Me.navVisual.Image = velvatixRes.ResImg("miniVisual", False, Nothing)
        Me.Icon = velvatixRes.ResIco("Parameters", False)
    End Sub

    ''' <summary>
    ''' Opens the part registered under "QD" in a hosting form and passes the current query code as
    ''' its ID. An empty box passes an empty ID.
    ''' </summary>
    Private Sub btnQueryDesigner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQueryDesigner.Click
        Dim ptName As String = "QD"
        Dim args As New velvatixCmdArgs
        args.ID = Me.QdIdTextBox.Text
        Dim part As UIPart = UI.UIPartFactory.GetPart(ptName, args)
        UI.PartHostingForm.ShowPartForm(part, True, "", Nothing)
    End Sub

    ''' <summary>
    ''' Resolves the template name, with the Excel template box taking precedence over the query
    ''' code. If both are filled, the template box is used; if only the query code is filled, that
    ''' is used. When neither gives a name, the user gets a message instead of a download. Any
    ''' failure is shown in an error dialog.
    ''' </summary>
    Private Sub labDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labDesign.Click
        Try
            Dim templateName As String = Nothing
            If Not String.IsNullOrEmpty(Me.txtExcelTemplate.Text) Then
                templateName = FlexcelRepository.GetTemplateName(Me.txtExcelTemplate.Text)
            ElseIf Not String.IsNullOrEmpty(Me.QdIdTextBox.Text) Then
                templateName = FlexcelRepository.GetTemplateName(Me.QdIdTextBox.Text)
            End If
            If templateName IsNot Nothing Then
                DownloadGateway.Start(templateName, Me)
            Else
                ConfirmDialog.Confirm(SatResourceProxy.ResStr("Template name is defined in Excel Template Box or from Query Designer Code. Both of them are empty now"))
            End If
        Catch ex As Exception
            ConfirmDialog.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when the query code is non-empty and the query exists; otherwise the pickers keep
    ''' their current source. Every QueryLink from 2 to 22 gets the same Selected collection, so a
    ''' later assignment on the Action page overrides these sources.
    ''' </summary>
    Private Sub QdIdTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles QdIdTextBox.Validated
        If Not String.IsNullOrEmpty(QdIdTextBox.Text) AndAlso SQLBuilder.QD.Exists(QdIdTextBox.Text) Then
            Dim QD As SQLBuilder.QD = SQLBuilder.QD.GetQD(QdIdTextBox.Text)
            QueryLink4.LinkSource = QD.Selected
            QueryLink2.LinkSource = QD.Selected
            QueryLink3.LinkSource = QD.Selected
            QueryLink5.LinkSource = QD.Selected
            QueryLink6.LinkSource = QD.Selected
            QueryLink7.LinkSource = QD.Selected
            QueryLink8.LinkSource = QD.Selected
            QueryLink9.LinkSource = QD.Selected
            QueryLink10.LinkSource = QD.Selected
            QueryLink11.LinkSource = QD.Selected
            QueryLink12.LinkSource = QD.Selected
            QueryLink13.LinkSource = QD.Selected
            QueryLink14.LinkSource = QD.Selected
            QueryLink15.LinkSource = QD.Selected
            QueryLink16.LinkSource = QD.Selected
            QueryLink17.LinkSource = QD.Selected
            QueryLink18.LinkSource = QD.Selected
            QueryLink19.LinkSource = QD.Selected
            QueryLink20.LinkSource = QD.Selected
            QueryLink21.LinkSource = QD.Selected
            QueryLink22.LinkSource = QD.Selected
        End If
    End Sub


    ''' <summary>
    ''' Replaces each of the ten Arg boxes and ten column boxes with its Leaf() result before
    ''' closing. A caller that reads the controls after DialogResult OK therefore sees the
    ''' normalized values.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Arg0.Text = Me.Arg0.Text.Leaf()
        Me.Arg1.Text = Me.Arg1.Text.Leaf()
        Me.Arg2.Text = Me.Arg2.Text.Leaf()
        Me.Arg3.Text = Me.Arg3.Text.Leaf()
        Me.Arg4.Text = Me.Arg4.Text.Leaf()
        Me.Arg5.Text = Me.Arg5.Text.Leaf()
        Me.Arg6.Text = Me.Arg6.Text.Leaf()
        Me.Arg7.Text = Me.Arg7.Text.Leaf()
        Me.Arg8.Text = Me.Arg8.Text.Leaf()
        Me.Arg9.Text = Me.Arg9.Text.Leaf()
        Me.txtColumn0.Text = Me.txtColumn0.Text.Leaf()
        Me.txtColumn1.Text = Me.txtColumn1.Text.Leaf()
        Me.txtColumn2.Text = Me.txtColumn2.Text.Leaf()
        Me.txtColumn3.Text = Me.txtColumn3.Text.Leaf()
        Me.txtColumn4.Text = Me.txtColumn4.Text.Leaf()
        Me.txtColumn5.Text = Me.txtColumn5.Text.Leaf()
        Me.txtColumn6.Text = Me.txtColumn6.Text.Leaf()
        Me.txtColumn7.Text = Me.txtColumn7.Text.Leaf()
        Me.txtColumn8.Text = Me.txtColumn8.Text.Leaf()
        Me.txtColumn9.Text = Me.txtColumn9.Text.Leaf()

        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reacts only when the Action page becomes selected. It resolves the template the same way as
    ''' labDesign_Click and reads the template's map fields. If there are any, it points every
    ''' QueryLink picker at a list of codes built from their MapToField values, replacing the
    ''' query-based sources. No template name or no map fields leaves the pickers unchanged, and
    ''' errors are logged rather than shown.
    ''' </summary>
    Private Sub KryptonNavigator1_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonNavigator1.SelectedIndexChanged
        Try
            If Me.KryptonNavigator1.SelectedItem.Equals(Me.navAction) Then
                Dim templateName As String = Nothing
                If Not String.IsNullOrEmpty(Me.txtExcelTemplate.Text) Then
                    templateName = FlexcelRepository.GetTemplateName(Me.txtExcelTemplate.Text)
                ElseIf Not String.IsNullOrEmpty(Me.QdIdTextBox.Text) Then
                    templateName = FlexcelRepository.GetTemplateName(Me.QdIdTextBox.Text)
                End If
                If String.IsNullOrEmpty(templateName) Then Return
                Dim reader As New ExcelReader(templateName)
                Dim mapFields As List(Of FieldReader) = reader.GetMapFields("")
                If mapFields.Count > 0 Then
                    Dim list As New List(Of SimpleInfo)
                    For Each f As FieldReader In mapFields
                        list.Add(New SimpleInfo With {._Code = f.MapToField})
                    Next
                    Me.QueryLink2.LinkSource = list
                    Me.QueryLink3.LinkSource = list
                    Me.QueryLink4.LinkSource = list
                    Me.QueryLink5.LinkSource = list
                    Me.QueryLink6.LinkSource = list
                    Me.QueryLink7.LinkSource = list
                    Me.QueryLink8.LinkSource = list
                    Me.QueryLink9.LinkSource = list
                    Me.QueryLink10.LinkSource = list
                    Me.QueryLink11.LinkSource = list
                    Me.QueryLink12.LinkSource = list
                    Me.QueryLink13.LinkSource = list
                    Me.QueryLink14.LinkSource = list
                    Me.QueryLink15.LinkSource = list
                    Me.QueryLink16.LinkSource = list
                    Me.QueryLink17.LinkSource = list
                    Me.QueryLink18.LinkSource = list
                    Me.QueryLink19.LinkSource = list
                    Me.QueryLink20.LinkSource = list
                    Me.QueryLink21.LinkSource = list
                    Me.QueryLink22.LinkSource = list
                End If
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub


End Class
End Namespace
