Imports System.Xml.Linq
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper

Namespace Gadget
''' <summary>
''' A dashboard gadget that lists what a query gives (QD), its filters taken from the
''' dashboard's variables it follows; a double click runs its command (Command) with the row's
''' value of its argument column (Argument). Set up through GridGadgetSettings.
''' </summary>
Public Class GridGadget
    Inherits UIGadget

    Friend WithEvents Grid As New DataGridView With {.Name = "Grid", .Dock = DockStyle.Fill, .ReadOnly = True,
        .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Private WithEvents _timer As New Gizmox.WebGUI.Forms.Timer
    Private _command As String = String.Empty
    Private _argument As String = String.Empty
    Private _autoUpdate As Integer

    Public Sub New()
        MyBase.New()
        _gadgetID = CStr(Guid.NewGuid.GetHashCode)
        GPanel.Controls.Add(Grid)
        _image = velvatixRes.ResImg("miniGrid", False, Nothing)
    End Sub

    Public Overrides Sub LoadUIGadget(ByVal GadgetId As String)
        _settings = XElement.Parse(New BO.RFMSCRepository("GAD").LoadFromRepository(GadgetId, False))
        _gadgetID = GadgetId
    End Sub

    Public Overrides Sub RefreshUI(Optional ByVal NewSettings As XElement = Nothing, Optional ByVal GetLatestParameters As Boolean = True)
        Try
            Me.Cursor = Cursors.WaitCursor
            MyBase.RefreshUI(NewSettings, GetLatestParameters)
            If _settings Is Nothing Then Exit Try
            _command = Nz(_settings...<Command>.Value, String.Empty)
            _argument = Nz(_settings...<Argument>.Value, String.Empty)
            _autoUpdate = Nz(_settings...<AutoUpdate>.Value, 0)
            Dim qdId As String = Nz(_settings...<QD>.Value, String.Empty)
            If Not String.IsNullOrEmpty(qdId) AndAlso QD.Exists(qdId) Then
                Dim query As QD = QD.GetQD(qdId)
                If MyDashboard() IsNot Nothing AndAlso MyDashboard.MyDDB IsNot Nothing Then query.DecorateFilters(MyDashboard.MyDDB.GetDashboardVariables)
                Grid.DataSource = query.Extract("", "")
            End If
            Me.BorderStyle = If(Nz(_settings...<ShowBorder>.Value, False), BorderStyle.FixedSingle, BorderStyle.None)
            If _autoUpdate > 0 Then
                _timer.Interval = _autoUpdate * 60000
                _timer.Start()
            Else
                _timer.Stop()
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        RefreshUI()
    End Sub

    Private Sub Grid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.DoubleClick
        If String.IsNullOrEmpty(_command) OrElse Grid.CurrentRow Is Nothing OrElse MyDashboard() Is Nothing Then Exit Sub
        Dim row = TryCast(Grid.CurrentRow.DataBoundItem, DataRowView)
        Dim arg As String = String.Empty
        If row IsNot Nothing AndAlso row.Row.Table.Columns.Contains(_argument) Then arg = Convert.ToString(row(_argument))
        MyDashboard.RunURLCommand(_command, arg, String.Empty, Nothing, Nothing)
    End Sub

    Public Overrides Sub OpenSettingsDialog()
        Using Dialog As New GridGadgetSettings
            Dim settings As XElement = LayoutToXML()
            Dialog.QdIdTextBox.Text = Nz(settings...<QD>.Value, String.Empty)
            Dialog.DescriptionTextBox.Text = _title
            Dialog.txtCommand.Text = Nz(settings...<Command>.Value, String.Empty)
            Dialog.txtArgument.Text = Nz(settings...<Argument>.Value, String.Empty)
            Dialog.txtAutoUpdate.Value = Nz(settings...<AutoUpdate>.Value, 0)
            Dialog.txtExcelTemplate.Text = Nz(settings...<ExcelTemplate>.Value, String.Empty)
            Dialog.chkBorder.Checked = Nz(settings...<ShowBorder>.Value, True)
            For Each chk As CheckBox In ParameterBoxes(Dialog)
                chk.Checked = Nz(settings.Descendants(chk.Name.Substring(3)).Value, False)
            Next
            AddHandler Dialog.FormClosing, AddressOf DialogClosed
            Dialog.ShowDialog()
        End Using
    End Sub

    Private Shared Function ParameterBoxes(ByVal Dialog As GridGadgetSettings) As CheckBox()
        Return {Dialog.chkP1, Dialog.chkP2, Dialog.chkP3, Dialog.chkP4, Dialog.chkP5, Dialog.chkP6, Dialog.chkP7, Dialog.chkP8, Dialog.chkP9, Dialog.chkP10, Dialog.chkL1}
    End Function

    Protected Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
        Dim Dialog = TryCast(Sender, GridGadgetSettings)
        If Dialog Is Nothing Then
            MyBase.DialogClosed(Sender, e)
            Exit Sub
        End If
        If Dialog.DialogResult <> DialogResult.OK Then Exit Sub
        Try
            _title = Dialog.DescriptionTextBox.Text
            _settings = LayoutToXML()
            _settings.InsertUpdate(New XElement("QD", Dialog.QdIdTextBox.Text))
            _settings.InsertUpdate(New XElement("Command", Dialog.txtCommand.Text))
            _settings.InsertUpdate(New XElement("Argument", Dialog.txtArgument.Text.Leaf))
            _settings.InsertUpdate(New XElement("AutoUpdate", Dialog.txtAutoUpdate.Value))
            _settings.InsertUpdate(New XElement("ExcelTemplate", Dialog.txtExcelTemplate.Text))
            _settings.InsertUpdate(New XElement("ShowBorder", Dialog.chkBorder.Checked))
            For Each chk As CheckBox In ParameterBoxes(Dialog)
                _settings.InsertUpdate(New XElement(chk.Name.Substring(3), chk.Checked))
            Next
            SaveGadgetSettings()
            RefreshUI()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
End Class

''' <summary>A workbook gadget (ExcelGadget) offered as the spreadsheet of the dashboard's Add menu.</summary>
Public Class SpreadGadget
    Inherits ExcelGadget
End Class
End Namespace
