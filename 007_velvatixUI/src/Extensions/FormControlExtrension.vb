' Extension helpers that carry stored UI settings onto Gizmox WebGUI controls. XML strings are
' parsed into DevExpress MaskProperties, SuperToolTip and AppearanceObject values, and the
' ApplyAppearance overloads copy colors, font, alignment, wrapping and image onto labels, text
' boxes, buttons, combo boxes and grid cell styles. Each Restore function looks up unqualified
' element names with Descendants and takes the first match, so how deeply an element is nested
' does not matter. Parse errors are logged through TextLogger and never rethrown, so callers
' receive whatever object existed when the failure happened. Two further helpers set a control's
' visibility and error message from a CellInfo, and GetTextSize measures text.
Imports System.Web.UI.DataVisualization.Charting
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports velvatix.Helper
Imports System.Drawing
Imports System.Runtime.CompilerServices
Imports velvatix.UI.Forms
Imports velvatix.UI.Layout

Namespace Extensions
Public Module FormControlExtrension

    <Extension()>
    Public Sub SetVisibilityBaseOnConditionalFormat(ctr As Gizmox.WebGUI.Forms.Control, info As velvatix.BO.Forms.CellInfo)
        ' A Nothing info leaves the control's visibility as it was, and a Nothing control is
        ' likewise ignored.
        If info Is Nothing Then Exit Sub
        If ctr IsNot Nothing Then
            If info.HavingNewConditionalFormat AndAlso Not info.IsReadonly Then
                ' Equal back and fore colours would make the text unreadable, so the control is
                ' hidden: White on White hides it, and White on Black shows it. Read-only cells
                ' and cells without a new conditional format are always shown.
                If info.BackColor = info.ForeColor Then
                    ctr.Visible = False
                Else
                    ctr.Visible = True
                End If
            Else
                ctr.Visible = True
            End If
        End If
    End Sub

    <Extension()>
    Public Sub ShowValidationIcon(ctr As Gizmox.WebGUI.Forms.Control, info As velvatix.BO.Forms.CellInfo)
        ' The message goes through the nearest UserForm ancestor, and with none found the call
        ' does nothing; info is read only when such a form exists.
        Dim Form As UserForm = ctr.GetParent(Of velvatix.UI.Forms.UserForm)()
        If Form IsNot Nothing Then
            If Not info.IsValid Then
                Form.SetErrorMessage(ctr, info.GetCellErrorMessage)
            Else
                ' An empty message clears any error shown earlier for this control.
                Form.SetErrorMessage(ctr, String.Empty)
            End If
        End If
    End Sub

    <Extension()>
    Public Function RestoreMaskFromString(toolDef As String) As MaskProperties
        ' XNamespace.Get("") is the empty namespace, so these names match only elements written
        ' without a namespace.
        Dim ns As Xml.Linq.XNamespace = Xml.Linq.XNamespace.Get("")
        Dim MaskX As XName = ns.GetName("Mask_MaskType")
        Dim EditMask As XName = ns.GetName("Mask_EditMask")
        Dim ShowPlaceHolder As XName = ns.GetName("Mask_ShowPlaceHolders")
        If String.IsNullOrEmpty(toolDef) Then Return Nothing

        Dim ToolTips As MaskProperties = New MaskProperties
        Dim root As System.Xml.Linq.XElement
        Try
            root = Xml.Linq.XElement.Parse(toolDef)
            ' Each lookup takes the text of the first matching descendant; VB's Value on an empty
            ' sequence is Nothing.
            ToolTips._MaskType = Nz(root.Descendants(MaskX).Value, 0).ToInteger
            ToolTips.EditMask = Nz(root.Descendants(EditMask).Value, String.Empty)
            ' CBool accepts text such as "True" or "False". Any other text throws into the catch,
            ' so ShowPlaceHolders keeps the value the new MaskProperties had, while the mask type
            ' and edit mask stay as already set.
            ToolTips.ShowPlaceHolders = CBool(Nz(root.Descendants(ShowPlaceHolder).Value, "True"))
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        Return ToolTips
    End Function

    <Extension()>
    Public Function RestoreToolTipFromString(toolDef As String) As SuperToolTip
        Dim ns As Xml.Linq.XNamespace = Xml.Linq.XNamespace.Get("")
        Dim BaseItem As XName = ns.GetName("tti")
        ' Empty or Nothing input gives Nothing rather than an empty tooltip.
        If String.IsNullOrEmpty(toolDef) Then Return Nothing

        Dim ToolTips As SuperToolTip = New SuperToolTip
        Dim root As System.Xml.Linq.XElement
        Dim element As Xml.Linq.XElement
        Try
            root = Xml.Linq.XElement.Parse(toolDef)
            ' Every tti element at any depth becomes an item, in document order; elements whose
            ' type is not recognised yield Nothing and are skipped.
            For Each element In root.Descendants(BaseItem)
                Dim item As BaseToolTipItem = DeSerializeTooltipItem(element)
                If item IsNot Nothing Then
                    ToolTips.Items.Add(item)
                End If
            Next
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        Return ToolTips
    End Function


    Private Function DeSerializeTooltipItem(ele As Xml.Linq.XElement) As BaseToolTipItem
        Dim ns As Xml.Linq.XNamespace = Xml.Linq.XNamespace.Get("")
        Dim typeName As XName = ns.GetName("type")
        Dim textName As XName = ns.GetName("Text")
        Dim imageName As XName = ns.GetName("Image")
        Dim fontName As XName = ns.GetName("Font")
        Dim dist As XName = ns.GetName("ImageToTextDistance")
        Dim allowhtml As XName = ns.GetName("AllowHtmlText")

        ' The type attribute picks the item kind by exact, case-sensitive match on "title", "body"
        ' or "seperator", spelled as written here. Title and body items read the same child
        ' elements.
        If Nz(ele.AttributeValue(typeName), String.Empty) = "title" Then
            Dim item As ToolTipTitleItem = New ToolTipTitleItem
            item.Text = Nz(ele.Descendants(textName).Value, String.Empty)
            item.Image = Nz(ele.Descendants(imageName).Value, String.Empty).ToImg
            item.Font = Nz(ele.Descendants(fontName).Value, String.Empty).ToFont
            item.ImageToTextDistance = Nz(ele.Descendants(dist).Value, 10).ToInteger
            item.AllowHtmlText = Nz(ele.Descendants(allowhtml).Value, 0).ToInteger
            Return item
        ElseIf Nz(ele.AttributeValue(typeName), String.Empty) = "body" Then
            Dim item As ToolTipItem = New ToolTipItem
            item.Text = Nz(ele.Descendants(textName).Value, String.Empty)
            item.Image = Nz(ele.Descendants(imageName).Value, String.Empty).ToImg
            item.Font = Nz(ele.Descendants(fontName).Value, String.Empty).ToFont
            item.ImageToTextDistance = Nz(ele.Descendants(dist).Value, 10).ToInteger
            item.AllowHtmlText = Nz(ele.Descendants(allowhtml).Value, 0).ToInteger
            Return item
        ElseIf Nz(ele.AttributeValue(typeName), String.Empty) = "seperator" Then
            ' A separator carries no text, image or font, so no child elements are read for it.
            Dim item As ToolTipSeparatorItem = New ToolTipSeparatorItem
            Return item
        End If

        ' A missing or unrecognised type gives Nothing, which RestoreToolTipFromString skips.
        Return Nothing
    End Function

    <Extension()>
    Public Sub ApplyAppearance(pLabel As Gizmox.WebGUI.Forms.Label, Appearance As AppearanceObject)
        ' A Nothing appearance leaves the target unchanged; every ApplyAppearance overload follows
        ' this rule.
        If Appearance Is Nothing Then Exit Sub
        pLabel.ForeColor = Appearance.ForeColor
        pLabel.Font = Appearance.Font
        pLabel.BackColor = Appearance.BackColor
        pLabel.TextAlign = Appearance.TextOptions.To_TextAligmnent()
    End Sub

    <Extension()>
    Public Sub ApplyAppearance(pTextBox As Gizmox.WebGUI.Forms.TextBox, Appearance As AppearanceObject)
        If Appearance Is Nothing Then Exit Sub
        pTextBox.ForeColor = Appearance.ForeColor
        pTextBox.Font = Appearance.Font
        pTextBox.BackColor = Appearance.BackColor
        pTextBox.TextAlign = Appearance.TextOptions.To_TextAligmnent()
        ' Only NoWrap turns wrapping off, so Default and Wrap both enable it.
        pTextBox.WordWrap = Appearance.TextOptions.WordWrap <> DevExpress.Utils.WordWrap.NoWrap
        ' The image is wrapped in a resource handler for the web client and tiled. Without an
        ' image, the existing background is left alone.
        If Appearance.GetImage IsNot Nothing Then
            pTextBox.BackgroundImage = DynamicImage.GetResourceHandlerOf(Appearance.GetImage)
            pTextBox.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Tile
        End If
    End Sub

    <Extension()>
    Public Sub ApplyAppearance(pButton As Gizmox.WebGUI.Forms.Button, Appearance As AppearanceObject)
        If Appearance Is Nothing Then Exit Sub
        pButton.ForeColor = Appearance.ForeColor
        pButton.Font = Appearance.Font
        pButton.BackColor = Appearance.BackColor
        pButton.TextAlign = Appearance.TextOptions.To_TextAligmnent()
    End Sub

    <Extension()>
    Public Sub ApplyAppearance(pButton As Gizmox.WebGUI.Forms.ComboBox, Appearance As AppearanceObject)
        If Appearance Is Nothing Then Exit Sub
        pButton.ForeColor = Appearance.ForeColor
        pButton.Font = Appearance.Font
        pButton.BackColor = Appearance.BackColor
        If Appearance.GetImage IsNot Nothing Then
            pButton.BackgroundImage = DynamicImage.GetResourceHandlerOf(Appearance.GetImage)
            pButton.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Tile
        End If
    End Sub

    <Extension()>
    Public Sub ApplyAppearance(pStyle As Gizmox.WebGUI.Forms.DataGridViewCellStyle, Appearance As AppearanceObject)
        If Appearance Is Nothing Then Exit Sub
        pStyle.ForeColor = Appearance.ForeColor
        pStyle.Font = Appearance.Font
        pStyle.BackColor = Appearance.BackColor
        pStyle.Alignment = Appearance.TextOptions.To_TextAligmnent()
        pStyle.WrapMode = Appearance.TextOptions.WordWrap
    End Sub

    <Extension()>
    Public Function RestoreAppearance(pLayoutString As String) As AppearanceObject
        ' Blank or whitespace-only input gives Nothing.
        If String.IsNullOrWhiteSpace(pLayoutString) Then Return Nothing
        Dim result As AppearanceObject = Nothing
        Try

            Dim ns As Xml.Linq.XNamespace = Xml.Linq.XNamespace.Get("")
            Dim Font As XName = ns.GetName("Font")
            Dim BackColor As XName = ns.GetName("BackColor")
            Dim ForeColor As XName = ns.GetName("ForeColor")
            Dim Image As XName = ns.GetName("Image")
            Dim hAlign As XName = ns.GetName("HAlignment")
            Dim vAlign As XName = ns.GetName("VAlignment")
            Dim WordWrap As XName = ns.GetName("WordWrap")
            Dim Trimming As XName = ns.GetName("Trimming")

            ' If parsing fails, result is still Nothing and that is returned; a failure after this
            ' point returns the partly filled appearance.
            Dim xEle = Xml.Linq.XElement.Parse(pLayoutString)
            result = New AppearanceObject
            With result
                Dim tmpFont = xEle.Descendants(Font).Value.ToFont
                ' Font and both colours are assigned only when the stored value yields something,
                ' so missing entries keep the AppearanceObject defaults.
                If tmpFont IsNot Nothing Then .Font = tmpFont
                ' ColorTranslator.FromHtml turns a missing or empty value into Color.Empty, which
                ' the check below rejects. It accepts forms such as "#FF0000" or named colours.
                Dim tmpBackColor = ColorTranslator.FromHtml(xEle.Descendants(BackColor).Value)
                If Not tmpBackColor.IsEmpty Then .BackColor = tmpBackColor
                Dim tmpForeColor = ColorTranslator.FromHtml(xEle.Descendants(ForeColor).Value)
                If Not tmpForeColor.IsEmpty Then .ForeColor = tmpForeColor
                .Image = Nz(xEle.Descendants(Image).Value, String.Empty).ToImg

                ' The four text options are stored as the integer values of their enums and
                ' converted back here.
                .TextOptions.HAlignment = Nz(xEle.Descendants(hAlign).Value, 0).ToInteger
                .TextOptions.VAlignment = Nz(xEle.Descendants(vAlign).Value, 0).ToInteger
                .TextOptions.WordWrap = Nz(xEle.Descendants(WordWrap).Value, 0).ToInteger
                .TextOptions.Trimming = Nz(xEle.Descendants(Trimming).Value, 0).ToInteger
            End With
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        Return result
    End Function

    <Extension()>
    Public Function GetTextSize(pText As String, pFont As Font) As Size
        pText = Nz(pText, " ")
        Dim textSize As Size = Nothing
        ' A 1x1 bitmap exists only to provide a Graphics object for measuring; nothing is drawn on
        ' it.
        Using bmp As New Bitmap(1, 1)
        Using g As Graphics = Graphics.FromImage(bmp)
            Dim tmpSize = g.MeasureString(pText, pFont).ToSize
            ' ToSize truncates the measured SizeF, then 4 pixels are added to the width: a 52.7 x
            ' 13.8 measurement gives 56 x 13.
            textSize = New Size(tmpSize.Width + 4, tmpSize.Height)
        End Using
        End Using
        Return textSize
    End Function

    ''' <summary>The value of the element's attribute of that name; Nothing where it has none.</summary>
    <Extension()>
    Public Function AttributeValue(ele As XElement, name As XName) As String
        Dim attr As XAttribute = ele.Attribute(name)
        Return If(attr Is Nothing, Nothing, attr.Value)
    End Function
End Module
End Namespace
