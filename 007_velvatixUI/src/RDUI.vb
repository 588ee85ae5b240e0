' Edits one report definition record, keyed by the text in the report definition box, by filling
' in the hooks a base form calls (create, fetch, delete, copy, bind, focus, cancel). The record is
' held in one private property, and each step that replaces it calls BindBO afterwards so the
' bound controls follow the new object. Committing a command in the DataAccept state saves first
' and completes only on success. Other commands run directly and clear the cached list when keys
' may change. Upload and Download move the record's spreadsheet template.
Imports velvatix

Public Class RDUI

    ''' <summary>
    ''' Typed wrapper over _obj; assigning it does not refresh the controls, so callers that replace
    ''' the record call BindBO next.
    ''' </summary>
    Private Property _RD() As BO.RD
        Get
            Return Me._obj
        End Get
        Set(ByVal value As BO.RD)
            Me._obj = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' Starts with a blank record so the binding made in Load has a non-null source before any
        ' key is entered.
        Me._RD = BO.RD.BlankRD()
    End Sub

    Private Sub RDUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BindBO()
        Me.UIReset()
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd As Object = Me.WP.Tag
        ' If the save fails, its error is shown and Complete is skipped, so the command is not
        ' completed on unsaved data.
        If Me._state = State.DataAccept Then
            'Save data first
            If Me.SaveRD Then
                'Perform accept command on data saved
                Me.Complete(cmd)
            End If
        Else
            'execute command
            Me.Execute(cmd)
            'reload the list if the primary key or name may be affected
            Select Case cmd
                ' These commands can add, remove or rename keys, so the cached info list is
                ' cleared and rebuilt on its next read.
                Case "Create", "Delete", "Copy", "Amend"
                    BO.RDInfoList.InvalidateCache()
            End Select
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Upload"
                    UI.Uploader.UploadReportTemplate(Me._RD.ReportDefinition)

                Case "Download"
                    ' Nothing happens when the key is empty or when LoadTemplate returns Nothing;
                    ' no message is shown in either case.
                    If String.IsNullOrEmpty(Me._RD.ReportDefinition) = False Then
                        Dim rptepo As New BO.FlexcelRepository
                        Dim xls As FlexCel.XlsAdapter.XlsFile = rptepo.LoadTemplate(Me._RD.ReportDefinition)
                        If xls IsNot Nothing Then
                            ' File name is the key plus ".xls", so key SALES is written to
                            ' SALES.xls in the user folder, replacing an earlier copy.
                            Dim tempfn As String = My.Computer.FileSystem.CombinePath(Helper.FileRepository.UserFolder, Me._RD.ReportDefinition & ".xls")
                            xls.Save(tempfn)
                            UI.DownloadGateway.Start(tempfn, Me)
                        End If
                    End If

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            ' Any exception, including one from the base routing, is reported to the user instead
            ' of propagating.
            Me.SendMsg(ex)
        End Try
        ' Runs after both the success and the error paths, so the cursor is always reset.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

    End Sub


    Protected Overrides Function BOExists() As Boolean
        Return BO.RD.Exists(Me.ReportDefinitionTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The new key is upper-cased here, while NewBO and GetBO only trim it, so typing
            ' "sales" copies to "SALES".
            Dim obj As BO.RD = Me._RD.CloneRD(Me.ReportDefinitionTextBox.Text.Trim.ToUpper)
            Me._RD = obj
            Me.BindBO()
            Me.UIAmend()
        Catch ex As Exception
            Me.SendMsg(ex.Message)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim blnRet As Boolean = False
        Try
            Me._RD = BO.RD.NewRD(Me.ReportDefinitionTextBox.Text.Trim)
            blnRet = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex.Message)
        End Try
        Return blnRet
    End Function
    Protected Overrides Function GetBO() As Boolean
        Dim blnRet As Boolean = False
        Try
            Me._RD = BO.RD.GetRD(Me.ReportDefinitionTextBox.Text.Trim)
            blnRet = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex.Message)
        End Try
        Return blnRet
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim blnRet As Boolean = False
        Try
            ' Unlike NewBO and GetBO, this does not replace or rebind the held record.
            BO.RD.DeleteRD(Trim(Me.ReportDefinitionTextBox.Text.Trim))
            blnRet = True
        Catch ex As Exception
            Me.SendMsg(ex.Message)
        End Try
        Return blnRet
    End Function
    Private Function SaveRD() As Boolean
        Dim blnRet As Boolean = False
        Try
            ' ApplyEdit commits pending bound edits before Save; rebinding afterwards shows the
            ' object as saved.
            Me._RD.ApplyEdit()
            Me._RD.Save()
            blnRet = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex.Message)
        End Try
        Return blnRet
    End Function

    Protected Overrides Sub BindBO()
        Me.RDBindingSource.DataSource = Me._RD
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.ReportDefinitionTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        Me.DescriptnTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        Me._RD.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' Cleared first so the report lists current records instead of a cached list.
        BO.RDInfoList.InvalidateCache()
        Dim lis As List(Of BO.RDInfo) = BO.RDInfoList.GetRDInfoList.ToList
        Dim shet As New BO.ObjectShredder(Of BO.RDInfo)

        Dim ds As List(Of DataTable) = New List(Of DataTable)
        ' The report dataset holds a single table built from the info list.
        ds.Add(shet.Shred(lis, Nothing, LoadOption.OverwriteChanges))

        GetMyReportDataset = ds


    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The dialog gets the key field name and a blank record as its template; its result is
            ' not read here.
            Dim oTIDL As New velvatix.UI.TIDL(Of BO.RD)("ReportDefinition", BO.RD.BlankRD(), Helper.SatResourceProxy.ResStr("TransferInPrompt"))
            oTIDL.ShowDialog()
        Catch ex As Exception
            Me.SendMsg(ex.Message)
        End Try
    End Sub

End Class
