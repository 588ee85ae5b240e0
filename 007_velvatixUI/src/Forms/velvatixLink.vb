' A link-label editor for a cell that keeps its displayed caption and its target apart: Text comes
' from the cell's Caption parameter, while Value lives in Tag. Clicking the link sends an http or
' https value to the hosting form's Process_Start. Any other value goes to RunURLCommand as parsed
' command arguments. CreateLinkEdit sets the cell info before InitiateEditor reads it.
Imports System.Drawing
Imports System.Xml.Linq
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.Forms
Imports velvatix.Helper
Imports velvatix.Web
Imports Gizmox.WebGUI.Common.Resources

Namespace Forms
Public Class velvatixLink
    Inherits LinkLabel
    Implements IpbsEditor
    Private _myCellInfo As CellInfo

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Hands this editor to the enclosing UserForm; nothing happens when the link is not hosted in
    ''' one.
    ''' </summary>
    Protected Sub SubmitValue()
        Dim form As UserForm = Me.GetParent(Of UserForm)()
        If form Is Nothing Then Exit Sub
        form.SubmitValue(Me)
    End Sub

    Public Shared Function CreateLinkEdit(ByVal info As CellInfo) As velvatixLink
        If info Is Nothing Then
            Return Nothing
        End If
        Dim aCombo As New velvatixLink
        With aCombo
            .Name = String.Format("lnk{0}", Nz(info.MappedToField, info.CellAddress))
            .Value = info.Text
            .MyCellinfo = info
            ' Must follow the MyCellinfo assignment, because InitiateEditor reads the cell info's
            ' caption, icon and alignment.
            .InitiateEditor()
        End With
        Return aCombo
    End Function

    Private Sub InitiateEditor()
        Me.BorderStyle = BorderStyle.None
        Me.Text = MyCellinfo.GetParamValue("Caption")
        ' No image is set if the icon resource is not found.
        Dim resImage As ResourceHandle = velvatixRes.ResImg(MyCellinfo.IconName, False, Nothing)
        If resImage IsNot Nothing Then Me.Image = resImage
        Me.ImageAlign = MyCellinfo.ContentAlignment()
        Me.TextAlign = ContentAlignment.MiddleRight
    End Sub

    ''' <summary>
    ''' Errors from opening or running the link are logged and not rethrown, so they do not escape
    ''' the click handler.
    ''' </summary>
    Private Sub velvatixLink_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        Try
            Dim form As FORMUC = Me.GetParent(Of FORMUC)()
            If form Is Nothing Then Exit Sub
            If Me.Value.StartsWith("http://") OrElse Me.Value.StartsWith("https://") Then

                form.Process_Start(Value)
            Else
                form.RunURLCommand(velvatixCmdArgs.NewArgsFromURLLink(Me.Value), Nothing)
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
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
        If _myCellInfo Is Nothing Then
            Return Me.ToString
        End If
        Return _myCellInfo.Name
    End Function

    Public Property Value As String Implements IpbsEditor.Value
        Get
            Return DNz(Me.Tag, String.Empty)
        End Get
        Set(value As String)
            value = Nz(value, String.Empty)
            ' Values matching this pattern go to Url and leave Tag unchanged. All other values go
            ' to Tag, which is what the getter and the click handler read.
            If value.MatchesRegExp("^http[s]{0,}1://", True) Then
                Me.Url = value
            Else
                Me.Tag = value
            End If

        End Set
    End Property

    Public Function TextVisible() As Boolean Implements IpbsEditor.TextVisible
        Return False
    End Function

    ''' <summary>
    ''' Always True; assignments are ignored.
    ''' </summary>
    Public Property Editable As Boolean Implements IpbsEditor.Editable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Friend Sub UpdateControlValue()
        Me.SetVisibilityBaseOnConditionalFormat(MyCellinfo)
        Value = MyCellinfo.Text
        If MyCellinfo.HavingNewConditionalFormat Then
            Me.BackColor = MyCellinfo.BackColor
            Me.ForeColor = MyCellinfo.ForeColor
        End If
    End Sub

    ''' <summary>
    ''' The interface member delegates to the Friend method, so both routes refresh the link the
    ''' same way.
    ''' </summary>
    Private Sub IpbsEditor_UpdateControlValue() Implements IpbsEditor.UpdateControlValue
        UpdateControlValue()
    End Sub

    Public Function SaveSettings() As XElement Implements IpbsEditor.SaveSettings
        Return Nothing
    End Function

    Public Sub RestoreSettings(settingXML As XElement) Implements IpbsEditor.RestoreSettings
        Dim xns As XNamespace = XNamespace.[Get]("")
        Dim xnameImageAlign As XName = xns.GetName("ImageAlignment")
        ' A missing ImageAlignment falls back to 0 converted to ContentAlignment. Text alignment
        ' is reset to MiddleRight, as in InitiateEditor.
        Me.ImageAlign = CType(Nz(settingXML.Descendants(xnameImageAlign).Value, 0), ContentAlignment)
        Me.TextAlign = ContentAlignment.MiddleRight
    End Sub

    ''' <summary>
    ''' Does nothing; the icon was already applied in InitiateEditor.
    ''' </summary>
    Public Sub SettingsAfterRestoring() Implements IpbsEditor.SettingsAfterRestoring

    End Sub
End Class
End Namespace
