' Hosts a form layout inside a web panel. RestoreLayout loads caption images from the layout XML,
' parses the form_layout text into an item tree with LayoutParser, and renders that tree with a
' DefaultRenderVisitor that also receives the name map. It then applies saved settings to editors
' and lookup items. Items registered through AddItem feed both a name map and an ordered list,
' which GetMyEditors and GetItemByControl read. Accept walks the tree that RestoreLayout builds,
' so RestoreLayout must run first.
Imports System.Drawing
Imports System.Linq
Imports System.Xml.Linq
Imports velvatix.Helper
Imports velvatix.UI.Forms

Namespace Layout

    Public Class LayoutControl
        Inherits Gizmox.WebGUI.Forms.Panel

        ''' <summary>
        ''' Defaults for this control's items: padding of 5 on every side, no spacing, and a
        ''' text-to-control distance of 0 unless it is set.
        ''' </summary>
        Friend Property MyDefaultValues() As DefaultValue = New DefaultValue

        Friend Class DefaultValue
            Public Property LayoutItemPadding() As New Padding(5)
            Public Property LayoutItemSpacing() As New Padding(0)
            Public Property TextToControlDistance() As Integer
        End Class

        Private _root As LayoutItemContainer

        Public Function Root() As LayoutItemContainer
            Return _root
        End Function

        Friend _formCode As String = String.Empty

        Public Function FormCode() As String
            Return Me._formCode
        End Function

        Public Sub New()
            _root = New GroupLayoutItem(Nothing)
            _root.Name = "Root"
        End Sub

        Public Sub BeginUpdate()

        End Sub

        Public Sub EndUpdate()
            MyBase.Update()
        End Sub

        Private _items As New Dictionary(Of String, BaseLayoutItem)
        Private _images As New Dictionary(Of String, Image)

        Public Function Items() As IEnumerable(Of BaseLayoutItem)
            Return _items.Values.ToArray
        End Function


        Private _myLayoutControlItems As New List(Of LayoutControlItem)
        ''' <summary>
        ''' Every call appends to the ordered list, even for a repeated name, but the name map keeps
        ''' only the first item under each name. As a result, Items can return fewer entries than
        ''' GetMyEditors scans.
        ''' </summary>
        Public Sub AddItem(ByVal pLayoutItem As BaseLayoutItem)
            _myLayoutControlItems.Add(pLayoutItem)
            If Not _items.ContainsKey(pLayoutItem.Name) Then
                _items.Add(pLayoutItem.Name, pLayoutItem)
            End If
        End Sub

        ''' <summary>
        ''' The name map and the list that GetMyEditors reads are emptied; the caption image map
        ''' keeps its entries.
        ''' </summary>
        Public Sub Clear()
            _root.DisposeItem()
            _items.Clear()
            _myLayoutControlItems.Clear()
        End Sub

        Private _itemHierarchy As GroupLayoutItem

        ''' <summary>
        ''' Returns Nothing for an id that Deserialize_GroupCaptionImages did not load.
        ''' </summary>
        Public Function GetFormImageResourceHandler(ByVal imgId As String) As Gizmox.WebGUI.Common.Resources.ResourceHandle
            If _images.ContainsKey(imgId) Then
                Return DynamicImage.GetResourceHandlerOf(_images.Item(imgId))
            End If
            Return Nothing
        End Function

        Private Function MySLookUps() As Dictionary(Of String, SLookupLayoutItem)
            Dim results As New Dictionary(Of String, SLookupLayoutItem)
            Dim v As New SLookupVisitor
            Me.Accept(v)
            results = v.GetSLookup
            Return results
        End Function

        ''' <summary>
        ''' Walks the registration list in order and keys each control that implements IpbsEditor by
        ''' its GetValueID. A later editor whose ID is already taken is dropped, so the first one
        ''' registered wins. Items without a control, or whose control is of another type, are
        ''' skipped.
        ''' </summary>
        Public Function GetMyEditors() As Dictionary(Of String, IpbsEditor)
            Dim result As New Dictionary(Of String, IpbsEditor)
            For Each layoutcontrolItem As LayoutControlItem In _myLayoutControlItems
                If layoutcontrolItem.Control IsNot Nothing Then
                    Dim ctr As IpbsEditor = TryCast(layoutcontrolItem.Control, IpbsEditor)
                    If ctr IsNot Nothing AndAlso Not result.ContainsKey(ctr.GetValueID) Then
                        result.Add(ctr.GetValueID, ctr)
                    End If
                End If
            Next
            Return result
        End Function

        Public Sub RestoreLayout(ByVal layoutXML As XElement, ByVal FormCode As String)
            Deserialize_GroupCaptionImages(layoutXML)
            ' Parsing and rendering come before any settings are applied, since the lookup items
            ' are found by walking this tree. If there is no form_layout element, the parser
            ' receives an empty string.
            Dim layoutText As String = Nz(layoutXML...<form_layout>.Value, String.Empty)
            _itemHierarchy = LayoutParser.GetLayoutItemHierarchy(layoutText, Me)
            Dim defaultRenderer As New DefaultRenderVisitor(Me._items, Me)
            _itemHierarchy.Accept(defaultRenderer)
            RestoreEditorSettings(layoutXML)
            RestoreSlookupControl(layoutXML)
            ' Runs after both restore passes, so each editor sees its restored settings. Editors
            ' that are absent from the XML are called too.
            For Each velvatixCtr As KeyValuePair(Of String, IpbsEditor) In GetMyEditors()
                velvatixCtr.Value.SettingsAfterRestoring()
            Next
        End Sub
        Private Sub Deserialize_GroupCaptionImages(ByVal layoutXML As XElement)
            ' The descendant axis finds the first GroupCaptionImages element at any depth. If
            ' there is none, images loaded earlier stay rather than being cleared.
            Dim GroupCaptionImages As XElement = layoutXML...<GroupCaptionImages>.FirstOrDefault
            If GroupCaptionImages Is Nothing Then Return
            _images.Clear()

            For Each ximg As XElement In GroupCaptionImages...<GroupCaptionImage>
                Dim _name As String = Nz(ximg.@name, String.Empty)
                Dim _img As Image = Nz(ximg.Value, String.Empty).ToImg()
                ' A repeated name keeps the first image, and an element without a name attribute
                ' is stored under an empty name.
                If Not _images.ContainsKey(_name) Then
                    _images.Add(_name, _img)
                End If
            Next
        End Sub


        Private Sub RestoreSlookupControl(ByVal xmllayout As XElement)
            Dim xSlookupControls As IEnumerable(Of XElement) = xmllayout...<form_slookup>
            Dim mySlookupCtrs = MySLookUps()

            ' Lookups are matched by the id attribute, and unknown ids are ignored. A failing
            ' RestoreSettings is only logged, so the remaining lookups still restore. Afterwards,
            ' every lookup found in the tree gets SettingsAfterRestoring, whether or not it had
            ' saved settings.
            For Each xItem As XElement In xSlookupControls...<slookup>
                Dim id As String
                id = Nz(xItem.@id, String.Empty)
                If mySlookupCtrs.ContainsKey(id) Then
                    Try
                        Dim ctr As SLookupLayoutItem = mySlookupCtrs(id)
                        ctr.RestoreSettings(xItem)
                    Catch ex As Exception
                        TextLogger.Log("restore setting for lookup {0} failed", id)
                    End Try
                End If
            Next

            For Each ctr As KeyValuePair(Of String, SLookupLayoutItem) In mySlookupCtrs
                ctr.Value.SettingsAfterRestoring()
            Next
        End Sub

        Private Sub RestoreEditorSettings(ByVal xmllayout As XElement)
            Dim _MyControls As Dictionary(Of String, IpbsEditor) = GetMyEditors()
            Dim _xControls As IEnumerable(Of XElement) = xmllayout...<form_controls>

            For Each xItem As XElement In _xControls...<velvatixControl>
                Dim _ID As String
                _ID = Nz(xItem.@id, String.Empty)
                ' Only registered editors receive settings. A failure is logged with its id and
                ' the loop goes on.
                If _MyControls.ContainsKey(_ID) Then
                    Try
                        Dim ctr As IpbsEditor = _MyControls.Item(_ID)
                        ctr.RestoreSettings(xItem)
                    Catch ex As Exception
                        TextLogger.Log("restore setting for control {0} failed", _ID)
                    End Try
                End If
            Next
        End Sub

        ''' <summary>
        ''' Matches by control Name, not by reference, and returns the first such item or Nothing.
        ''' </summary>
        Public Function GetItemByControl(ByVal ctr As Gizmox.WebGUI.Forms.Control) As LayoutControlItem
            For Each layoutItem As BaseLayoutItem In Items()
                Dim layoutCtrItem As LayoutControlItem = TryCast(layoutItem, LayoutControlItem)
                If layoutCtrItem IsNot Nothing AndAlso (layoutCtrItem.Control IsNot Nothing) AndAlso layoutCtrItem.Control.Name.Equals(ctr.Name) Then
                    Return layoutCtrItem
                End If
            Next
            Return Nothing
        End Function

        Public Sub Accept(ByVal visitor As BaseVisitor)
            ' The visitor learns which control it belongs to before the walk starts.
            ' _itemHierarchy is assigned only in RestoreLayout, so Accept needs a restored layout.
            visitor._container = Me
            _itemHierarchy.Accept(visitor)
        End Sub

    End Class
End Namespace
