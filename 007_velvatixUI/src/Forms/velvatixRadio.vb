Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.Forms
Imports velvatix.Helper
Imports velvatix.UI.Layout

Namespace Forms
''' <summary>
''' Editor of a cell whose control is Radio: one option button an item of the cell
''' (items=code:description|...). The value is the code of the checked option.
''' </summary>
Public Class velvatixRadio
    Inherits Gizmox.WebGUI.Forms.FlowLayoutPanel
    Implements IpbsEditor
    Private _myCellInfo As CellInfo
    Private _isInitializing As Boolean

    Private Sub New(info As CellInfo)
        _myCellInfo = info
        Me.Name = String.Format("rad{0}", Nz(info.MappedToField, info.CellAddress))
        Me.BackColor = Color.Transparent
        _isInitializing = True
        If info.Items IsNot Nothing Then
            For Each item As SimpleInfo In info.Items
                Dim opt As New RadioButton With {.Name = "opt" & item.Code, .Tag = item.Code, .Text = Nz(item.Description, item.Code), .AutoSize = True}
                AddHandler opt.CheckedChanged, AddressOf Option_CheckedChanged
                AddHandler opt.Enter, AddressOf Option_Enter
                Me.Controls.Add(opt)
            Next
        End If
        Value = info.Text
        _isInitializing = False
    End Sub

    Public Shared Function CreateRadio(info As CellInfo) As velvatixRadio
        If info Is Nothing Then Return Nothing
        Return New velvatixRadio(info)
    End Function

    Private Sub Option_CheckedChanged(sender As Object, e As EventArgs)
        If _isInitializing OrElse Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        Me.GetParent(Of UserForm)()?.SubmitValue(Me)
    End Sub

    Private Sub Option_Enter(sender As Object, e As EventArgs)
        Me.GetParent(Of UserForm)()?.EnterEditor(Me)
    End Sub

    Public Property MyCellinfo As CellInfo Implements IpbsEditor.MyCellinfo
        Get
            Return _myCellInfo
        End Get
        Set(value As CellInfo)
            _myCellInfo = value
        End Set
    End Property

    Public Function GetValueID() As String Implements IpbsEditor.GetValueID
        If _myCellInfo Is Nothing Then Return Me.ToString()
        Return _myCellInfo.Name
    End Function

    ''' <summary>The code of the checked option; an unknown code checks none.</summary>
    Public Property Value As String Implements IpbsEditor.Value
        Get
            For Each opt As RadioButton In Me.Controls.OfType(Of RadioButton)()
                If opt.Checked Then Return CStr(opt.Tag)
            Next
            Return String.Empty
        End Get
        Set(value As String)
            For Each opt As RadioButton In Me.Controls.OfType(Of RadioButton)()
                opt.Checked = String.Equals(CStr(opt.Tag), value, StringComparison.OrdinalIgnoreCase)
            Next
        End Set
    End Property

    Public Property Editable As Boolean Implements IpbsEditor.Editable
        Get
            Return Me.Enabled
        End Get
        Set(value As Boolean)
            Me.Enabled = value
        End Set
    End Property

    Public Function TextVisible() As Boolean Implements IpbsEditor.TextVisible
        Return True
    End Function

    Public Sub UpdateControlValue() Implements IpbsEditor.UpdateControlValue
        Me.SetVisibilityBaseOnConditionalFormat(MyCellinfo)
        _isInitializing = True
        Value = MyCellinfo.Text
        _isInitializing = False
        If MyCellinfo.HavingNewConditionalFormat Then
            Me.BackColor = MyCellinfo.BackColor
            Me.ForeColor = MyCellinfo.ForeColor
        End If
    End Sub

    Public Function SaveSettings() As XElement Implements IpbsEditor.SaveSettings
        Return Nothing
    End Function

    Public Sub RestoreSettings(settingXML As XElement) Implements IpbsEditor.RestoreSettings
    End Sub

    Public Sub SettingsAfterRestoring() Implements IpbsEditor.SettingsAfterRestoring
    End Sub
End Class

Public Class velvatixRadioLayoutItem
    Inherits LayoutControlItem
    Public Function GetEditor() As velvatixRadio
        Return TryCast(Me.Control, velvatixRadio)
    End Function
End Class

''' <summary>
''' Editor of a cell whose control is ProgressBar: the cell's value as a percentage (0.4 or 40
''' both show 40%), read-only.
''' </summary>
Public Class velvatixProgress
    Inherits Gizmox.WebGUI.Forms.ProgressBar
    Implements IpbsEditor
    Private _myCellInfo As CellInfo

    Private Sub New(info As CellInfo)
        _myCellInfo = info
        Me.Name = String.Format("prg{0}", Nz(info.MappedToField, info.CellAddress))
        Me.Minimum = 0
        Me.Maximum = 100
        Value = info.Text
    End Sub

    Public Shared Function CreateBar(info As CellInfo) As velvatixProgress
        If info Is Nothing Then Return Nothing
        Return New velvatixProgress(info)
    End Function

    Public Property MyCellinfo As CellInfo Implements IpbsEditor.MyCellinfo
        Get
            Return _myCellInfo
        End Get
        Set(value As CellInfo)
            _myCellInfo = value
        End Set
    End Property

    Public Function GetValueID() As String Implements IpbsEditor.GetValueID
        If _myCellInfo Is Nothing Then Return Me.ToString()
        Return _myCellInfo.Name
    End Function

    Public Shadows Property Value As String Implements IpbsEditor.Value
        Get
            Return CStr(MyBase.Value)
        End Get
        Set(value As String)
            Dim text As String = Nz(value, String.Empty).Trim
            Dim percent As Decimal = spcExtensions.ToDecimal(text.TrimEnd("%"c))
            If Not text.EndsWith("%") AndAlso percent > 0 AndAlso percent <= 1 Then percent *= 100
            MyBase.Value = CInt(Math.Max(0, Math.Min(100, percent)))
        End Set
    End Property

    Public Property Editable As Boolean Implements IpbsEditor.Editable
        Get
            Return False
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Function TextVisible() As Boolean Implements IpbsEditor.TextVisible
        Return True
    End Function

    Public Sub UpdateControlValue() Implements IpbsEditor.UpdateControlValue
        Me.SetVisibilityBaseOnConditionalFormat(MyCellinfo)
        Value = MyCellinfo.Text
    End Sub

    Public Function SaveSettings() As XElement Implements IpbsEditor.SaveSettings
        Return Nothing
    End Function

    Public Sub RestoreSettings(settingXML As XElement) Implements IpbsEditor.RestoreSettings
    End Sub

    Public Sub SettingsAfterRestoring() Implements IpbsEditor.SettingsAfterRestoring
    End Sub
End Class
End Namespace
