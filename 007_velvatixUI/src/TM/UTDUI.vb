' Gives a screen for viewing and editing a UTD record, keyed by the code typed into the code box.
' The constructor picks the record, the Load handler binds it and resets the screen, and the
' protected overrides supply the create, fetch, copy, delete, save and cancel steps that the base
' part calls. Each step that replaces the record stores it through _UTD and then calls BindBO, so
' the binding source shows the new object.
Imports velvatix.BO.TM
Imports Csla
Imports velvatix.Helper
Imports Csla.Core
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Common

Namespace TM
Public Class UTDUI

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("User Table Definition")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Utd", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Typed view of the inherited _obj field. Setting it does not rebind, so each setter in this
    ''' class follows it with BindBO.
    ''' </summary>
    Private Property _UTD() As UTD
        Get
            Return _obj
        End Get
        Set(ByVal value As UTD)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' A blank record is set first, so a missing id or a failed fetch still leaves an object to
        ' bind. A fetch error is only logged, not shown.
        _UTD = UTD.BlankUTD()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _UTD = UTD.GetUTD(args.ID.Trim)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub


    Private Sub UTDUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        BindBO()
        Me.UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit


        Dim cmd As Object = Me.WP.Tag

        ' In the DataAccept state the command completes only after a successful save. A failed
        ' save leaves the part as it is so the user can correct the data. In any other state the
        ' command in the tag is executed directly.
        If _state = UIGenPart.State.DataAccept Then
            If Me.SaveUTD Then

                Me.Complete(cmd)
            End If
        Else

                Me.Execute(cmd)

        End If


    End Sub


    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' Only these commands change which records exist or what they hold, so only they clear
            ' the cached UTDInfoList.
            Case "Create", "Delete", "Copy", "Amend"
                UTDInfoList.InvalidateCache()
        End Select
    End Sub


    Protected Overrides Function BOExists() As Boolean


        Return UTD.Exists(UtdCodeKryptonTextBox.Text.Trim())

    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the code now in the key box. The screen then switches to amend mode
            ' for editing the copy.
            Dim BO As UTD = _UTD.CloneUTD(UtdCodeKryptonTextBox.Text.Trim())

            _UTD = BO

            BindBO()

            Me.UIAmend()

        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim success As Boolean = False
        Try
            _UTD = UTD.NewUTD(UtdCodeKryptonTextBox.Text.Trim())
            success = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return success

    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim success As Boolean = False

        Try
            _UTD = UTD.GetUTD(UtdCodeKryptonTextBox.Text.Trim())
            success = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return success

    End Function

    Protected Overrides Function DeleteBO() As Boolean

        Dim success As Boolean = False

        Try
            ' Deletes by code alone, so the bound object is not replaced here.
            UTD.DeleteUTD(UtdCodeKryptonTextBox.Text.Trim())
            success = True
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return success

    End Function



    Private Function SaveUTD() As Boolean
        Dim success As Boolean = False

        Try
            ' ApplyEdit commits pending edits before Save. Save returns a new object, which must
            ' replace the old one and be rebound, or later edits would go to the stale instance.
            _UTD.ApplyEdit()
            _UTD = _UTD.Save()
            success = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return success

    End Function

    Protected Overrides Sub BindBO()
        Me.UTDBindingSource.DataSource = _UTD

    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.UtdCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _UTD.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return UTDInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try

            ' The dialog is built on a blank record with UtdCode as its key field. Its result is
            ' not read here.
            Dim tfin As TIDL(Of UTD) = New TIDL(Of UTD)("UtdCode", UTD.BlankUTD(), SatResourceProxy.ResStr("TransferInPrompt"))
            tfin.ShowDialog()

        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

End Class
End Namespace
