' Edits one journal definition record through a form bound to a single business object held in the
' base class field. Each key action (new, fetch, copy, delete) reads the journal type from the key
' text box, and new, fetch, copy and save replace the held object and rebind the form so the
' controls show the new instance. Commit either saves the edited object or runs the command stored
' in the tag of WP. Create, delete, copy and amend commands clear the cached journal definition
' list so later reads reload it.
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Forms.Office
Imports velvatix.BO
Imports velvatix.BO.FA
Imports velvatix.BO.LA
Imports velvatix.BO.Rules
Imports velvatix.Helper
Imports Csla
Namespace LA
Public Class JDUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Journal Definition")
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        ' Starts with a blank object so that binding on load has a data source before any key is
        ' entered.
        _JD = velvatix.BO.LA.JD.BlankJD()
    End Sub

    ''' <summary>
    ''' Typed view over the base class field. Setting it does not update the form, so callers follow
    ''' it with BindBO.
    ''' </summary>
    Private Property _JD() As JD
        Get
            Return _obj
        End Get
        Set(ByVal value As JD)
            _obj = value
        End Set
    End Property

    Private Sub JDUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BindBO()
        Me.UIReset()
        'SET TO LAYOUT TYPE OF THE JOURNAL DEFINITION CONTROL REPORTS
        Me.QueryLink3.LinkSource = velvatix.BO.RDInfoList.GetRDInfoList_ByLayoutType("JL")
    End Sub
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object = Me.WP.Tag
        ' Only the data accept state persists on commit. Complete runs only when SaveJD returns
        ' True, so a failed save leaves the form in that state for correction.
        If _state = State.DataAccept Then
            If SaveJD() Then
                Me.Complete(CStr(cmd))
            End If
        Else
            Me.Execute(CStr(cmd))
        End If
    End Sub

    ''' <summary>
    ''' Other commands, such as a plain fetch, leave the cache alone.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        If cmd = "Create" OrElse _
         cmd = "Delete" OrElse _
         cmd = "Copy" OrElse _
         cmd = "Amend" Then
            velvatix.BO.LA.JDInfoList.InvalidateCache()
        End If
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.LA.JD.Exists(Me.JournalTypeTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The new key is trimmed and uppercased, so " gj " becomes "GJ", while NewBO and GetBO
            ' only trim.
            Dim bo As velvatix.BO.LA.JD = _JD.CloneJD(Me.JournalTypeTextBox.Text.Trim().ToUpper())
            _JD = bo
            Me.BindBO()
            Me.UIAmend()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim aOK As Boolean = False
        Try
            _JD = velvatix.BO.LA.JD.NewJD(Me.JournalTypeTextBox.Text.Trim())
            aOK = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return aOK
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim aOK As Boolean = False
        Try
            _JD = velvatix.BO.LA.JD.GetJD(Me.JournalTypeTextBox.Text.Trim)
            aOK = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return aOK
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim aOK As Boolean = False
        Try
            velvatix.BO.LA.JD.DeleteJD(Trim(Me.JournalTypeTextBox.Text.Trim))
            aOK = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return aOK
    End Function
    Private Function SaveJD() As Boolean
        Dim aOK As Boolean = False
        Try
            ' ApplyEdit closes the pending edit before Save. Save returns a new instance, so the
            ' field is reassigned and rebound; without that the form would keep showing the
            ' pre-save object.
            _JD.ApplyEdit()
            _JD = _JD.Save()
            aOK = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return aOK
    End Function

    Protected Overrides Sub BindBO()
        Me.JDBindingSource.DataSource = _JD
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.JournalTypeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.JournalNameTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _JD.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' Clears the cache first so the report reflects the latest stored definitions, then shreds
        ' the list into one DataTable returned in a one-item list.
        velvatix.BO.LA.JDInfoList.InvalidateCache()
        Dim alst = velvatix.BO.LA.JDInfoList.GetJDInfoList().ToList()
        Dim sh As New velvatix.BO.ObjectShredder(Of velvatix.BO.LA.JDInfo)
        Dim lst As New System.Collections.Generic.List(Of System.Data.DataTable)
        lst.Add(sh.Shred(alst, Nothing, System.Data.LoadOption.OverwriteChanges))
        Return lst
    End Function
    Protected Overrides Sub TransferIn()
        Try
            velvatix.BO.LA.JDInfoList.InvalidateCache()
            ' The dialog is keyed on "JournalType" and given a blank object as a template. Errors
            ' from it are reported through SendMsg rather than thrown.
            Dim ti As New TIDL(Of velvatix.BO.LA.JD)("JournalType", velvatix.BO.LA.JD.BlankJD(), SatResourceProxy.ResStr("TransferInPrompt"))
            ti.ShowDialog()
            ti = Nothing
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
