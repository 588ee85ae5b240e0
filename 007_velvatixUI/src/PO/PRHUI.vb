' Edits one PRH requisition header inside the shared generic part framework. The object lives in
' the base `_obj` field and is reached through the typed `_PRH` property. Every load, create, copy
' or save swaps that object and rebinds `PRHBindingSource`, so the controls always show the
' current instance. `RouteCommand` stores each command in `WP.Tag`, and `CommitCommand` reads it
' back later to save and complete, or to execute.
Imports velvatix.Helper
Namespace PO
Public Class PRHUI
    Inherits UIGenPart

#Region " Overrides "
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("PRH")
        End Get
    End Property
#End Region

    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' The blank object is assigned first, so `_PRH` is never Nothing, even when no id is given
        ' or the lookup throws.
        _PRH = BO.PO.PRH.BlankPRH()
        ' An id among the arguments opens that requisition; one not found leaves the blank one.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _PRH = BO.PO.PRH.GetPRH(args.ID)
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try
        End If
    End Sub

#Region " _PRH  Abstraction "
    ''' <summary>
    ''' `CType` throws if the base ever holds an object of another type.
    ''' </summary>
    Private Property _PRH() As BO.PO.PRH
        Get
            Return CType(_obj, BO.PO.PRH)
        End Get
        Set(ByVal value As BO.PO.PRH)
            _obj = value
        End Set
    End Property
#End Region

    Private Sub PRHUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Get BO
        BindBO()
        UIReset()
        DecorateLabels()
    End Sub

    Private Sub DecorateLabels()
        ' The vendor criteria captions come from the requisition type's info. Each label passes
        ' its current text to `Nz` as the fallback.
        Dim myPrtInfo As BO.PO.PRTInfo = BO.PO.PRTInfoList.GetPRTInfo(_PRH.ReqType)
        VendorCriteria1Label.Text = StrUtilities.Nz(myPrtInfo.VCriteria1, VendorCriteria1Label.Text)
        VendorCriteria2Label.Text = StrUtilities.Nz(myPrtInfo.VCriteria2, VendorCriteria2Label.Text)
        VendorCriteria3Label.Text = StrUtilities.Nz(myPrtInfo.VCriteria3, VendorCriteria3Label.Text)
        VendorCriteria4Label.Text = StrUtilities.Nz(myPrtInfo.VCriteria4, VendorCriteria4Label.Text)
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit

        ' This holds the command string that `RouteCommand` stored before the commit was raised.
        Dim myCmd As Object = WP.Tag

        ' In the DataAccept state, `Complete` runs only when `SavePRH` returns True. A failed save
        ' leaves the command pending.
        If _state = State.DataAccept Then
            'Copy effect is consumer of the data being received
            If SavePRH() Then
                Complete(CType(myCmd, String))
            End If
        Else
            Execute(CType(myCmd, String))
        End If

    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' The cached info list is cleared only for commands that add, remove or change
            ' requisitions. Other commands leave it untouched.
            Case "Create", "Delete", "Copy", "Amend"
                BO.PO.PRHInfoList.InvalidateCache()
            Case Else
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)

        ' The tag is set before routing so that `CommitCommand` can recover which command is being
        ' committed.
        WP.Tag = cmd

        Try
            Select Case cmd
                Case "RQH"

                    ' "RQH" is answered by sending "RQHQ" with the current requisition number.
                    SendCmd("RQHQ", _PRH.PrNo)

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Sub

#Region "CRUD"

    Protected Overrides Function BOExists() As Boolean
        ' Existence is checked against the trimmed key text box, not the bound object.
        Return BO.PO.PRH.Exists(PrNoKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the number typed in the key box. It is then bound and put straight
            ' into amend mode.
            Dim myClone As BO.PO.PRH = _PRH.ClonePRH(PrNoKryptonTextBox.Text.Trim)
            _PRH = myClone

            'Bind BO
            BindBO()
            UIAmend()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim done As Boolean = False
        Try
            _PRH = BO.PO.PRH.NewPRH(PrNoKryptonTextBox.Text.Trim)
            done = True

            'Bind BO
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return done
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim done As Boolean = False
        Try
            _PRH = BO.PO.PRH.GetPRH(PrNoKryptonTextBox.Text.Trim)
            done = True

            'Bind BO
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return done
    End Function


    Protected Overrides Function DeleteBO() As Boolean

        Dim done As Boolean = False
        Try
            BO.PO.PRH.DeletePRH(PrNoKryptonTextBox.Text.Trim)
            done = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return done

    End Function

    Private Function SavePRH() As Boolean

        Dim done As Boolean = False
        Try
            ' `ApplyEdit` closes the edit level before saving. `Save` returns the object to keep,
            ' so `_PRH` is replaced and rebound. On an exception `done` stays False.
            _PRH.ApplyEdit()
            _PRH = CType(_PRH.Save(), BO.PO.PRH)
            done = True

            'Bind BO
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return done

    End Function

    Protected Overrides Sub BindBO()
        Me.PRHBindingSource.DataSource = _PRH
    End Sub

#End Region

#Region "States Behaviour"

    Protected Overrides Sub FocusFirstKey()
        PrNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        DateRequestKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _PRH.CancelEdit()
    End Sub

#End Region

#Region "Info Query"
    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        Return BO.PO.PRHInfoList.GetMyReportDataset()
    End Function
#End Region

#Region "Ad Hoc Behaviour"

    Protected Overrides Sub TransferIn()
        Try
            'TI
            Using ui As New TIDL(Of BO.PO.PRH)("PrNo", BO.PO.PRH.BlankPRH(), SatResourceProxy.ResStr("TransferInPrompt"))
                ui.ShowDialog()
            End Using

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Sub

#End Region


End Class
End Namespace
