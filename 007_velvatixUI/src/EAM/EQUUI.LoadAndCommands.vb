' Edits one equipment record. The constructor loads a record by id and falls back to a blank one.
' The overridden hooks create, fetch, copy, delete, save and cancel the record, each keyed by the
' trimmed number in EquNoKryptonTextBox. BindBO repoints the binding source and refills the
' bill-of-materials grid, so the grid follows whichever object _EQU holds. Commit either saves, in
' the data-accept state, or runs the named command.
Imports velvatix.BO.EAM
Imports Gizmox.WebGUI.Forms
Imports System.Data
Imports velvatix.Helper
Imports Csla
Imports velvatix.UI.FlxRptEngine

Namespace EAM
Partial Public Class EQUUI
    ''' <summary>
    ''' Column settings handed to ArrangeMyColumnsWithLayout each time the BOM grid is filled; being
    ''' Shared, every instance reuses one array.
    ''' </summary>
    Private Shared ReadOnly GridExCol_BOM() As GridExCol = New GridExCol() {
            New GridExCol("LineNo", False), _
            New GridExCol("ItemCode", False), _
            New GridExCol("Description", False), _
            New GridExCol("Quantity", False), _
            New GridExCol("StoreRoom", False)}

    ''' <summary>
    ''' A typed view over the inherited _obj field; the CType throws InvalidCastException if _obj
    ''' holds anything other than an EQU.
    ''' </summary>
    Private Property _EQU() As EQU
        Get
            Return CType(_obj, EQU)
        End Get
        Set(ByVal value As EQU)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens the equipment the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _EQU = EQU.BlankEQU()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            ' A failed load is only logged, so the form still opens, showing the blank record set
            ' just above.
            Try
                _EQU = _EQU.GetBO(args.ID)
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub EQUUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        BindBO()
        UIReset()

        TabControlExtension.SetNavBehaviours(EquNavigator)
        ' Each load opens on the General page.
        EquNavigator.SelectedItem = navGeneral
    End Sub

    Private Sub FillBOM()
        ' With no record held, the grid keeps its previous contents.
        If _EQU Is Nothing Then Return
        GridEX1.DataSource = _EQU.GetMyBOM()
        ' The structure is read from the new data source first, so layout and localization apply
        ' to its columns.
        DGVExtension.RetrieveStructure(GridEX1)
        DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_BOM)
        Localization.Localize(GridEX1)
    End Sub

#Region "Overrides"

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("EQU")
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            If _EQU Is Nothing Then Return String.Empty
            Return String.Format("{0}-{1}", _EQU.EquNo, _EQU.Description)
        End Get
    End Property

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' WP.Tag carries the command name; Complete runs only after a successful save, so a failed
        ' save leaves the form in the data-accept state.
        Dim strCommand As Object = WP.Tag
        If _state = UIGenPart.State.DataAccept Then
            If SaveEQU() = True Then
                Complete(CType(strCommand, String))
            End If
        Else
            Execute(CType(strCommand, String))
            ' These four commands change the set of records, so the cached equipment list is
            ' invalidated.
            If strCommand = "Create" OrElse strCommand = "Delete" OrElse strCommand = "Copy" OrElse strCommand = "Amend" Then EQUInfoList.InvalidateCache()
        End If
    End Sub

#End Region

    Private Sub BomIdKryptonTextBox_Validated(sender As Object, e As EventArgs) Handles BomIdKryptonTextBox.Validated
        FillBOM()
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return EQU.Exists(EquNoKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the number typed in the key box, and the form then switches to amend
            ' mode.
            _EQU = _EQU.CloneEQU(EquNoKryptonTextBox.Text.Trim)
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        ' On failure the error goes to SendMsg, False is returned and _EQU keeps its previous
        ' object.
        Try
            _EQU = EQU.NewEQU(EquNoKryptonTextBox.Text.Trim)
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim ret As Boolean = False
        Try
            _EQU = EQU.GetEQU(EquNoKryptonTextBox.Text.Trim)
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try


        Return ret
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim ret As Boolean = False
        Try
            ' Deletes by the typed number, not by the bound object; _EQU is left as it was.
            EQU.DeleteEQU(EquNoKryptonTextBox.Text.Trim)
            ret = True
        Catch ex As Exception
            SendMsg(ex)
        End Try


        Return ret
    End Function

    Private Function SaveEQU() As Boolean
        Dim ret As Boolean = False
        Try
            ' ApplyEdit commits pending edits before saving; CSLA's Save returns a new object, so
            ' the field is replaced and rebound.
            _EQU.ApplyEdit()
            _EQU = _EQU.Save()
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try


        Return ret
    End Function

    Protected Overrides Sub BindBO()
        EQUBindingSource.DataSource = _EQU
        FillBOM()
        MyBase.BindBO()
    End Sub

    Protected Overrides Sub FocusFirstKey()
        EquNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Undoes in-memory edits, then reloads from the store by the number in the key box.
        _EQU.CancelEdit()
        GetBO()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return EQUInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer-in dialog is keyed on the EquNo property and seeded with a blank
            ' record.
            Dim tiDlg As New TIDL(Of EQU)("EquNo", EQU.BlankEQU, SatResourceProxy.ResStr("TransferInPrompt"))
            tiDlg.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Private Sub TextBox_Enter(sender As Object, e As EventArgs) Handles BomIdKryptonTextBox.Enter, Eq0KryptonTextBox.Enter, EquNoKryptonTextBox.Enter
        ' Once the part has reached the tab-shown stage, entering one of these boxes brings
        ' forward the page that contains it.
        If _uiStage = PartStages.TabShown Then
            TabControlExtension.ShowPageContainsControl(CType(sender, Control))
        End If
    End Sub

End Class
End Namespace
