' Stand-in for DevExpress's layout serializer (DevExpress.Utils.Serializing; not a public
' package): reads the XML of a saved layout, <XtraSerializer application="..."> holding nested
' <property name=".." [iskey="true" value=".."] [isnull="true"]>text</property> elements, into
' property collections, and fills objects from them by property name.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Xml.Linq
Imports DevExpress.Utils.Serializing.Helpers

Namespace DevExpress.Utils.Serializing

    Public Class XmlXtraSerializer
        ''' <summary>
        ''' The properties under the root of a layout saved by the application appName; none when
        ''' the layout was saved by another application.
        ''' </summary>
        Protected Function Deserialize(ByVal stream As Stream, ByVal appName As String, ByVal options As Object) As IXtraPropertyCollection
            Dim root = XElement.Load(stream)
            Dim result As New XtraPropertyCollection()
            If String.Equals(CStr(root.Attribute("application")), appName, StringComparison.Ordinal) Then result.Fill(root)
            Return result
        End Function
    End Class

End Namespace

Namespace DevExpress.Utils.Serializing.Helpers

    Public Interface IXtraPropertyCollection
        Inherits IEnumerable
        ''' <summary>The property of that name, or Nothing.</summary>
        Default ReadOnly Property Item(ByVal name As String) As XtraPropertyInfo
        ReadOnly Property Count As Integer
    End Interface

    Public Class XtraPropertyCollection
        Inherits List(Of XtraPropertyInfo)
        Implements IXtraPropertyCollection

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As XtraPropertyInfo Implements IXtraPropertyCollection.Item
            Get
                Return Find(Function(p) p.Name = name)
            End Get
        End Property

        Private ReadOnly Property CountOfItems As Integer Implements IXtraPropertyCollection.Count
            Get
                Return Count
            End Get
        End Property

        Friend Sub Fill(ByVal parent As XElement)
            For Each element In parent.Elements("property")
                Add(New XtraPropertyInfo(element))
            Next
        End Sub
    End Class

    ''' <summary>One saved property: its name, its text (a collection's count where it is a key) and the properties under it.</summary>
    Public Class XtraPropertyInfo
        Public Property Name As String
        Public Property Value As Object
        Public Property IsKey As Boolean
        Public ReadOnly Property ChildProperties As New XtraPropertyCollection()

        Friend Sub New(ByVal element As XElement)
            Name = CStr(element.Attribute("name"))
            IsKey = CStr(element.Attribute("iskey")) = "true"
            If IsKey Then
                Value = CStr(element.Attribute("value"))
            ElseIf CStr(element.Attribute("isnull")) <> "true" AndAlso Not element.HasElements Then
                Value = element.Value
            End If
            ChildProperties.Fill(element)
        End Sub

        ''' <summary>The text converted to the type: an image from its base64 bytes, else by the type's converter.</summary>
        Public Function ValueToObject(ByVal type As Type) As Object
            Dim text = TryCast(Value, String)
            If String.IsNullOrEmpty(text) Then Return Nothing
            If GetType(Image).IsAssignableFrom(type) Then
                Return Image.FromStream(New MemoryStream(Convert.FromBase64String(text)))
            End If
            Return TypeDescriptor.GetConverter(type).ConvertFromInvariantString(text)
        End Function
    End Class

    Public Class DeserializeHelper
        ''' <summary>
        ''' Sets the properties of obj that the saved properties name: nested ones into the object
        ''' the property holds, values by conversion from their text. A name obj lacks, or a value
        ''' that doesn't convert, leaves obj as it is.
        ''' </summary>
        Public Sub DeserializeObject(ByVal obj As Object, ByVal properties As IXtraPropertyCollection, ByVal options As Object)
            If obj Is Nothing OrElse properties Is Nothing Then Return
            For Each info As XtraPropertyInfo In properties
                Dim prop = obj.GetType().GetProperty(info.Name, BindingFlags.Public Or BindingFlags.Instance)
                If prop Is Nothing Then Continue For
                If info.ChildProperties.Count > 0 Then
                    DeserializeObject(prop.GetValue(obj, Nothing), info.ChildProperties, options)
                ElseIf prop.CanWrite AndAlso info.Value IsNot Nothing Then
                    Try
                        prop.SetValue(obj, info.ValueToObject(prop.PropertyType), Nothing)
                    Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is NotSupportedException
                    End Try
                End If
            Next
        End Sub
    End Class

End Namespace
