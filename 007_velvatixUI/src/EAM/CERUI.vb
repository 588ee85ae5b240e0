' A Gizmox WebGUI form part for viewing and maintaining one CER business object through the shared
' UIGenPart screen logic. The constructor loads a record by id, falling back to a blank one. Load
' binds it to CERBindingSource, opens it in amend or reset mode, then labels or hides the ten
' extra description fields. The create, get, copy and delete hooks each key on the trimmed CerNo
' text and report exceptions through SendMsg instead of throwing. The commit handler either saves
' and completes the pending command held in WP.Tag, or simply executes it.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.EAM
Imports velvatix.Helper

Namespace EAM
Public Class CERUI
    Inherits velvatix.UI.UIGenPart

#Region " Private Fields, constants, Properties and methods"
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("CER")
        End Get
    End Property

    ''' <summary>
    ''' A typed view over the base field _obj, so assigning here replaces the object the base holds.
    ''' The cast throws if _obj holds something other than a CER.
    ''' </summary>
    Private Property _CER() As BO.EAM.CER
        Get
            Return CType(_obj, CER)
        End Get
        Set(ByVal Value As BO.EAM.CER)
            _obj = Value
        End Set
    End Property

#End Region
    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Starting from a blank record means _CER is set before any fetch. A failed fetch is only
        ' logged, so the form still opens on the blank record.
        _CER = BO.EAM.CER.BlankCER()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _CER = _CER.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A record reporting IsNew opens through UIAmend and an existing one through UIReset. The
    ''' labels are decorated after either path.
    ''' </summary>
    Private Sub CERUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindBO()
        'New
        If _CER.IsNew Then
            MyBase.UIAmend()
        Else 'Existed
            MyBase.UIReset()
        End If
        DecorateLabels()
    End Sub

    ''' <summary>
    ''' Each extension description box is shown only when the label set supplies text for it. For
    ''' example, an empty or Nothing CerExtDesc3 hides both ExtDesc3KryptonTextBox and
    ''' ExtDesc3Label, while a non-empty one becomes the label text. The date label is set without
    ''' such a check.
    ''' </summary>
    Private Sub DecorateLabels()
        Dim labels As EAMLAB = EAMLAB.GetLBL
        If String.IsNullOrEmpty(labels.CerExtDesc0) Then
            Me.ExtDesc0KryptonTextBox.Visible = False
            Me.ExtDesc0Label.Visible = False
        Else
            Me.ExtDesc0Label.Text = labels.CerExtDesc0
        End If
        If String.IsNullOrEmpty(labels.CerExtDesc1) Then
            Me.ExtDesc1KryptonTextBox.Visible = False
            Me.ExtDesc1Label.Visible = False
        Else
            Me.ExtDesc1Label.Text = labels.CerExtDesc1
        End If
        If String.IsNullOrEmpty(labels.CerExtDesc2) Then
            Me.ExtDesc2KryptonTextBox.Visible = False
            Me.ExtDesc2Label.Visible = False
        Else
            Me.ExtDesc2Label.Text = labels.CerExtDesc2
        End If
        If String.IsNullOrEmpty(labels.CerExtDesc3) Then
            Me.ExtDesc3KryptonTextBox.Visible = False
            Me.ExtDesc3Label.Visible = False
        Else
            Me.ExtDesc3Label.Text = labels.CerExtDesc3
        End If
        If String.IsNullOrEmpty(labels.CerExtDesc4) Then
            Me.ExtDesc4KryptonTextBox.Visible = False
            Me.ExtDesc4Label.Visible = False
        Else
            Me.ExtDesc4Label.Text = labels.CerExtDesc4
        End If
        If String.IsNullOrEmpty(labels.CerExtDesc5) Then
            Me.ExtDesc5KryptonTextBox.Visible = False
            Me.ExtDesc5Label.Visible = False
        Else
            Me.ExtDesc5Label.Text = labels.CerExtDesc5
        End If
        If String.IsNullOrEmpty(labels.CerExtDesc6) Then
            Me.ExtDesc6KryptonTextBox.Visible = False
            Me.ExtDesc6Label.Visible = False
        Else
            Me.ExtDesc6Label.Text = labels.CerExtDesc6
        End If
        If String.IsNullOrEmpty(labels.CerExtDesc7) Then
            Me.ExtDesc7KryptonTextBox.Visible = False
            Me.ExtDesc7Label.Visible = False
        Else
            Me.ExtDesc7Label.Text = labels.CerExtDesc7
        End If
        If String.IsNullOrEmpty(labels.CerExtDesc8) Then
            Me.ExtDesc8KryptonTextBox.Visible = False
            Me.ExtDesc8Label.Visible = False
        Else
            Me.ExtDesc8Label.Text = labels.CerExtDesc8
        End If
        If String.IsNullOrEmpty(labels.CerExtDesc9) Then
            Me.ExtDesc9KryptonTextBox.Visible = False
            Me.ExtDesc9Label.Visible = False
        Else
            Me.ExtDesc9Label.Text = labels.CerExtDesc9
        End If
        Me.ExtDate1Label1.Text = labels.EquExtDate1
    End Sub

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return Global.velvatix.UI.velvatixRes.ResImg("CER")
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        ' A fixed identifier, the same whichever record is loaded.
        Return "ECERUI"
    End Function
    ''' <summary>
    ''' WP.Tag holds the command name. In DataAccept state, Complete runs only after SaveCER returns
    ''' True, so a failed save leaves Complete uncalled. In any other state, the command is executed
    ''' directly without saving.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit

        Dim s As Object = WP.Tag
        If Me._state = UIGenPart.State.DataAccept Then
            If Me.SaveCER() Then
                Me.Complete(CStr(s))
            End If
        Else
            Me.Execute(CStr(s))
        End If
    End Sub

    ''' <summary>
    ''' Only commands that can change stored records clear the cached CERInfoList. Any other command
    ''' leaves the cached list as it is.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            Case "Create", "Delete", "Copy", "Amend"
                CERInfoList.InvalidateCache()
        End Select
    End Sub
#Region " BO dependent procedures"

    '    This region handles retreiving and updating a BO 

    Protected Overrides Function BOExists() As Boolean
        ' The key is trimmed first, so a box holding " A1 " checks for "A1".
        Return CER.Exists(Me.CerNoKryptonTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            'Try Clone
            Dim o As BO.EAM.CER
            ' The clone takes its new key from the text box. _CER is replaced, rebound and put
            ' into amend mode only after CloneCER succeeds. On an exception the previous record
            ' stays bound.
            o = _CER.CloneCER(Me.CerNoKryptonTextBox.Text.Trim)
            'SUCESS
            Me._CER = o
            BindBO()
            MyBase.UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim y As Boolean = False
        Try
            ' y is set True right after the fetch or creation succeeds, before rebinding. The
            ' Boolean tells the caller whether _CER now holds the requested record.
            _CER = CER.NewCER(Me.CerNoKryptonTextBox.Text.Trim)
            y = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return y
    End Function
    Protected Overrides Function GetBO() As Boolean
        Dim y As Boolean = False
        Try
            _CER = CER.GetCER(Me.CerNoKryptonTextBox.Text.Trim)
            y = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return y
    End Function

    ''' <summary>
    ''' No rebinding happens here, so _CER and the bound controls still refer to the object that was
    ''' loaded before the delete.
    ''' </summary>
    Protected Overrides Function DeleteBO() As Boolean
        Dim y As Boolean = False
        Try
            CER.DeleteCER(Me.CerNoKryptonTextBox.Text.Trim)
            y = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return y
    End Function

    Private Function SaveCER() As Boolean
        Dim y As Boolean = False
        Try
            ' ApplyEdit runs before Save so that pending edits on the object are part of what gets
            ' saved. The method returns True only once Save has completed.
            Me._CER.ApplyEdit()
            Me._CER.Save()
            y = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return y
    End Function

    ''' <summary>
    ''' Replacing the DataSource points every control bound through CERBindingSource at the current
    ''' _CER. That is why each path that replaces _CER calls this afterwards.
    ''' </summary>
    Protected Overrides Sub BindBO()

        'Sample: Bind TextBox to  BO Property
        Me.CERBindingSource.DataSource = _CER
    End Sub
#End Region

#Region " Screen Sequence control callbacks "

    Protected Overrides Sub FocusFirstKey()
        Me.CerNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.CerTypeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        Me._CER.CancelEdit()
    End Sub
#End Region

#Region "Transaction Menu Operations"

    Protected Overrides Function myQueryList() As System.Collections.IList
        Return BO.EAM.CERInfoList.GetCERInfoList
    End Function

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return CERInfoList.GetMyReportDataset
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The dialog is given the key property name, a blank CER as its template and the
            ' localized prompt. It is shown modally, and any exception goes to SendMsg.
            Dim par As New TIDL(Of BO.EAM.CER)("CerNo", BO.EAM.CER.BlankCER, SatResourceProxy.ResStr("TransferInPrompt"))
            par.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region
End Class
End Namespace
