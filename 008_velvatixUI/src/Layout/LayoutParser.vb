' Turns a serialized layout XML string into a tree of layout items. Parse writes the string into a
' memory stream and deserializes it with the XtraSerializer under the root name
' "DataLayoutControl". GetItems picks out the child collection of the top-level "Items" property.
' GetLayoutItemHierarchy finds the entry named "Root", builds a GroupLayoutItem from it and passes
' the whole list to AddChildrenItems. BuildLayoutItem is the factory that maps each entry's
' TypeName to an item class.
Option Strict On
Option Explicit On

Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.Utils.Serializing
Imports DevExpress.Utils.Serializing.Helpers
Imports Helpers

Namespace Layout

  Friend Class LayoutParser
    Inherits DevExpress.Utils.Serializing.XmlXtraSerializer
    Private Shared Function Parse(pLayoutString As String) As IXtraPropertyCollection
      Dim rootColl As IXtraPropertyCollection
      Dim rootName As String = "DataLayoutControl"
      ' Null, empty or whitespace input yields Nothing, and GetItems and GetLayoutItemHierarchy
      ' pass that Nothing on to their callers.
      If String.IsNullOrWhiteSpace(pLayoutString) Then
        Return Nothing
      End If
      Using mStream As MemoryStream = New MemoryStream
        Dim writer As StreamWriter = New StreamWriter(mStream)
        writer.Write(pLayoutString)
        ' Flush pushes the buffered text into the stream, and resetting Position to 0 makes
        ' Deserialize read from the start.
        writer.Flush()
        mStream.Position = 0
        Dim par As LayoutParser = New LayoutParser
        rootColl = par.Deserialize(mStream, rootName, Nothing)
      End Using

      Return rootColl
    End Function
    Friend Shared Function GetItems(pLayoutString As String) As IXtraPropertyCollection
      Const propName As String = "Items"
      Dim rtn As IXtraPropertyCollection = Parse(pLayoutString)
      If rtn Is Nothing Then
        Return Nothing
      End If
      For Each itm As XtraPropertyInfo In rtn
        ' Only the first property whose name exactly equals "Items" (case-sensitive) is used. If
        ' there is none, the result is Nothing.
        If itm.Name.Equals(propName) Then
          Dim props As IXtraPropertyCollection = itm.ChildProperties
          Return props
        End If
      Next

      Return Nothing
    End Function
    Friend Shared Function GetLayoutItemHierarchy(pLayoutString As String,
                                                  pOwner As LayoutControl) As GroupLayoutItem
      Dim itemList As IXtraPropertyCollection = GetItems(pLayoutString)
      If itemList Is Nothing Then
        Return Nothing
      End If
      ' The root entry is found by an exact, case-sensitive match on its "Name" value.
      Dim propInfo As XtraPropertyInfo = (From itm As XtraPropertyInfo In itemList
                                          Where itm.GetValueByKey("Name") = "Root"
                                          ).FirstOrDefault()
      If propInfo IsNot Nothing Then
        Dim rootItem As New GroupLayoutItem(Nothing)
        ' The root has no parent, so its owner is set here instead of in BuildLayoutItem.
        rootItem._owner = pOwner
        rootItem.ApplyXtraPropertyInfo(propInfo)
        rootItem.AddChildrenItems(itemList)
        Return rootItem
      End If
      Return Nothing
    End Function
    Friend Shared Function BuildLayoutItem(info As XtraPropertyInfo,
                                           pParent As LayoutItemContainer) As BaseLayoutItem

      Dim typeName As String = info.GetValueByKey("TypeName")
      Dim parentName As String
      Dim rtn As BaseLayoutItem
      Select Case typeName
        Case "LayoutGroup"
          ' A LayoutGroup that has a TabbedGroupParentName becomes a tab page; otherwise it
          ' becomes a plain group.
          parentName = info.GetValueByKey("TabbedGroupParentName")
          If String.IsNullOrEmpty(parentName) = True Then
            rtn = New GroupLayoutItem(pParent)
          Else

            rtn = New TabPageLayoutItem(pParent)
          End If
        Case "SimpleLabelItem"
          rtn = New SimpleLabelLayoutItem(pParent)
        Case "SimpleSeparator"
          rtn = New SeperatorLayoutItem(pParent)
        Case "SplitterItem"
          rtn = New SplitterLayoutItem(pParent)
        Case "EmptySpaceItem"
          rtn = New EmptySpaceLayoutItem(pParent)
        Case "TabbedGroup"
          rtn = New TabbedGroupLayoutItem(pParent)
        Case "LayoutControlItem"
          rtn = New LayoutControlItem()
        ' Unknown type names fall back to a plain LayoutControlItem.
        Case Else
          rtn = New LayoutControlItem()
      End Select

      rtn.ApplyXtraPropertyInfo(info)
      ' Owner is inherited from the parent only when a parent is given.
      If pParent IsNot Nothing Then
        rtn._owner = pParent.Owner
      End If
      Return rtn
    End Function
  End Class

End Namespace
