' A form part for editing one daily conversion rate record, identified by code, conversion date,
' from account and to account. The record is a business object held in the base class's _obj slot.
' Create, copy, get and save each replace that object and rebind DCBindingSource, so the fields
' show the new instance. On commit in data-accept state the part saves and completes the command.
' Otherwise it runs the command and clears the cached DCInfoList after commands that add or remove
' records. Reports and transfer-in also clear that cache before reading.
Imports Gizmox.WebGUI.Forms
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Windows.Forms
Imports Csla
Imports Csla.Validation
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.BO.Shared
Imports velvatix.BO.Shared.Types
Imports velvatix.BO.LA

Namespace LA
    Partial Public Class DCUI
        Inherits UIGenPart

        Public Sub New()
            InitializeComponent()
            ' Starts with a blank object so the Load handler has something to bind before any key
            ' is typed.
            _DC = velvatix.BO.LA.DC.BlankDC()
        End Sub

        ''' <summary>
        ''' A typed view of the base class's _obj field; assigning here replaces the object the base
        ''' class works on.
        ''' </summary>
        Private Property _DC() As DC
            Get
                Return CType(_obj, DC)
            End Get
            Set(value As DC)
                _obj = value
            End Set
        End Property

        Public Overrides ReadOnly Property PartTitle() As String
            Get
                Return SatResourceProxy.ResStr("Daily Conversion Rate")
            End Get
        End Property

        Private Sub DCUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
            ' Binding happens before UIReset, so the reset starts from the blank object.
            Me.BindBO()
            Me.UIReset()
        End Sub

        '--------------------------------------------------------------------------------
        Private Sub CommitCommand() Handles Me.onCommandCommit
            ' The pending command name is carried in WP.Tag and cast to String when used.
            Dim cmd As Object = WP.Tag
            If _state = UIGenPart.State.DataAccept Then
                ' Complete runs only when the save succeeds; a failed save reports the error
                ' through SendMsg and leaves the part in accept state.
                If SaveDC() Then Complete(CType(cmd, String))
            Else
                Me.Execute(CType(cmd, String))
                ' Create, Delete and Copy change which records exist, so the cached info list is
                ' invalidated; other commands leave it intact.
                Select Case cmd
                    Case "Create", "Delete", "Copy"
                        DCInfoList.InvalidateCache()
                End Select
            End If
        End Sub

        '--------------------------------------------------------------------------------
        Protected Overrides Function BOExists() As Boolean
            ' The four key fields are trimmed the same way in NewBO, GetBO and DeleteBO, so all
            ' four look up the same record.
            Return DC.Exists( _
                CodeTextBox.Text.Trim, convDateTextBox.Text.Trim, FromAcctTextBox.Text.Trim, ToAcctTextBox.Text.Trim)
        End Function

        '--------------------------------------------------------------------------------
        Protected Overrides Sub Copy()
            Try
                ' Only the code is upper-cased for the copy; the other three keys are passed
                ' trimmed as typed.
                Dim newDC As velvatix.BO.LA.DC = _DC.CloneDC( _
                    CodeTextBox.Text.Trim.ToUpper, convDateTextBox.Text.Trim, FromAcctTextBox.Text.Trim, ToAcctTextBox.Text.Trim)
                _DC = newDC
                Me.BindBO()
                ' The clone is bound and the part switches to amend mode, so the copy can be
                ' edited before it is saved.
                Me.UIAmend()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        '--------------------------------------------------------------------------------
        Protected Overrides Function NewBO() As Boolean
            ' Starts False and becomes True only if creation succeeds; exceptions are shown via
            ' SendMsg rather than raised.
            NewBO = False
            Try
                _DC = DC.NewDC( _
                    CodeTextBox.Text.Trim, convDateTextBox.Text.Trim, FromAcctTextBox.Text.Trim, ToAcctTextBox.Text.Trim)
                NewBO = True
                Me.BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Function

        '--------------------------------------------------------------------------------
        Protected Overrides Function GetBO() As Boolean
            GetBO = False
            Try
                _DC = DC.GetDC( _
                    CodeTextBox.Text.Trim, convDateTextBox.Text.Trim, FromAcctTextBox.Text.Trim, ToAcctTextBox.Text.Trim)
                GetBO = True
                Me.BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Function

        '--------------------------------------------------------------------------------
        Protected Overrides Function DeleteBO() As Boolean
            DeleteBO = False
            Try
                DC.DeleteDC( _
                    CodeTextBox.Text.Trim, convDateTextBox.Text.Trim, FromAcctTextBox.Text.Trim, ToAcctTextBox.Text.Trim)
                DeleteBO = True
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Function

        '--------------------------------------------------------------------------------
        Private Function SaveDC() As Boolean
            SaveDC = False
            Try
                ' ApplyEdit commits the open edit level first. CSLA's Save returns a new object,
                ' so the result is stored back and rebound; otherwise the form would keep the
                ' stale instance.
                _DC.ApplyEdit()
                _DC = CType(_DC.Save(), DC)
                SaveDC = True
                Me.BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Function

        '--------------------------------------------------------------------------------
        Protected Overrides Sub BindBO()
            DCBindingSource.DataSource = _DC
        End Sub

        '--------------------------------------------------------------------------------
        Protected Overrides Sub FocusFirstKey()
            CodeTextBox.Focus()
        End Sub

        '--------------------------------------------------------------------------------
        Protected Overrides Sub FocusDataFields()
            NameTextBox.Focus()
        End Sub

        '--------------------------------------------------------------------------------
        Protected Overrides Sub CancelEdit()
            _DC.CancelEdit()
        End Sub

        Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
            ' The cache is cleared first so the report reads current rows instead of an earlier
            ' cached list.
            DCInfoList.InvalidateCache()
            Dim DCInfoL As List(Of DCInfo) = DCInfoList.GetDCInfoList().ToList
            Dim DCInfoSD As New ObjectShredder(Of DCInfo)
            Dim DCInfoDT As DataTable
            GetMyReportDataset = New List(Of DataTable)
            ' The list is shredded into a new DataTable with one row per DCInfo.
            DCInfoDT = DCInfoSD.Shred(DCInfoL, Nothing, LoadOption.OverwriteChanges)
            GetMyReportDataset.Add(DCInfoDT)
        End Function

        Protected Overrides Sub TransferIn()
            Try
                DCInfoList.InvalidateCache()
                ' The four key property names, in the same order as the key text boxes.
                Dim keys() As String = {"Code", "ConvDate", "FromAcct", "ToAcct"}
                ' A blank DC serves as the template object for the transfer dialog.
                Dim tid As New TIDL(Of DC)(keys, DC.BlankDC(), SatResourceProxy.ResStr("TransferInPrompt"))
                tid.ShowDialog()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

    End Class
End Namespace
