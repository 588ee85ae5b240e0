' Edits one AD business object, which is keyed by the asset code and page text boxes after both
' are trimmed and upper-cased. The base class drives the create, read, copy, delete and save cycle
' through the overridden hooks here. Each hook that loads or creates a record replaces the object
' held in _obj and rebinds it through ADBindingSource. CommitCommand sends a pending save to
' SaveAD and any other command to Execute, then clears the cached ADInfoList after commands that
' change which records exist. The data hooks report business-layer exceptions through SendMsg; the
' constructor logs them instead.
Imports velvatix.BO
Imports Csla.Validation
Imports Gizmox.WebGUI.Forms
Imports System.Collections.Generic

Namespace FA
Partial Public Class ADUI
    Inherits UIGenPart
    ''' <summary>
    ''' Typed view over the shared _obj field, so assigning _AD replaces the object the base class
    ''' works with.
    ''' </summary>
    Private Property _AD As BO.FA.AD
        Get
            Return Me._obj
        End Get
        Set(ByVal value As BO.FA.AD)
            Me._obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _AD = BO.FA.AD.BlankAD()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' If the id can't be loaded, the exception is logged and the form keeps the blank
                ' record created above.
                _AD = _AD.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub ADUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.BindBO()
        Me.UIReset()
    End Sub

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("ADUI", False, Nothing)
        End Get
    End Property


#Region "CUDF method - Data access"
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim command = Me.WP.Tag
        ' With a save pending, Complete runs only when SaveAD returns True; a failed save leaves
        ' the command uncompleted.
        If Me._state = State.DataAccept Then
            'Pending save
            If SaveAD() = True Then
                Complete(command)
            End If
        Else
            Me.Execute(command)

            ' when command is Create, Delete, Copy, TransferIn, 
            'Invalidate cache
            Select Case command
                ' These commands can add or remove records, so the cached list is cleared after
                ' Execute and later lookups and reports re-read it.
                Case "Create", "Delete", "Copy", "TransferIn"
                    velvatix.BO.FA.ADInfoList.InvalidateCache()
            End Select
        End If
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' For example, " ab1 " and "p2" become "AB1" and "P2"; Copy, NewBO, GetBO and DeleteBO
        ' normalise the key the same way, so all of them address the same record.
        Return BO.FA.AD.Exists(Me.AssetCodeTextBox.Text.Trim.ToUpper, Me.PageTextBox.Text.Trim.ToUpper)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes its new key from the text boxes, and the form then binds the clone
            ' in place of the source.
            Dim savedObj = Me._AD.CloneAD(Me.AssetCodeTextBox.Text.Trim.ToUpper, Me.PageTextBox.Text.Trim.ToUpper)
            Me._AD = savedObj
            Me.BindBO()

            Me.UIAmend()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim newOK = False
        Try
            Me._AD = BO.FA.AD.NewAD(Me.AssetCodeTextBox.Text.Trim.ToUpper, Me.PageTextBox.Text.Trim.ToUpper)
            ' The result becomes True as soon as NewAD returns, even if binding fails afterwards.
            newOK = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return newOK
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim getOK = False
        Try
            Me._AD = BO.FA.AD.GetAD(Me.AssetCodeTextBox.Text.Trim.ToUpper, Me.PageTextBox.Text.Trim.ToUpper)
            getOK = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return getOK
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim delOK = False
        Try
            ' Neither _AD nor the binding changes here; the deleted record stays bound.
            BO.FA.AD.DeleteAD(Me.AssetCodeTextBox.Text.Trim.ToUpper, Me.PageTextBox.Text.Trim.ToUpper)
            delOK = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return delOK
    End Function


    Private Function SaveAD() As Boolean
        Dim savedOK = False
        Try
            ' ApplyEdit commits pending edits before Save. Save returns a new instance, so _AD is
            ' reassigned and rebound or the form would keep the pre-save object.
            Me._AD.ApplyEdit()
            Me._AD = Me._AD.Save()

            savedOK = True

            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return savedOK
    End Function


#End Region


#Region "Ctrl Override"

    Protected Overrides Sub BindBO()
        Me.ADBindingSource.DataSource = Me._AD
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.AssetCodeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.LookupTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        Me._AD.CancelEdit()
    End Sub
#End Region


#Region "Print Report"

    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        ' The cache is cleared first so the report reflects current data; the list is shredded
        ' into a single DataTable.
        velvatix.BO.FA.ADInfoList.InvalidateCache()
        Dim ADList = BO.FA.ADInfoList.GetADInfoList.ToList
        Dim shredder As New BO.ObjectShredder(Of BO.FA.ADInfo)
        Dim dList As New List(Of DataTable)
        dList.Add(shredder.Shred(ADList, Nothing, LoadOption.OverwriteChanges))
        Return dList
    End Function
#End Region

#Region "TransferIn"
    Protected Overrides Sub TransferIn()
        Try
            velvatix.BO.FA.ADInfoList.InvalidateCache()
            Dim t = New UI.TIDL(Of BO.FA.AD)("AssetCode", "Page", BO.FA.AD.BlankAD, velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))
            t.ShowDialog()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub
#End Region

    Private Sub AssetCodeTextBox_Validated(sender As Object, e As System.EventArgs) Handles AssetCodeTextBox.Validated
        ' Limits the page lookup to the entered asset code, which is trimmed here but not
        ' upper-cased.
        QueryPage.LinkSource = BO.FA.ADInfoList.GetADInfoListByAssetCode(Me.AssetCodeTextBox.Text.Trim)
    End Sub
End Class
End Namespace
