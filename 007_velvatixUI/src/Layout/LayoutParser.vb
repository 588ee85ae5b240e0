' Turns a serialized layout string into layout item objects. The string is deserialized into a
' property tree through the XmlXtraSerializer base class. The "Items" collection is picked out of
' that tree. The entry named "Root" becomes a GroupLayoutItem that builds its descendants from the
' same flat collection, presumably through BuildLayoutItem, which maps each serialized TypeName to
' an item class. GetGridViewInfo reads a grid view layout the same way, under the "View"
' application name.
Imports Gizmox.WebGUI.Forms.Layout
Imports DevExpress.Utils
Imports DevExpress.Utils.Serializing.Helpers
Imports DevExpress.Utils.Serializing
Imports System.Linq
Imports Gizmox.WebGUI.Forms
Imports System.IO
Imports System.Xml.Linq
Imports System.Xml.XPath

Namespace Layout
Friend Class LayoutParser
    Inherits DevExpress.Utils.Serializing.XmlXtraSerializer

    Sub New()

    End Sub

    ''' <summary>
    ''' Blank input returns Nothing before any deserialization. AppName selects which application
    ''' section the serializer reads.
    ''' </summary>
    Private Shared Function Parse(pLayoutString As String, AppName As String) As IXtraPropertyCollection
        If String.IsNullOrWhiteSpace(pLayoutString) Then
            Return Nothing
        End If

        Dim ret As IXtraPropertyCollection

        Using MyStream As New MemoryStream()

            Dim vWriter As New StreamWriter(MyStream)
            vWriter.Write(pLayoutString)
            vWriter.Flush()
            ' The stream is rewound after writing. Without this, Deserialize would start reading
            ' at the end and find no data.
            MyStream.Position = 0
            Dim sr As New LayoutParser()
            ret = sr.Deserialize(MyStream, AppName, Nothing)

        End Using
        Return ret
    End Function

    ''' <summary>
    ''' Returns the child properties of the first top-level property named "Items", or Nothing if
    ''' there is none.
    ''' </summary>
    Private Shared Function GetItems(pLayoutString As String, AppName As String) As IXtraPropertyCollection
        If String.IsNullOrWhiteSpace(pLayoutString) Then
            Return Nothing
        End If
        Dim vXml As XElement = XElement.Parse(pLayoutString)

        Dim vItemsName As String = "Items"

        Dim properties = LayoutParser.Parse(pLayoutString, AppName)

        For Each itm As XtraPropertyInfo In properties
            If itm.Name.Equals(vItemsName) Then
                Dim settings As IXtraPropertyCollection = itm.ChildProperties

                Return settings
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns Nothing when the string is blank, has no Items collection, or has no entry named
    ''' "Root".
    ''' </summary>
    Friend Shared Function GetLayoutItemHierarchy(pLayoutString As String, pOwner As LayoutControl) As GroupLayoutItem
        Dim itemsXtraPropertyCollection As IXtraPropertyCollection = GetItems(pLayoutString, "DataLayoutControl")
        If itemsXtraPropertyCollection Is Nothing Then
            Return Nothing
        End If
        Dim rootItem As DevExpress.Utils.Serializing.Helpers.XtraPropertyInfo = _
            (From itm As XtraPropertyInfo In itemsXtraPropertyCollection Where itm.GetValueByKey("Name") = "Root").FirstOrDefault

        If rootItem IsNot Nothing Then
            ' The root has no parent, so its Owner is set here by hand. Items built in
            ' BuildLayoutItem copy the owner from their parent instead.
            Dim r As New GroupLayoutItem(Nothing)
            r.ApplyXtraPropertyInfo(rootItem)
            r.Owner = pOwner
            ' The whole flat items collection is passed on, not just the root's children, so
            ' GroupLayoutItem must pick out its own descendants.
            r.AddChildrenItems(itemsXtraPropertyCollection)
            Return r
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Maps a serialized TypeName to an item class, applies its properties and copies Owner from
    ''' the parent. An unknown TypeName falls back to a plain LayoutControlItem.
    ''' </summary>
    Friend Shared Function BuildLayoutItem(info As XtraPropertyInfo, pParent As LayoutItemContainer) As BaseLayoutItem
        Dim ret As BaseLayoutItem

        Dim vTypeName = info.GetValueByKey("TypeName")

        Select Case vTypeName
            Case "LayoutGroup"
                Dim vTabbedGroupParentName As String = info.GetValueByKey("TabbedGroupParentName")
                ' A serialized LayoutGroup is a tab page when it names a tabbed group parent, and
                ' an ordinary group otherwise.
                If String.IsNullOrEmpty(vTabbedGroupParentName) Then
                    ret = New GroupLayoutItem(pParent)
                Else
                    ret = New TabPageLayoutItem(pParent)
                End If
            Case "SimpleLabelItem"
                ret = New SimpleLabelLayoutItem(pParent)
            Case "SimpleSeparator"
                ret = New SeperatorLayoutItem(pParent)
            Case "SplitterItem"
                ret = New SplitterLayoutItem(pParent)
            Case "EmptySpaceItem"
                ret = New EmptySpaceLayoutItem(pParent)
            Case "TabbedGroup"
                ret = New TabbedGroupLayoutItem(pParent)
            Case "LayoutControlItem"
                ret = New LayoutControlItem()
            Case "SLookupLayoutItem"
                ret = New SLookupLayoutItem()
            Case Else
                ret = New LayoutControlItem()
        End Select

        ret.ApplyXtraPropertyInfo(info)
        If pParent IsNot Nothing Then
            ret.Owner = pParent.Owner
        End If

        Return ret
    End Function


    Friend Shared Function GetGridViewInfo(pLayoutString As String) As GridViewInfo
        Dim vXml As XElement = XElement.Parse(pLayoutString)

        ' A grid layout is read under the "View" application name rather than "DataLayoutControl".
        Dim _Properties = Parse(pLayoutString, "View")
        Return New GridViewInfo(_Properties)
    End Function

End Class
End Namespace
