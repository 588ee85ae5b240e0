' Edits one movement definition record, keyed by the movement type typed into MovementTypeTextBox.
' The inherited UIGenPart calls the overrides here. Each load, create or copy reads the trimmed
' key, replaces the business object held in the base field _obj, and rebinds it to MDBindingSource
' so the controls show the new object. Commit saves only in the DataAccept state and otherwise
' hands the tag to Execute. Commands that change the set of records clear the cached MDInfoList so
' later lists and reports reload it.
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.BO.PI

Namespace PI
Public Class MDUI
    Inherits velvatix.UI.UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Movement Definition")
        End Get
    End Property


#Region " Properties & Methods Changed to BO "

    '================================================================================
    ' This Section use Part variables
    '================================================================================

    Private Shadows Property _MD() As MD
        Get
            ' Typed view over the base class's _obj. Assigning it swaps the object the base works
            ' on, so BindBO must follow each assignment or the controls keep showing the old one.
            Return CType(_obj, MD)
        End Get
        Set(ByVal value As MD)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens on a blank movement definition; the key entered picks the record.</summary>
    Public Sub New()
        InitializeComponent()
        _MD = MD.BlankMD()
    End Sub

#End Region

#Region " Activation "

    Private Sub MDUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Me.BindBO()
        Call Me.UIReset()
        '
        ' Set the link sources based on the screen
        '
        RDQueryLink.LinkSource = RDInfoList.GetRDInfoList_ByLayoutType("ML")


    End Sub

#End Region

#Region " Save MD "

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' In DataAccept, Complete runs only when SaveMD returns True. A failed save skips it, so
        ' the user can correct the data and commit again.
        Select Case _state
            Case State.DataAccept
                If SaveMD() Then
                    Call Me.Complete(WP.Tag)
                End If
            Case Else
                Call Me.Execute(WP.Tag)
        End Select
    End Sub

#End Region

#Region " Interface to DataPortal "


    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' Only these four commands change which records exist, so other commands leave the
            ' cache alone.
            Case "Create", "Delete", "Copy", "Amend"
                MDInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return MD.Exists(MovementTypeTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()
        Try
            ' Unlike NewBO and GetBO, the key is also upper-cased here, so "ab1" becomes "AB1" on
            ' the clone.
            Me._MD = _MD.CloneMD(MovementTypeTextBox.Text.Trim.ToUpper)
            Call Me.BindBO()
            Call Me.UIAmend()
        Catch ex As Exception
            Call Me.SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ok As Boolean = False
        Try
            ' If NewMD throws, the assignment never happens, so _MD keeps its previous object and
            ' False is returned.
            Me._MD = MD.NewMD(MovementTypeTextBox.Text.Trim())
            ok = True
            Call Me.BindBO()
        Catch ex As Exception
            Call Me.SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim ok As Boolean = False
        Try
            ' As in NewBO, a failed fetch leaves the prior object bound and reports the error.
            Me._MD = MD.GetMD(MovementTypeTextBox.Text.Trim())
            ok = True
            Call Me.BindBO()
        Catch ex As Exception
            Call Me.SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim ok As Boolean = False
        Try
            ' The form is not rebound, so _MD still holds the deleted record afterwards.
            MD.DeleteMD(Trim(MovementTypeTextBox.Text.Trim()))
            ok = True
        Catch ex As Exception
            Call Me.SendMsg(ex)
        End Try
        Return ok
    End Function

    Private Function SaveMD() As Boolean
        Dim ok As Boolean = False
        Try
            ' ApplyEdit commits pending field edits first. Save returns an object that must
            ' replace _MD and be rebound, or further edits would go to the pre-save instance.
            Me._MD.ApplyEdit()
            Me._MD = Me._MD.Save()
            ok = True
            Call Me.BindBO()
        Catch ex As Exception
            Call Me.SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Sub BindBO()
        Me.MDBindingSource.DataSource = Me._MD
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.MovementTypeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.DescriptnTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        Call Me._MD.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        ' Cleared first so the report includes records saved in this session. The list is shredded
        ' into a single DataTable.
        Call MDInfoList.InvalidateCache()
        Dim myc As List(Of MDInfo) = MDInfoList.GetMDInfoList().ToList()
        Dim myt As New ObjectShredder(Of MDInfo)()

        Dim ReportDataTable As New List(Of DataTable)
        ReportDataTable.Add(myt.Shred(myc, Nothing, LoadOption.OverwriteChanges))

        Return ReportDataTable
    End Function

#End Region

#Region " Transfer In / Out "

    Protected Overrides Sub TransferIn()
        Try
            ' Cleared before the import dialog. The dialog gets the key property name, a blank MD
            ' as its template and a localized prompt.
            Call MDInfoList.InvalidateCache()
            Using m As New TIDL(Of velvatix.BO.PI.MD)("MovementType", CType(MD.BlankMD(), velvatix.BO.PI.MD), SatResourceProxy.ResStr("TransferInPrompt"))
                m.ShowDialog()
            End Using
        Catch ex As Exception
            Call Me.SendMsg(ex)
        End Try
    End Sub

#End Region


End Class
End Namespace
