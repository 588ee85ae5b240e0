' Provides an editable grid for maintaining timesheet abbreviations. On load it binds the grid to
' the abbreviations read from TSAbbreviation, hides the fixed columns, and shows each Ts0 to Ts9
' column only when CATMAPInfoList knows its code. Pressing F5 in a cell opens a colour dialog or a
' ValueSelector named "GridF5"; the chosen value comes back to the cell through the matching
' Closed handler or DialogClosed. OK, Escape, "Close" and "Exit" all go through RouteCommand,
' which rewrites and saves the stored abbreviations before the base class handles the command.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.HR
Imports System.ComponentModel

Namespace HR
Partial Public Class ABBRUI

#Region "Base abstract override method"

    ''' <summary>
    ''' Returns the same constant "ABBR" on every call, whatever the grid holds.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "ABBR"
    End Function

    ''' <summary>
    ''' The title is a localized lookup through SatResourceProxy.ResStr, not a literal.
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("TimeSheet Abbreviation")
        End Get
    End Property

#End Region

    ''' <summary>The abbreviations the grid edits, as saved; rows added or removed in the grid go with them.</summary>
    Private _abbr As New BindingList(Of ABBR)(TSAbbreviation.GetAbbrList.ToList)

    ''' <summary>
    ''' The steps run in order: bind data, build columns, load the saved layout, then set column
    ''' visibility. Because visibility is set after LoadLayout, the hidden columns stay hidden
    ''' whatever the saved layout says.
    ''' </summary>
    Private Sub ABBRUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ABBRBindingSource.DataSource = _abbr
        Call DGVExtension.RetrieveStructure(GridEX1)
        ' Any exception from loading the layout is swallowed, so the grid keeps the structure that
        ' RetrieveStructure built.
        Try
            Me.CmsGridEx1.LoadLayout("Abbreviation")

        Catch ex As Exception

        End Try
        GridEX1.Columns("Code").Visible = False
        GridEX1.Columns("LookUp").Visible = False
        GridEX1.Columns("Description").Visible = False
        GridEX1.Columns("ForeColor").Visible = False
        ' With format "#.#", 8 shows as "8", 7.46 shows as "7.5" and zero shows as an empty cell.
        GridEX1.Columns("Qty").DefaultCellStyle.Format = "#.#"
        GridEX1.Columns("Qty").DefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight

        ' A Ts column is visible only when CATMAPInfoList contains exactly that code. For example,
        ' if only Ts0 and Ts3 are present, just those two columns appear.
        GridEX1.Columns("Ts0").Visible = CATMAPInfoList.ContainsCode("Ts0")
        GridEX1.Columns("Ts1").Visible = CATMAPInfoList.ContainsCode("Ts1")
        GridEX1.Columns("Ts2").Visible = CATMAPInfoList.ContainsCode("Ts2")
        GridEX1.Columns("Ts3").Visible = CATMAPInfoList.ContainsCode("Ts3")
        GridEX1.Columns("Ts4").Visible = CATMAPInfoList.ContainsCode("Ts4")
        GridEX1.Columns("Ts5").Visible = CATMAPInfoList.ContainsCode("Ts5")
        GridEX1.Columns("Ts6").Visible = CATMAPInfoList.ContainsCode("Ts6")
        GridEX1.Columns("Ts7").Visible = CATMAPInfoList.ContainsCode("Ts7")
        GridEX1.Columns("Ts8").Visible = CATMAPInfoList.ContainsCode("Ts8")
        GridEX1.Columns("Ts9").Visible = CATMAPInfoList.ContainsCode("Ts9")

        Call DGVExtension.DecorDGVGrid(GridEX1)
        ' These are set after DecorDGVGrid, so whatever it applied, the grid ends up editable with
        ' adding and deleting rows allowed.
        GridEX1.AllowUserToAddRows = True
        GridEX1.AllowUserToDeleteRows = True
        GridEX1.ReadOnly = False
        GridEX1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        ' Ties the context menu to this grid; its selections come back through
        ' CmsGridEx1_MenuItemSelected into RouteCommand.
        Me.CmsGridEx1.TargetDGV = Me.GridEX1

        GridEX1.ToEditMode()

    End Sub

    ''' <summary>
    ''' Although the method is named Enter, it handles Click, and it saves through the same "Exit"
    ''' path as closing.
    ''' </summary>
    Private Sub btnOK_Enter(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.RouteCommand("Exit")
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd

                Case "Close", "Exit"
                    ' Clearing first makes the saved set exactly the grid's rows, in grid order,
                    ' so a row deleted in the grid is dropped from the store. If any step throws,
                    ' MyBase.RouteCommand is skipped and the catch reports the error.
                    TSAbbreviation.ClearDic()
                    For Each item As ABBR In _abbr
                        TSAbbreviation.AddItem(item)
                    Next
                    TSAbbreviation.SaveAbbreviation()
                    MyBase.RouteCommand(cmd)

                Case "cmnSaveLayout"
                    ' Uses the same layout key "Abbreviation" that is loaded in ABBRUI_Load.
                    Call DGVExtension.SaveLayoutToFile(Me.GridEX1, "Abbreviation")

                Case "cmnResetLayout"
                    Call DGVExtension.ResetLayout(Me.GridEX1, "Abbreviation")

                Case Else
                    MyBase.RouteCommand(cmd)

            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Cell values that fail to convert are logged and shown to the user; setting Cancel to True
    ''' stops the grid's own error handling.
    ''' </summary>
    Private Sub GridEX1_Error(sender As System.Object, e As Gizmox.WebGUI.Forms.DataGridViewDataErrorEventArgs) Handles GridEX1.DataError
        TextLogger.Log(e.Exception)
        SendMsg(e.Exception)
        e.Cancel = True
    End Sub

#Region " Hotkeys "

    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
            ' Escape clicks OK, which saves through "Exit" and closes only when saving succeeds.
            Case Chr(Keys.Escape)
                btnOK.PerformClick()

            Case Else
                MyBase.velvatixKeyDownHandler(sender, e)
        End Select

    End Sub

#End Region

    Protected Overridable Sub GridEX1_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles GridEX1.KeyPress
        Try
            If GridEX1.ReadOnly Then Exit Sub
            ' F5 acts only when the grid is editable, a current row exists, and the current column
            ' exists and is writable.
            If e.KeyChar = Chr(Keys.F5) AndAlso DGVExtension.CurrentColumn(GridEX1) IsNot Nothing AndAlso Not DGVExtension.CurrentColumn(GridEX1).ReadOnly AndAlso GridEX1.CurrentRow IsNot Nothing Then
                Dim dp As String = DGVExtension.CurrentColumn(GridEX1).DataPropertyName
                Dim cell As DataGridViewCell = GridEX1.CurrentRow.Cells(dp)
                Select Case dp
                    ' Pressing F5 in "Display" deliberately does nothing.
                    Case "Display"

                    Case "ForeColor"
                        ' The chosen colour is applied in ForeColorDialog_Closed, not from the
                        ' value ShowDialog returns.
                        Using colorDialog As New Gizmox.WebGUI.Forms.ColorDialog
                            AddHandler colorDialog.Closed, AddressOf ForeColorDialog_Closed
                            colorDialog.ShowDialog()
                        End Using

                    Case "BackColor"
                        Using colorDialog As New Gizmox.WebGUI.Forms.ColorDialog
                            AddHandler colorDialog.Closed, AddressOf BackColorDialog_Closed
                            colorDialog.ShowDialog()
                        End Using

                    Case Else
                        ' The column's DataPropertyName chooses the lookup source through
                        ' LinkSources and forms the localized prompt. The cell is passed as
                        ' attached data so DialogClosed can write the code back to it.
                        ValueSelector.SelectValue(LinkSources.GetSourceCodeByKey(dp), Me, SatResourceProxy.ResStr("Please select") & SatResourceProxy.ResStr(dp), "GridF5", cell, Nothing, "")

                End Select

            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

    End Sub

    Private Sub CmsGridEx1_MenuItemSelected(ByVal sender As Object, ByVal cmd As String) Handles CmsGridEx1.MenuItemSelected
        Me.RouteCommand(cmd)
    End Sub

    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)

        ' Closed events with no sender are ignored.
        If Sender Is Nothing Then
            Exit Sub
        End If

        Try
            If TypeOf (Sender) Is velvatix.UI.ValueSelector Then
                Dim Selector As velvatix.UI.ValueSelector = CType(Sender, velvatix.UI.ValueSelector)
                Dim dlg As String = Selector.Name
                Select Case dlg
                    Case "GridF5"
                        ' A cancelled selection leaves the cell unchanged.
                        If Selector.DialogResult = Windows.Forms.DialogResult.OK Then
                            Dim s As String = Selector.Code
                            Dim cell As DataGridViewCell = CType(Selector.GetAttachedData(), DataGridViewCell)
                            cell.Value = s
                        End If

                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try


    End Sub
    ''' <summary>
    ''' Reads the current row when the dialog closes, not when F5 was pressed. The colour is stored
    ''' as HTML text, for example Color.Red becomes "Red" and an unnamed colour becomes "#FF8000",
    ''' and the cell is tinted to match.
    ''' </summary>
    Private Sub BackColorDialog_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim colorDialog As ColorDialog = CType(sender, ColorDialog)
        Dim cell As DataGridViewCell = GridEX1.CurrentRow.Cells("BackColor")
        If colorDialog.DialogResult = Windows.Forms.DialogResult.OK AndAlso cell IsNot Nothing Then
            cell.Value = ColorTranslator.ToHtml(colorDialog.Color)
            cell.Style.BackColor = colorDialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as BackColorDialog_Closed, but writes the "ForeColor" cell and tints its
    ''' text instead of its background.
    ''' </summary>
    Private Sub ForeColorDialog_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim colorDialog As ColorDialog = CType(sender, ColorDialog)
        Dim cell As DataGridViewCell = GridEX1.CurrentRow.Cells("ForeColor")
        If colorDialog.DialogResult = Windows.Forms.DialogResult.OK AndAlso cell IsNot Nothing Then
            cell.Value = ColorTranslator.ToHtml(colorDialog.Color)
            cell.Style.ForeColor = colorDialog.Color
        End If
    End Sub

End Class
End Namespace
