' Edits one BO.SO.SD business object, which is held in the base class's _obj field and bound
' through SDBindingSource. The base class calls the overridden command hooks (get, new, copy,
' delete, cancel, report, transfer), and each one that loads or replaces the object rebinds it
' afterwards. Every key-driven operation reads its key from the trimmed TransTypeTextBox text. On
' load, DecorateM shows or hides the M0 to M9 analysis controls according to which codes
' NDInfoList holds. Most command hooks pass exceptions to SendMsg instead of rethrowing them, and
' those that return a Boolean use it to report success.
Imports Csla
Imports velvatix.BO

Namespace PB
Partial Class SDUI

    Inherits UIGenPart

    ''' <summary>
    ''' Typed view over the base field _obj. Setting it does not rebind the form, so each command
    ''' that replaces the object calls BindBO afterwards.
    ''' </summary>
    Private Property _SD As BO.SO.SD
        Get
            Return CType(Me._obj, BO.SO.SD)
        End Get
        Set(ByVal value As BO.SO.SD)
            Me._obj = value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the sales definition the arguments name, else on a blank one; the key entered
    ''' picks the record.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _args = args
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _SD = BO.SO.SD.GetBO(args.ID)
        Else
            _SD = BO.SO.SD.BlankSD()
        End If
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "SDUI"
    End Function

    ''' <summary>
    ''' The object is attached to the binding source before UIReset runs, and the General tab is
    ''' selected last, so the form always opens on that page.
    ''' </summary>
    Private Sub SDUI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        BO.PB.CDInfoList.InvalidateCache()
        Me.SDBindingSource.DataSource = Me._SD
        MyBase.UIReset()

        DecorateM()

        UI.TabControlExtension.SetNavBehaviours(SDNavigator)

        SDNavigator.SelectedTab = navGeneral

    End Sub

    ''' <summary>
    ''' For each code from M0 to M9, the label and its DAnal and HAnal checkboxes share one
    ''' visibility. For example, if only M0 and M3 exist, the other eight rows are hidden. The label
    ''' text is set only when the code is found.
    ''' </summary>
    Private Sub DecorateM()

        Dim d As BO.LA.NDInfo
        Dim has As Boolean = False

        ' d is cleared only here, not between codes, so each read of d.Description is guarded by
        ' the result of its own ContainsCode call.
        d = Nothing
        has = BO.LA.NDInfoList.ContainsCode("M0", d)
        Me.M0.Visible = has
        Me.DAnalM0CheckBox.Visible = has
        Me.HAnalM0CheckBox.Visible = has

        If has Then
            Me.M0.Text = d.Description
        End If

        has = BO.LA.NDInfoList.ContainsCode("M1", d)
        Me.M1.Visible = has
        Me.DAnalM1CheckBox.Visible = has
        Me.HAnalM1CheckBox.Visible = has

        If has Then
            Me.M1.Text = d.Description
        End If

        has = BO.LA.NDInfoList.ContainsCode("M2", d)
        Me.M2.Visible = has
        Me.DAnalM2CheckBox.Visible = has
        Me.HAnalM2CheckBox.Visible = has

        If has Then
            Me.M2.Text = d.Description
        End If

        has = BO.LA.NDInfoList.ContainsCode("M3", d)
        Me.M3.Visible = has
        Me.DAnalM3CheckBox.Visible = has
        Me.HAnalM3CheckBox.Visible = has

        If has Then
            Me.M3.Text = d.Description
        End If

        has = BO.LA.NDInfoList.ContainsCode("M4", d)
        Me.M4.Visible = has
        Me.DAnalM4CheckBox.Visible = has
        Me.HAnalM4CheckBox.Visible = has

        If has Then
            Me.M4.Text = d.Description
        End If

        has = BO.LA.NDInfoList.ContainsCode("M5", d)
        Me.M5.Visible = has
        Me.DAnalM5CheckBox.Visible = has
        Me.HAnalM5CheckBox.Visible = has

        If has Then
            Me.M5.Text = d.Description
        End If

        has = BO.LA.NDInfoList.ContainsCode("M6", d)
        Me.M6.Visible = has
        Me.DAnalM6CheckBox.Visible = has
        Me.HAnalM6CheckBox.Visible = has

        If has Then
            Me.M6.Text = d.Description
        End If

        has = BO.LA.NDInfoList.ContainsCode("M7", d)
        Me.M7.Visible = has
        Me.DAnalM7CheckBox.Visible = has
        Me.HAnalM7CheckBox.Visible = has

        If has Then
            Me.M7.Text = d.Description
        End If

        has = BO.LA.NDInfoList.ContainsCode("M8", d)
        Me.M8.Visible = has
        Me.DAnalM8CheckBox.Visible = has
        Me.HAnalM8CheckBox.Visible = has

        If has Then
            Me.M8.Text = d.Description
        End If

        has = BO.LA.NDInfoList.ContainsCode("M9", d)
        Me.M9.Visible = has
        Me.DAnalM9CheckBox.Visible = has
        Me.HAnalM9CheckBox.Visible = has

        If has Then
            Me.M9.Text = d.Description
        End If
    End Sub

    ''' <summary>
    ''' In the DataAccept state, Complete runs only when SaveSD returns True. A failed save has
    ''' already been reported through SendMsg and leaves the form as it is. In every other state,
    ''' the tag is handed to Execute.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit

        Dim tag As Object = Me.WP.Tag
        If Me._state = State.DataAccept Then
            If Me.SaveSD() Then
                Me.Complete(tag)
            End If
        Else
            Me.Execute(tag)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)

        ' Only these three commands change which records exist, so only they invalidate the
        ' SDInfoList cache.
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" Then
            BO.SO.SDInfoList.InvalidateCache()

        End If

    End Sub

    ''' <summary>
    ''' PageUp and PageDown move between the navigator's pages, and every other command goes to the
    ''' base class. Any exception, including one from the base routing, is reported through SendMsg.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "PageUp"
                    TabControlExtension.SelectPreviousPage(SDNavigator, True)
                Case "PageDown"
                    TabControlExtension.SelectNextPage(SDNavigator, True)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception

            Me.SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The key is trimmed but not upper-cased here, unlike the key Copy passes to CloneSD.
    ''' </summary>
    Protected Overrides Function BOExists() As Boolean
        Return BO.SO.SD.Exists(Me.TransTypeTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the upper-cased, trimmed key, so " ab " becomes "AB". The clone is
            ' bound before UIAmend runs.
            Dim sd As BO.SO.SD = Me._SD.CloneSD(Me.TransTypeTextBox.Text.Trim.ToUpper)
            Me._SD = sd
            Me.BindBO()

            Me.UIAmend()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            Me._SD = BO.SO.SD.NewSD(Me.TransTypeTextBox.Text.Trim)
            ret = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Function GetBO() As Boolean

        Dim ret As Boolean = False
        Try
            Me._SD = BO.SO.SD.GetSD(Me.TransTypeTextBox.Text.Trim)
            ret = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim ret As Boolean = False
        Try
            ' Deletion works from the key text alone, not from the bound object.
            BO.SO.SD.DeleteSD(Trim(Me.TransTypeTextBox.Text.Trim))
            ret = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

        Return ret
    End Function

    Private Function SaveSD() As Boolean
        Dim ret As Boolean = False
        Try
            ' ApplyEdit commits the edit level the binding opened; CSLA saves no object still in edit.
            Me._SD.ApplyEdit()
            ' CSLA's Save returns the saved object, which can be a different instance. The form
            ' therefore keeps the returned object and rebinds it, so that later edits do not go to
            ' the stale copy.
            Me._SD = CType(Me._SD.Save(), BO.SO.SD)
            ret = True

            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Sub BindBO()
        Me.SDBindingSource.DataSource = Me._SD


    End Sub
    Protected Overrides Sub FocusFirstKey()
        Me.TransTypeTextBox.Focus()

    End Sub
    Protected Overrides Sub FocusDataFields()
        Me.DescriptnTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Edits are undone on the object itself. The binding source keeps the same instance.
        Me._SD.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)

        ' The cache is invalidated before reading, so the report lists the current records. The
        ' returned list holds one table, shredded from the SDInfo items with OverwriteChanges.
        BO.SO.SDInfoList.InvalidateCache()

        Dim xList = BO.SO.SDInfoList.GetSDInfoList.ToList
        Dim shredder As New BO.ObjectShredder(Of BO.SO.SDInfo)()
        Dim myDatasets As New List(Of System.Data.DataTable)()
        myDatasets.Add(shredder.Shred(xList, Nothing, System.Data.LoadOption.OverwriteChanges))

        Return myDatasets

    End Function

    Protected Overrides Sub TransferIn()

        Try
            BO.SO.SDInfoList.InvalidateCache()
            ' The dialog is keyed on the TransType field and given a blank SD as its template. It
            ' runs modally, and this hook does not rebind the form afterwards.
            Dim tfrm As New TIDL(Of BO.SO.SD)("TransType", BO.SO.SD.BlankSD, velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))
            tfrm.ShowDialog()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Sub


    ''' <summary>
    ''' This applies only in the edit stage. When one of the listed controls takes focus while the
    ''' analysis page is not the selected page, the navigator brings forward the page that holds
    ''' that control.
    ''' </summary>
    Private Sub MarketKryptonTextBox_Enter(sender As Object, e As EventArgs) Handles Cal01TextBox.Enter, HAnalM0CheckBox.Enter, HAnalM1CheckBox.Enter, HAnalM2CheckBox.Enter, HAnalM3CheckBox.Enter, HAnalM4CheckBox.Enter, HAnalM5CheckBox.Enter, HAnalM6CheckBox.Enter, HAnalM7CheckBox.Enter, HAnalM8CheckBox.Enter, HAnalM9CheckBox.Enter, ManualNosTextBox.Enter
        If Me._uiStage = PartStages.EditSTage Then
            If Not TabControlExtension.SelectedPage(SDNavigator).Equals(navAnalysis) Then
                TabControlExtension.ShowPageContainsControl(sender)
            End If
        End If
    End Sub

End Class
End Namespace
