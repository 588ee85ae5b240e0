' A multi-line text box that the editor factory uses for wrapped, unlocked cells. While hosted in
' a UserForm, it reports focus through EnterEditor and pushes queued text changes through
' SubmitValue. RestoreSettings reads size, maximum length and appearance from stored XML.
' SettingsAfterRestoring then switches on multi-line editing with vertical scrolling.
Imports System.ComponentModel
Imports System.Xml.Linq
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO.Forms
Imports velvatix.UI.Extensions

Namespace Forms
Public Class velvatixMemoBox
    Inherits TextBox
    Implements IpbsEditor
    ''' <summary>
    ''' Default size. RestoreSettings overwrites both, falling back to 300 and 60 when the XML lacks
    ''' them.
    ''' </summary>
    Private _width As Integer = 300
    Private _height As Integer = 50
    Private _myCellInfo As BO.Forms.CellInfo

    ''' <summary>
    ''' Unlike the label's constructor, this one is public. It reads the cell's text, so info must
    ''' not be Nothing.
    ''' </summary>
    Public Sub New(ByVal info As CellInfo)
        _myCellInfo = info
        Me.Value = info.Text
        Me.Name = String.Format("mem{0}", Nz(info.MappedToField, info.CellAddress))
        Me.WordWrap = True
    End Sub

    Public Shared Function CreateMemoBox(ByVal info As CellInfo) As velvatixMemoBox
        If info Is Nothing Then Return Nothing
        Dim aMemo As New velvatixMemoBox(info)
        Return aMemo
    End Function

    Private Sub velvatixMemoBox_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter
        Dim parentControl As UserForm
        parentControl = Me.GetParent(Of UserForm)()
        ' Tells the form which editor now has focus; this does nothing outside a UserForm.
        If parentControl IsNot Nothing Then parentControl.EnterEditor(Me)
    End Sub

    Private Sub velvatixMemoBox_TextChangedQueued(sender As Object, e As EventArgs) Handles MyBase.TextChangedQueued

        Dim parentControl As UserForm
        parentControl = Me.GetParent(Of UserForm)()
        ' Each queued text change submits the current value to the enclosing form, if there is
        ' one.
        If parentControl IsNot Nothing Then parentControl.SubmitValue(Me)
    End Sub

    ''' <summary>
    ''' Maps directly onto ReadOnly, inverted.
    ''' </summary>
    Public Property Editable As Boolean Implements IpbsEditor.Editable
        Get
            Return Not Me.ReadOnly
        End Get
        Set(value As Boolean)
            Me.ReadOnly = Not value
        End Set
    End Property


    Public Function GetValueID() As String Implements IpbsEditor.GetValueID
        If _myCellInfo Is Nothing Then
            Return Me.ToString
        End If
        Return _myCellInfo.Name
    End Function

    ''' <summary>
    ''' True, so the layout item shows a caption beside the box, unlike labels and links.
    ''' </summary>
    Public Function TextVisible() As Boolean Implements IpbsEditor.TextVisible
        Return True
    End Function

    Public Function SaveSettings() As XElement Implements IpbsEditor.SaveSettings
        Return Nothing
    End Function

    Public Sub RestoreSettings(settingXML As XElement) Implements IpbsEditor.RestoreSettings
        Dim xns As XNamespace = XNamespace.[Get]("")
        Dim xnameWidth As XName = xns.GetName("Width")
        Dim xnameHeight As XName = xns.GetName("Height")
        Dim xnameMaxLength As XName = xns.GetName("MaxLength")
        Dim xnameAppearance As XName = xns.GetName("Appearance")
        _width = Nz(settingXML.Descendants(xnameWidth).Value, 300).ToInteger()
        _height = Nz(settingXML.Descendants(xnameHeight).Value, 60).ToInteger()
        Dim ml As Integer = Nz(settingXML.Descendants(xnameMaxLength).Value, 0).ToInteger()

        ' MaxLength is applied only when positive, so a missing or zero entry keeps the text box's
        ' existing limit.
        If ml > 0 Then MaxLength = ml

        ' Applied even when the Appearance entry is absent, in which case an empty string is
        ' passed to RestoreAppearance.
        Me.ApplyAppearance(RestoreAppearance(Nz(settingXML.Descendants(xnameAppearance).Value, String.Empty)))
    End Sub

    Public Property MyCellinfo As CellInfo Implements IpbsEditor.MyCellinfo
        Get
            Return _myCellInfo
        End Get
        Set(ByVal value As CellInfo)
            _myCellInfo = value
        End Set
    End Property

    Public Property Value As String Implements IpbsEditor.Value
        Get
            Return Me.Text
        End Get
        Set(value As String)
            value = Nz(value, String.Empty)
            Text = value

        End Set
    End Property

    Public Sub UpdateControlValue() Implements IpbsEditor.UpdateControlValue
        Me.SetVisibilityBaseOnConditionalFormat(MyCellinfo)
        Value = MyCellinfo.Text
        ' Colors change only when a new conditional format is flagged.
        If MyCellinfo.HavingNewConditionalFormat Then
            Me.BackColor = MyCellinfo.BackColor
            Me.ForeColor = MyCellinfo.ForeColor
        End If

    End Sub


    Public Sub SettingsAfterRestoring() Implements IpbsEditor.SettingsAfterRestoring
        Me.WordWrap = True
        Me.TextAlign = HorizontalAlignment.Left
        Me.ScrollBars = ScrollBars.Vertical
        ' Multiline is switched on only here, after settings are restored; until then the box is
        ' single-line despite WordWrap.
        Me.Multiline = True

    End Sub
End Class
End Namespace
