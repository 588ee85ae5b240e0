Imports System.Drawing
Imports DevExpress.Utils
Imports velvatix.Helper
Imports System.Runtime.CompilerServices
Imports DevExpress.Utils.Serializing.Helpers
Imports System.Xml.Linq


Namespace Layout
''' <summary>
''' Reads typed values out of serialized layout properties, and restores group caption images.
''' </summary>
Public Module LayoutEngineExtension

    ''' <summary>
    ''' get the Content from the given <paramref name="Info"/> for the given <paramref name="Key"/> 
    ''' and return it as <see cref="String"></see>
    ''' </summary>
    ''' <param name="info">the info to scan in</param>
    ''' <param name="Key">The Key to scan for.
    ''' </param>
    ''' <returns>The Value of the given key or string.empty if not found</returns>
    <Extension()>
    Public Function GetValueByKey(info As XtraPropertyInfo, Key As String) As String
        ' A missing ChildProperties collection or key returns an empty string; a key that is
        ' present returns its value as text.
        GetValueByKey = String.Empty
        If info.ChildProperties IsNot Nothing Then
            Dim p As XtraPropertyInfo = info.ChildProperties(Key)
            If p IsNot Nothing Then
                GetValueByKey = CStr(p.Value)
            End If
        End If
        Return GetValueByKey
    End Function

    ''' <summary>
    ''' get the Content from the given <paramref name="Info"/> for the given <paramref name="Key"/> 
    ''' and return it as <paramref name="T"></paramref>
    ''' </summary>
    ''' <param name="info">the info to scan in</param>
    ''' <param name="Key">The Key to scan for</param>
    ''' <returns>The Value of the given key or the default of T if not found</returns>
    <Extension()>
    Public Function GetValueByKey(Of T)(info As XtraPropertyInfo, Key As String) As T
        If info.ChildProperties IsNot Nothing Then
            Dim p As XtraPropertyInfo = info.ChildProperties(Key)
            If p IsNot Nothing Then
                Dim value As Object = p.Value
                ' A value already of type T is returned as is. The conversions below apply only to
                ' values stored in another form.
                If TypeOf value Is T Then Return CType(value, T)
                ' If Expected Type is AppearanceObject
                ' then use a DeserializeHelper to convert the xtraPropertyInfo 
                If GetType(AppearanceObject) Is GetType(T) Then
                    ' The appearance is rebuilt from the key's child properties, not from its
                    ' Value.
                    Dim dh As New DeserializeHelper()
                    Dim result As New AppearanceObject()
                    dh.DeserializeObject(result, p.ChildProperties, Nothing)
                    Return CType(CObj(result), T)
                End If

                If GetType(Size) Is GetType(T) Then
                    Return CType(CObj(TypeConverters.ConvertToSize(DNz(value, String.Empty))), T)
                End If

                If GetType(Point) Is GetType(T) Then
                    Return CType(CObj(TypeConverters.ConvertToPoint(DNz(value, String.Empty))), T)
                End If
                If GetType(Padding) Is GetType(T) Then
                    Return CType(CObj(TypeConverters.ConvertToPadding(DNz(value, String.Empty))), T)
                End If
                If GetType(Boolean) Is GetType(T) Then
                    Return CType(CObj(DNz(value, CStr(False)).ToBoolean()), T)
                End If
                If GetType(Integer) Is GetType(T) Then
                    Return CType(CObj(DNz(value, CStr(0)).ToInteger()), T)
                End If
                If GetType(Decimal) Is GetType(T) Then
                    Return CType(CObj(DNz(value, CStr(0)).ToDecimal()), T)
                End If

                ' Parsed by enum name. An unknown name makes Enum.Parse throw.
                If GetType(Locations) Is GetType(T) Then
                    Dim LocationName As String = DNz(value, Locations.Default.ToString)
                    Return CType(System.Enum.Parse(GetType(Locations), LocationName), T)
                End If
            End If
        End If
        ' A missing key, or a type T not handled above, gives the default of T: Nothing, 0, False
        ' or an empty Size.
        Return Nothing
    End Function

    ''' <summary>
    ''' translate the coordinates of a given rectangle with the given offset
    ''' </summary>
    ''' <param name="rect">the rect to translate</param>
    ''' <param name="pOffset">the offset for the translation</param>
    ''' <returns>a new <see cref="Rectangle"></see> coordinate with anothe offset</returns>
    <Extension()>
    Public Function TranslateCoordinates(rect As Rectangle, pOffset As Point) As Rectangle
        Dim result = rect
        ' Rectangle is a value type, so the caller's rectangle is left unchanged.
        result.Offset(pOffset)
        Return result
    End Function

    ''' <summary>
    ''' Read the Values of the encoded groupcaption images and set them.
    ''' 
    ''' This is needed Only For Runtime Case of Layouts because Design Layout needs to Store
    ''' the GroupCaptionImages separate from the Normal Layout Control Settings
    ''' </summary>
    ''' <param name="lc">the <seecref="LayoutControl"></seecref> to set the Values at.</param>
    ''' <param name="xele">the root element to scan for the values</param>
    <Extension()>
    Public Sub RestoreLayout_GroupCaptionImages(lc As LayoutControl, xele As XElement)
        Dim xn_GCI = XNamespace.Get("").GetName("GroupCaptionImage")

        ' Nothing means there are no images to restore.
        If xele Is Nothing Then Exit Sub


        Dim ht As New Dictionary(Of String, Image)
        ' get the GroupCaptionImage 
        For Each d As XElement In xele.Descendants(xn_GCI)
            ' Images are keyed by the name attribute. A missing attribute becomes an empty key.
            Dim ctrlName = Nz(d.@name, String.Empty)
            Dim img As Image = Nz(d.Value, String.Empty).ToImg()
            ' Entries that give no image are skipped, and only the first image for each name is
            ' kept.
            If img IsNot Nothing AndAlso Not ht.ContainsKey(ctrlName) Then
                ht.Add(ctrlName, img)
            End If
        Next

        ' SetValues
        For Each item As BaseLayoutItem In lc.Items()
            ' Only LayoutItemContainer items receive caption images; all other items are passed
            ' over.
            Dim lItem = TryCast(item, LayoutItemContainer)
            If lItem IsNot Nothing AndAlso ht.ContainsKey(lItem.Name) Then
                ' The image is uploaded under the item's control id, which is the owner name and
                ' the item name joined by an underscore.
                velvatixRes.UploadImage(lItem.GetControlId(), ht(lItem.Name), False)
            End If
        Next
    End Sub
End Module
End Namespace
