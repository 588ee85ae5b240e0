' Edits one HR EPH record whose key is a code and a sub-code typed into two text boxes. The base
' form drives the screen through the overridden hooks that this class fills in. The constructor
' loads the record named by the arguments, or a blank one, and Load binds it and resets the UI.
' Create, fetch, delete, copy and existence checks all read the key from the two boxes. After each
' fetch, create, copy or save, BindBO rebinds the form and rebuilds the target link list.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace HR
Public Class EPHUI

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("EPH")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base field _obj, so setting _obj directly, as the constructor does,
    ''' changes the same record.
    ''' </summary>
    Private Property _EPH() As velvatix.BO.HR.EPH
        Get
            Return Me._obj
        End Get
        Set(ByVal value As velvatix.BO.HR.EPH)
            Me._obj = value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the posting profile the arguments name, else on a blank one.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _EPH = velvatix.BO.HR.EPH.BlankEPH
        ' The blank record stays unless the arguments carry a non-empty ID, which is then fetched
        ' through the blank instance.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub
    Private Sub EPHUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LinkSCRContext.LinkSource = BO.CLSInfoList.GetCLSInfoList
        BindBO()
        UIReset()
    End Sub
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd As Object = WP.Tag
        ' In DataAccept state the command in WP.Tag completes only if the save succeeds, so a
        ' failed save leaves the form as it was; in other states the command runs directly.
        If _state = State.DataAccept Then
            If SaveEPH() Then Complete(CStr(cmd))
        Else
            Execute(CStr(cmd))
        End If
    End Sub
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' Only commands that change which records exist drop the cached list.
            Case "Create", "Delete", "Copy", "Amend"
                velvatix.BO.HR.EPHInfoList.InvalidateCache()
        End Select
    End Sub
    Protected Overrides Function BOExists() As Boolean
        ' The key joins both boxes with a colon, so code "A1" and sub "02" give "A1:02".
        Return velvatix.BO.HR.EPH.Exists(String.Format("{0}:{1}", EphCodeKryptonTextBox.Text.Trim, EphSubKryptonTextBox.Text.Trim))
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The clone takes the composite key from the boxes and replaces the held record, and
            ' the form then switches to amend mode; on an error only a message is shown.
            Dim p As velvatix.BO.HR.EPH = Me._EPH.CloneEPH(String.Format("{0}:{1}", EphCodeKryptonTextBox.Text.Trim, EphSubKryptonTextBox.Text.Trim))
            Me._EPH = p
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        Dim valid As Boolean = False
        Try
            Me._EPH = BO.HR.EPH.NewEPH(Me.EphCodeKryptonTextBox.Text.Trim, Me.EphSubKryptonTextBox.Text.Trim)
            valid = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return valid
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim valid As Boolean = False

        Try
            Me._EPH = BO.HR.EPH.GetEPH(Me.EphCodeKryptonTextBox.Text.Trim, Me.EphSubKryptonTextBox.Text.Trim)
            valid = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return valid

    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim valid As Boolean = False

        Try
            velvatix.BO.HR.EPH.DeleteEPH(Me.EphCodeKryptonTextBox.Text.Trim, Me.EphSubKryptonTextBox.Text.Trim)
            valid = True

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return valid

    End Function
    Private Function SaveEPH() As Boolean
        Dim valid As Boolean = False
        Try
            ' ApplyEdit commits pending edits before Save, and the instance Save returns replaces
            ' the held one, so the rebound form shows the stored state.
            Me._EPH.ApplyEdit()
            Me._EPH = Me._EPH.Save()
            valid = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return valid
    End Function
    Protected Overrides Sub BindBO()
        Me.EPHBindingSource.DataSource = Me._EPH
        TargetLink.LinkSource = BO.BOFactory.GetKeyInfoList(_EPH.TargetObj)
    End Sub
    Protected Overrides Sub FocusFirstKey()
        Me.EphCodeKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        Me.DescriptnKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        _EPH.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return velvatix.BO.HR.EPHInfoList.GetMyReportDataset()
    End Function
    Protected Overrides Sub TransferIn()
        Try
            ' The dialog is keyed on the EphCode and EphSub fields, with a blank record as its
            ' template.
            Dim tidlg As New TIDL(Of BO.HR.EPH)("EphCode", "EphSub", velvatix.BO.HR.EPH.BlankEPH, SatResourceProxy.ResStr("TransferInPrompt"))
            tidlg.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub TargetObjKryptonTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TargetObjKryptonTextBox.Validated
        ' Rebuilt when the user leaves the box, so the link list follows the typed TargetObj
        ' value.
        TargetLink.LinkSource = BO.BOFactory.GetKeyInfoList(_EPH.TargetObj)
    End Sub
End Class
End Namespace
