' A check-box editor bound to a CellInfo that maps the box's states to "Y", "N" or an empty string
' and reports each change to the parent UserForm. Instances are built only through CreateCheckBox,
' which returns Nothing for a null info. Entering the control calls EnterEditor, and each
' CheckedChanged calls SubmitValue. RestoreSettings sets the caption and three-state mode from
' XML, and UpdateControlValue reapplies conditional formatting, the value and the colours from the
' cell info.
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Namespace Forms
Public Class velvatixCheckBox
    Implements IpbsEditor
    Private _myCellInfo As velvatix.BO.Forms.CellInfo


    Protected Sub SubmitValue()
        Dim MyParent As UserForm = Me.GetParent(Of UserForm)()
        If MyParent IsNot Nothing Then
            MyParent.SubmitValue(Me)
        End If
    End Sub

    Private Sub New(info As velvatix.BO.Forms.CellInfo)
        MyBase.New()
        Me.InitializeComponent()

        _myCellInfo = info
        ' The name uses MappedToField, with Nz falling back to CellAddress, so field "Qty" gives
        ' "chkQty".
        Me.Name = String.Format("chk{0}", info.MappedToField.Nz(info.CellAddress))
        Value = info.Text
    End Sub

    Public Shared Function CreateCheckBox(info As velvatix.BO.Forms.CellInfo) As velvatixCheckBox
        If info Is Nothing Then
            Return Nothing
        End If

        Dim MyEditor As New velvatixCheckBox(info)

        Return MyEditor
    End Function

    Private Sub velvatixCheckBox_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        Dim MyParent As UserForm = Me.GetParent(Of UserForm)()

        If MyParent IsNot Nothing Then
            MyParent.EnterEditor(Me)
        End If

    End Sub

    Private Sub CheckBox1_CheckedChangedQueued(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        SubmitValue()
    End Sub

    Public Property MyCellinfo As velvatix.BO.Forms.CellInfo Implements IpbsEditor.MyCellinfo
        Get
            Return _myCellInfo
        End Get
        Set(value As velvatix.BO.Forms.CellInfo)
            _myCellInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Without a cell info, the control's ToString serves as the identifier.
    ''' </summary>
    Public Function GetValueID() As String Implements IpbsEditor.GetValueID
        If _myCellInfo Is Nothing Then
            Return Me.ToString()
        Else
            Return _myCellInfo.Name
        End If
    End Function

    Public Property Value As String Implements IpbsEditor.Value
        Get
            ' Indeterminate reads as empty only in three-state mode; otherwise it reads as "N".
            Select Case CheckBox1.CheckState
                Case CheckState.Checked
                    Return "Y"
                Case CheckState.Unchecked
                    Return "N"
                Case Else
                    If CheckBox1.ThreeState Then
                        Return String.Empty
                    Else
                        Return "N"
                    End If
            End Select
        End Get
        Set(value As String)
            ' Matching is case-insensitive after ToUpper: "true" or "1" checks and "false" or "0"
            ' unchecks. Empty gives Indeterminate or Unchecked depending on ThreeState, and any
            ' other text such as "yes" leaves the state unchanged.
            value = value.Nz(String.Empty)
            Dim newV As String = value.ToUpper()

            Select Case newV
                Case String.Empty
                    If CheckBox1.ThreeState Then
                        CheckBox1.CheckState = CheckState.Indeterminate
                    Else
                        CheckBox1.CheckState = CheckState.Unchecked
                    End If
                Case "Y", "TRUE", "1"
                    CheckBox1.CheckState = CheckState.Checked
                Case "N", "FALSE", "0"
                    CheckBox1.CheckState = CheckState.Unchecked
            End Select
        End Set
    End Property

    Function TextVisible() As Boolean Implements IpbsEditor.TextVisible
        Return True
    End Function

    Public Property Editable As Boolean Implements IpbsEditor.Editable
        Get
            Return CheckBox1.Enabled
        End Get
        Set(value As Boolean)
            CheckBox1.Enabled = value
        End Set
    End Property

    Friend Sub UpdateControlValue() Implements IpbsEditor.UpdateControlValue
        'conditional formatting
        velvatix.UI.Extensions.FormControlExtrension.SetVisibilityBaseOnConditionalFormat(Me, MyCellinfo)

        'Text/Value
        Me.Value = MyCellinfo.Text
        ' Visibility and value are always refreshed, but the colours change only when the cell
        ' info flags a new conditional format.
        If MyCellinfo.HavingNewConditionalFormat Then
            CheckBox1.BackColor = MyCellinfo.BackColor
            CheckBox1.ForeColor = MyCellinfo.ForeColor
        End If
    End Sub


    Public Function SaveSettings() As XElement Implements IpbsEditor.SaveSettings
        Return Nothing
    End Function
    Public Sub RestoreSettings(settingXML As XElement) Implements IpbsEditor.RestoreSettings
        CheckBox1.FlatStyle = 0
        ' Text and AllowGrayed come from descendant elements, with Nz giving an empty caption and
        ' False when they are absent; ThreeState must be set before an empty value can map to
        ' Indeterminate.
        CheckBox1.Text = settingXML...<Text>.Value.Nz(String.Empty)
        CheckBox1.ThreeState = settingXML...<AllowGrayed>.Value.Nz(False)
    End Sub

    Public Sub SettingsAfterRestoring() Implements IpbsEditor.SettingsAfterRestoring
    End Sub

End Class
End Namespace
