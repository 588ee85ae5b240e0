' A read-only label that shows a cell's text as a form editor. CreateLable builds it through the
' private constructor, then applies foreground color, font and image alignment from the cell
' format. UpdateControlValue later refreshes text, visibility and conditional colors.
' RestoreSettings applies stored XML settings, after which SettingsAfterRestoring loads the cell's
' icon.
Imports System.Drawing
Imports System.Xml.Linq
Imports FlexCel.Core
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.Forms
Imports velvatix.Helper
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.UI.Extensions
Imports velvatix.UI.Layout

Namespace Forms
Public Class velvatixLabel
    Inherits Label
    Implements IpbsEditor
    Private _myCellInfo As CellInfo

    ''' <summary>
    ''' Private, so instances come only from CreateLable, which also runs initializeControl.
    ''' </summary>
    Private Sub New(ByVal info As CellInfo)
        _myCellInfo = info
        Me.Name = String.Format("lab{0}", Nz(info.MappedToField, info.CellAddress))
        Me.Value = info.Text
    End Sub

    Public Shared Function CreateLable(ByVal info As CellInfo) As velvatixLabel
        If info Is Nothing Then
            Return Nothing
        End If

        Dim lab As New velvatixLabel(info)
        With lab
            .Name = String.Format("lab{0}", Nz(info.MappedToField, info.CellAddress))
            .initializeControl()
        End With
        Return lab
    End Function

    Private Sub initializeControl()
        Me.ForeColor = Me.MyCellinfo.ForeColor
        Me.BorderStyle = BorderStyle.None
        ' Font size is stored in twentieths of a point, so a Size20 of 220 gives 11 pt.
        Me.Font = New Font(MyCellinfo.Format.Font.Name, CSng(MyCellinfo.Format.Font.Size20 / 20), ExcelFont.ConvertFontStyle(MyCellinfo.Format.Font), GraphicsUnit.Point)
        ' Only ImageAlign follows the cell's horizontal alignment. Right maps to right; center,
        ' fill and distributed map to center; anything else maps to left.
        Select Case MyCellinfo.Format.HAlignment
            Case THFlxAlignment.right
                ImageAlign = ContentAlignment.MiddleRight
            Case THFlxAlignment.center, THFlxAlignment.fill, THFlxAlignment.distributed
                ImageAlign = ContentAlignment.MiddleCenter
            Case THFlxAlignment.general, THFlxAlignment.left
                ImageAlign = ContentAlignment.MiddleLeft
            Case Else
                ImageAlign = ContentAlignment.MiddleLeft
        End Select
    End Sub

    Public Property MyCellinfo As CellInfo Implements IpbsEditor.MyCellinfo
        Get
            Return _myCellInfo
        End Get
        Set(value As CellInfo)
            _myCellInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Always reports False and ignores assignments, so a label never becomes editable through this
    ''' interface.
    ''' </summary>
    Public Property Editable As Boolean Implements IpbsEditor.Editable
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Returns the cell name, which matches the BindingName set by the editor factory. Without cell
    ''' info the control's ToString is used.
    ''' </summary>
    Public Function GetValueID() As String Implements IpbsEditor.GetValueID
        If _myCellInfo Is Nothing Then
            Return Me.ToString
        End If
        Return _myCellInfo.Name
    End Function

    ''' <summary>
    ''' False tells the layout item to hide its caption.
    ''' </summary>
    Public Function TextVisible() As Boolean Implements IpbsEditor.TextVisible
        Return False
    End Function

    Public Function SaveSettings() As XElement Implements IpbsEditor.SaveSettings
        Return Nothing
    End Function

    ''' <summary>
    ''' Each setting comes from the first matching descendant. A missing Appearance is skipped, and
    ''' a missing ImageAlignToText or TextBorder falls back to MiddleLeft or no border. These two
    ''' are assigned after the appearance, so they replace whatever it set for them.
    ''' </summary>
    Public Sub RestoreSettings(settingXML As XElement) Implements IpbsEditor.RestoreSettings
        Dim xns As XNamespace = XNamespace.[Get]("")
        Dim xnametoalignImage As XName = xns.GetName("ImageAlignToText")
        Dim xnameTextBorder As XName = xns.GetName("TextBorder")
        Dim xnameAppearance As XName = xns.GetName("Appearance")
        Dim appearanceStr As String = Nz(settingXML.Descendants(xnameAppearance).Value, String.Empty)
        If Not String.IsNullOrEmpty(appearanceStr) Then Me.ApplyAppearance(RestoreAppearance(appearanceStr))
        Me.ImageAlign = CType(Nz(settingXML.Descendants(xnametoalignImage).Value, CInt(ContentAlignment.MiddleLeft)), ContentAlignment)
        Me.BorderStyle = CType(Nz(settingXML.Descendants(xnameTextBorder).Value, CInt(BorderStyle.None)), BorderStyle)
    End Sub

    Public Sub UpdateControlValue() Implements IpbsEditor.UpdateControlValue
        Me.SetVisibilityBaseOnConditionalFormat(MyCellinfo)
        Value = MyCellinfo.Text
        ' Colors change only when a new conditional format is flagged; otherwise the colors from
        ' initialization remain.
        If MyCellinfo.HavingNewConditionalFormat Then
            Me.BackColor = MyCellinfo.BackColor
            Me.ForeColor = MyCellinfo.ForeColor
        End If
    End Sub

    Public Property Value As String Implements IpbsEditor.Value
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            ' Nothing becomes an empty string before it reaches Text.
            value = Nz(value, String.Empty)
            Text = value
        End Set
    End Property

    Public Sub SettingsAfterRestoring() Implements IpbsEditor.SettingsAfterRestoring
        ' The icon is looked up only for a non-blank name, and the current image stays if the
        ' lookup returns Nothing.
        If Not String.IsNullOrWhiteSpace(MyCellinfo.IconName) Then
            Dim resImage As ResourceHandle = velvatixRes.ResImg(MyCellinfo.IconName, False, Nothing)
            If resImage IsNot Nothing Then Me.Image = resImage
        End If
    End Sub
End Class

''' <summary>
''' Layout item for labels. GetEditor returns Nothing when the hosted control is not a
''' velvatixLabel.
''' </summary>
Public Class velvatixLabelLayoutItem
    Inherits LayoutControlItem
    Public Function GetEditor() As velvatixLabel
        Return TryCast(Me.Control, velvatixLabel)
    End Function
End Class
End Namespace
