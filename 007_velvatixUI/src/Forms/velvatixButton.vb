' Turns a button into a cell editor for a form. CreateButton names the button from the cell,
' stores the cell text as its Value and sets the caption and icon. Value is kept in the control's
' Tag. A click parses that Value as a URL link and passes it to the enclosing FORMUC. Focus entry
' is reported to the enclosing UserForm, and UpdateControlValue reapplies the cell text and
' conditional formatting.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.Forms
Imports velvatix.Helper
Imports velvatix.UI.Extensions

Namespace Forms
Public Class velvatixButton
    Inherits Button
    Implements IpbsEditor

    Private _myCellInfo As CellInfo

    Protected Sub SubmitValue()
        Me.GetParent(Of UserForm)()?.SubmitValue(Me)
    End Sub

    Public Shared Function CreateButton(info As CellInfo) As velvatixButton
        If info Is Nothing Then Return Nothing

        Dim btn As New velvatixButton
        With btn
            .Name = $"btn{StrUtilities.Nz(info.MappedToField, info.CellAddress)}"
            .Value = info.Text
            .MyCellinfo = info
            ' InitiateEditor reads MyCellinfo, so the cell info has to be assigned before this
            ' call.
            .InitiateEditor()
        End With
        Return btn
    End Function

    Private Sub InitiateEditor()
        ' The Caption parameter is given to Nz first, with the cell text as the alternative.
        Text = StrUtilities.Nz(MyCellinfo.GetParamValue("Caption"), MyCellinfo.Text)
        Dim img = BO.ResourceProxy.GetImg(MyCellinfo.IconName, Nothing)
        If img IsNot Nothing Then
            Image = DynamicImage.GetResourceHandlerOf(img)
        End If
        ImageAlign = ContentAlignment.MiddleLeft
        FlatStyle = FlatStyle.Flat
    End Sub

    Private Sub velvatixButton_Click(sender As Object, e As EventArgs) Handles Me.Click
        Try
            ' If there is no FORMUC ancestor, nothing runs. Any exception from parsing or running
            ' the command is logged and swallowed, so a click never throws.
            Me.GetParent(Of FORMUC)()?.RunURLCommand(Helper.velvatixCmdArgs.NewArgsFromURLLink(Me.Value), Nothing)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

    End Sub

    Private Sub velvatixButton_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        Me.GetParent(Of UserForm)()?.EnterEditor(Me)
    End Sub

#Region "IPBSEditor"

    Public Property MyCellinfo As CellInfo Implements IpbsEditor.MyCellinfo
        Get
            Return _myCellInfo
        End Get
        Set(value As CellInfo)
            _myCellInfo = value
        End Set
    End Property


    Public Property Value As String Implements IpbsEditor.Value
        Get
            ' Tag is the backing store for Value, so anything else that writes Tag changes the
            ' command a click runs.
            Return StrUtilities.DNz(Tag, String.Empty)
        End Get
        Set(value As String)
            value = StrUtilities.Nz(value, String.Empty)
            Tag = value
        End Set
    End Property

    Friend Overloads Sub UpdateControlValue() Implements IpbsEditor.UpdateControlValue
        Me.SetVisibilityBaseOnConditionalFormat(MyCellinfo)
        ' Only the Tag-backed Value is refreshed here. The visible caption set by InitiateEditor
        ' stays unchanged.
        Value = MyCellinfo.Text

        ' Colours are overwritten only when the cell reports a new conditional format, so
        ' otherwise the earlier colours remain.
        If MyCellinfo.HavingNewConditionalFormat Then
            BackColor = MyCellinfo.BackColor
            ForeColor = MyCellinfo.ForeColor
        End If
    End Sub

    Public Function SaveSettings() As XElement Implements IpbsEditor.SaveSettings
        Return Nothing
    End Function

    Public Sub RestoreSettings(settingXML As XElement) Implements IpbsEditor.RestoreSettings

    End Sub

    Public Function GetValueID() As String Implements IpbsEditor.GetValueID
        ' Without cell info, the control's ToString serves as the identifier.
        Return If(_myCellInfo Is Nothing, ToString(), _myCellInfo.Name)
    End Function

    Public Function TextVisible() As Boolean Implements IpbsEditor.TextVisible
        Return False
    End Function

    Public Property Editable As Boolean Implements IpbsEditor.Editable
        Get
            ' Editable maps directly to Enabled, so marking the button non-editable also blocks
            ' clicks.
            Return Enabled
        End Get
        Set(value As Boolean)
            Enabled = value
        End Set
    End Property

    Public Sub SettingsAfterRestoring() Implements IpbsEditor.SettingsAfterRestoring

    End Sub
#End Region

End Class
End Namespace
