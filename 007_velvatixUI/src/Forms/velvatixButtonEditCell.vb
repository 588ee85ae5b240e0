' A grid text cell that places a masked text box and a drop-down button in its own cell panel,
' letting the user type a value or pick one from a selector dialog. The button's click runs
' LookupForValue, which chooses a list, date or multi-value selector from LookupCode,
' IsMultiValues and the sample cell info. Text-change tracking starts only once the user clicks
' the text box or the button, and after that each queued text change goes through SubmitValue.
' SubmitValue either adds a row to the bound DataTable or passes a CellChangedArgs to the parent
' UserForm. GetValue reads the bound DataTable and copies the value into the text box, keeping the
' editor in step with the data.
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace Forms
Public Class velvatixButtonEditCell
    Inherits DataGridViewTextBoxCell


    ''' <summary>
    ''' Docked left in the cell panel; its Click handler opens the lookup selector.
    ''' </summary>
    Private WithEvents objButton As EditorButton = Nothing
    ''' <summary>
    ''' Holds the displayed text; GetValue returns this text when no bound row value can be read.
    ''' </summary>
    Private WithEvents objTextBox As Gizmox.WebGUI.Forms.MaskedTextBox = Nothing
    ''' <summary>
    ''' Sample cell info taken from the owning column's ColumnInfo on first read of LookupCode; it
    ''' also supplies IsMultiValues and the item list used by LookupForValue.
    ''' </summary>
    Friend SampleInfo As velvatix.BO.Forms.CellInfo = Nothing

    Public _havingFocus As Boolean
    Private _lookupCode As String = String.Empty
    ''' <summary>
    ''' Kept as "Y"/"N" text so that an empty string means "not set" and IsMultiValues falls back to
    ''' SampleInfo.
    ''' </summary>
    Private _isMultiValue As String = String.Empty

    ''' <summary>
    ''' Stays True until HookTextBoxEvent first runs, so the TextChangedQueued handler is attached
    ''' at most once.
    ''' </summary>
    Private _initializing As Boolean = True

    Public Sub New()
        Dim MyParentPanel As DataGridViewCellPanel = Me.Panel

        objButton = New EditorButton("")
        objButton.Image = New Gizmox.WebGUI.Common.Resources.SkinResourceHandle(GetType(Gizmox.WebGUI.Forms.Skins.ComboBoxSkin), "DropDownNormal.gif")


        objButton.Dock = DockStyle.Left

        objButton.TabStop = True
        objButton.TabStop = True


        objTextBox = New Gizmox.WebGUI.Forms.MaskedTextBox
        objTextBox.Dock = DockStyle.Top
        objTextBox.BorderStyle = BorderStyle.None
        objTextBox.BackColor = Color.Transparent
        objTextBox.BorderWidth = 0

        objButton.TabStop = True
        ' The last of these assignments wins, so the button is left out of the tab order.
        objButton.TabStop = False

        With MyParentPanel
            .Controls.Add(objButton)
            .Controls.Add(objTextBox)
            .Visible = True
        End With

        Colspan = 1
        Rowspan = 1
    End Sub

    Public Sub SetFocus()
        _havingFocus = True
        objTextBox.Select()
    End Sub

    ''' <summary>
    ''' Runs only after HookTextBoxEvent has attached it; making this cell current first lets
    ''' SubmitValue and the form act on the right cell.
    ''' </summary>
    Private Sub EditorTextChanged(sender As Object, e As EventArgs)
        DataGridView.CurrentCell = Me

        SubmitValue()
    End Sub

    Private Sub SubmitValue()

        ' Expects the grid to be a velvatixGrid inside a UserForm, and records the grid as the
        ' form's current editor before writing.
        Dim MyParent As UserForm = Me.DataGridView.GetParent(Of UserForm)()
        Dim MyGrid As velvatixGrid = TryCast(DataGridView, velvatixGrid)
        MyGrid.CurrentCell = Me
        MyParent._currentEditor = MyGrid


        ' A current row with no bound item gets a new blank DataTable row, and the trimmed text is
        ' written straight into the grid cell; otherwise the form's SubmitCellValue receives the
        ' column's DataPropertyName, the row index and the trimmed text, so "abc  " is sent as
        ' "abc".
        If MyGrid.CurrentRow.DataBoundItem Is Nothing Then
            CType(MyGrid.DataSource, DataTable).Rows.Add()


            MyGrid(ColumnIndex, RowIndex).Value = objTextBox.Text.TrimEnd()
        Else
            Dim MyGridInfo As velvatix.BO.Forms.TableRangeInfo = MyGrid.MyGridInfo
            Dim e2 As CellChangedArgs = New CellChangedArgs() With {.FieldName = OwningColumn.DataPropertyName,
                                                                    .RowHandle = RowIndex, .Value = objTextBox.Text.TrimEnd()}
            MyParent.SubmitCellValue(MyGridInfo, MyGrid, e2)
        End If

    End Sub
    ''' <summary>
    ''' Returns the text box text when the row index is negative, when the grid, data source or
    ''' column is missing, or when the row lies beyond the DataTable; otherwise it reads the column
    ''' named by DataPropertyName.
    ''' </summary>
    Protected Overrides Function GetValue(intRowIndex As Integer) As Object
        Dim CurrentValue As String

        CurrentValue = objTextBox.Text
        If intRowIndex < 0 Then
            Return CurrentValue
        End If

        If DataGridView Is Nothing Then
            Return CurrentValue
        End If

        If DataGridView.DataSource Is Nothing Then
            Return CurrentValue
        End If
        If OwningColumn Is Nothing Then
            Return CurrentValue
        End If

        Dim MyDataSource As DataTable = TryCast(DataGridView.DataSource, DataTable)
        If MyDataSource IsNot Nothing AndAlso MyDataSource.Rows.Count > intRowIndex Then
            Dim objValue As Object = MyDataSource.Rows(intRowIndex).Item(OwningColumn.DataPropertyName)

            ' DBNull keeps the current text; any other value is converted to String and copied
            ' into the text box, so an integer 5 shows as "5".
            If Not IsDBNull(objValue) Then
                CurrentValue = CType(objValue, String)
                objTextBox.Text = CurrentValue.ToString()
            End If
        End If

        Return CurrentValue
    End Function

    Protected Overrides Sub RenderReadOnlyAttribute(objWriter As Gizmox.WebGUI.Common.Interfaces.IAttributeWriter)

        ' Carries the cell's read-only state into the hosted text box each time it is rendered.
        If objTextBox.ReadOnly <> MyBase.ReadOnly Then
            objTextBox.ReadOnly = MyBase.ReadOnly
        End If

        MyBase.RenderReadOnlyAttribute(objWriter)
    End Sub


    Protected Overrides Sub RenderForeColorAttribute(objWriter As Gizmox.WebGUI.Common.Interfaces.IAttributeWriter, objInheritedCellStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle)

        ' Gives the text box the inherited cell colours and font so that it blends into the cell.
        objTextBox.ForeColor = objInheritedCellStyle.ForeColor
        objTextBox.BackColor = objInheritedCellStyle.BackColor
        objTextBox.Font = objInheritedCellStyle.Font

        MyBase.RenderForeColorAttribute(objWriter, objInheritedCellStyle)
    End Sub

    Public Property LookupCode As String
        Get
            ' An explicitly stored code wins; if it holds boxed variables and a parent UserForm
            ' exists, they are filled in from that form's variables.
            If Not String.IsNullOrEmpty(_lookupCode) Then
                If _lookupCode.GetBoxedVariables(False).Count > 0 Then
                    Dim MyForm As UserForm = DataGridView.GetParent(Of UserForm)()
                    If MyForm IsNot Nothing Then
                        Return _lookupCode.DecorateWithDictionary(MyForm.GetFormVariables(), False, "")
                    End If
                End If
                Return _lookupCode
            End If

            ' Falls back to the sample cell info and caches its code in _lookupCode, so later
            ' reads take the first branch.
            If SampleInfo Is Nothing Then
                ' The column's Tag holds the ColumnInfo set by
                ' velvatixButtonEditColumn.SetColInfo.
                Dim MyColumnInfo As velvatix.BO.Forms.ColumnInfo = TryCast(OwningColumn.Tag, velvatix.BO.Forms.ColumnInfo)
                If MyColumnInfo IsNot Nothing Then
                    SampleInfo = MyColumnInfo.SampleCellInfo
                End If
            End If

            If SampleInfo IsNot Nothing Then
                _lookupCode = SampleInfo.LookupCode
                Return StrUtilities.Nz(_lookupCode, String.Empty)
            End If
            Return String.Empty
        End Get
        Set(value As String)
            value = StrUtilities.Nz(value, String.Empty)
            ' Setting Nothing or empty clears the stored code, so the getter falls back to
            ' SampleInfo again.
            If _lookupCode <> value Then
                _lookupCode = value
            End If
        End Set
    End Property
    Public Property IsMultiValues As Boolean
        Get
            ' A stored flag is tested against the pattern "Y"; with none stored, SampleInfo
            ' decides, and the result is False if that is missing too.
            If Not String.IsNullOrEmpty(_isMultiValue) Then
                Return _isMultiValue.MatchesRegExp("Y", True)
            End If

            If SampleInfo IsNot Nothing Then
                Return SampleInfo.IsMultiValues()
            End If

            Return False
        End Get
        Set(value As Boolean)
            _isMultiValue = If(value, "Y", "N")
        End Set
    End Property

    Private Sub objButton_Click(sender As Object, e As EventArgs) Handles objButton.Click
        LookupForValue()
    End Sub
    Friend Sub LookupForValue()
        Try
            ' Hooked first so that later typing is also submitted.
            HookTextBoxEvent()
            Dim objResult As String = String.Empty
            ' Reading LookupCode here already loads SampleInfo and caches its code into
            ' _lookupCode.
            Dim strCaption As String = String.Format(velvatix.Helper.SatResourceProxy.ResStr("Select from the list {0}"), velvatix.Helper.SatResourceProxy.ResStr(LookupCode))

            ' Because of that caching, the item-list branch runs only when the sample's own lookup
            ' code is blank and it has items.
            If String.IsNullOrWhiteSpace(_lookupCode) AndAlso SampleInfo IsNot Nothing AndAlso CType(SampleInfo.Items, Object()) IsNot Nothing Then
                If IsMultiValues Then
                    objResult = UI.ModalDialog.MultiValueSelector.SelectValues(CType(SampleInfo.Items, Object()), strCaption, objTextBox.Text.TrimEnd())
                Else
                    objResult = UI.ModalDialog.ValueSelector.SelectValue(CType(SampleInfo.Items, Object()), strCaption, objTextBox.Text.TrimEnd())
                End If
            ElseIf LookupCode.MatchesRegExp("^calendar$|^date$") Then
                If IsMultiValues Then
                    objResult = UI.ModalDialog.DateSelector.SelectValues(strCaption, objTextBox.Text.TrimEnd())
                Else
                    objResult = UI.ModalDialog.DateSelector.SelectValue(objTextBox.Text.TrimEnd())
                End If
            ElseIf Not String.IsNullOrWhiteSpace(LookupCode) Then
                Dim objList As Object = BO.LinkSources.BuilInfoListFromURL(LookupCode)

                If IsMultiValues Then
                    objResult = UI.ModalDialog.MultiValueSelector.SelectValues(objList, strCaption, objTextBox.Text.TrimEnd())
                Else
                    objResult = UI.ModalDialog.ValueSelector.SelectValue(objList, strCaption, objTextBox.Text.TrimEnd())
                End If
            End If

            ' An empty result or unchanged text leaves the cell alone; otherwise the new text is
            ' submitted directly.
            If (Not String.IsNullOrEmpty(objResult)) AndAlso objTextBox.Text <> objResult Then
                objTextBox.Text = objResult
                SubmitValue()
            End If
        Catch ex As Exception
            ' Errors are reported through the nearest UIPart, and nothing is shown if there is
            ' none.
            Dim MyForm As UIPart = DataGridView.GetParent(Of UIPart)()
            If MyForm IsNot Nothing Then
                MyForm.SendMsg(ex)
            End If
        End Try
    End Sub

    Private Sub NewCommandDialogClosing(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
    End Sub

    Friend Sub HookTextBoxEvent()
        If _initializing Then
            _initializing = False
            AddHandler objTextBox.TextChangedQueued, AddressOf EditorTextChanged
        End If
    End Sub
    ''' <summary>
    ''' Clicking starts change tracking before focusing, so the first typed edit is submitted.
    ''' </summary>
    Private Sub objTextBox_MouseClick(sender As Object, e As MouseEventArgs) Handles objTextBox.MouseClick
        HookTextBoxEvent()
        objTextBox.Focus()
    End Sub

End Class
End Namespace
