' Edits the HR label record whose captions the payroll import screen uses as column headers. The
' constructor loads the record with GetLBL, Load binds it and opens the navCER tab, and NewBO and
' GetBO replace it and rebind, returning False after reporting any failure. On commit in the
' DataAccept state, the screen saves through SaveHRLabels and completes the action named by WP.Tag
' only if the save succeeded; in other states it executes that action instead.
Imports velvatix.Helper

Namespace HR
Partial Public Class HRLABUI : Inherits velvatix.UI.UIGenPart
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("HR Labels")
        End Get
    End Property
    ''' <summary>
    ''' Typed view of the base _obj, so base-class code and this screen work on one object; the
    ''' getter's conversion requires _obj to hold an HRLAB.
    ''' </summary>
    Private Shadows Property _HRLAB() As velvatix.BO.HR.HRLAB
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.HR.HRLAB)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the labels of the business entity.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        _HRLAB = velvatix.BO.HR.HRLAB.GetLBL
    End Sub


    Private Sub POLabelsUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BindBO()
        MyBase.UIReset()
        ' The CER tab is selected on every load, whichever tab was shown last.
        Navigator.SelectedIndex = Navigator.TabPages.IndexOf(navCER)
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim OWT = WP.Tag
        ' If the save fails in DataAccept, Complete is skipped and the error has already been
        ' reported by SaveHRLabels.
        If _state = State.DataAccept Then
            If SaveHRLabels() Then Complete(CStr(OWT))
        Else
            Execute(CStr(OWT))
        End If

    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Amend"
                    MyBase.UIAmend()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Existence is asked of HRLAB itself, not of the bound object.
        Return BO.HR.HRLAB.Exists

    End Function
    Protected Overrides Sub Copy()
        'dont copy this
    End Sub
    Protected Overrides Function [NewBO]() As Boolean
        Dim bRes As Boolean = False

        Try
            _HRLAB = BO.HR.HRLAB.NewHRLabels

            bRes = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return bRes
    End Function

    Protected Overrides Function [GetBO]() As Boolean
        Dim bRes As Boolean = False


        Try
            _HRLAB = BO.HR.HRLAB.GetLBL

            bRes = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return bRes
    End Function

    Protected Overrides Function DeleteBO() As Boolean

    End Function

    Private Function SaveHRLabels() As Boolean
        Dim bRes As Boolean = False
        Try
            ' Pending edits are applied before Save, and the object is then rebound. On any
            ' exception the error is reported and the False result blocks Complete in
            ' CommitCommand.
            _HRLAB.ApplyEdit()
            _HRLAB.Save()
            bRes = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bRes
   End Function
    Protected Overrides Sub BindBO()
        HRLABBindingSource.DataSource = _HRLAB
    End Sub

    Protected Overrides Sub FocusFirstKey()
        If CerExtDesc0KryptonTextBox.CanFocus Then
            CerExtDesc0KryptonTextBox.Focus()
        End If
    End Sub
    Protected Overrides Sub FocusDataFields()
        If CerExtDesc0KryptonTextBox.CanFocus Then
            CerExtDesc0KryptonTextBox.Focus()
        End If
    End Sub

    Protected Overrides Sub CancelEdit()
        _HRLAB.CancelEdit()
    End Sub
    Protected Overrides Sub TransferIn()

    End Sub
End Class


End Namespace
