' Extension methods that read DevExpress serialized layout properties and convert alignment and
' geometry values for the layout engine. GetValueByKey and HavingKey look up a named child of an
' XtraPropertyInfo. The generic GetValueByKey also turns the stored value into the requested type,
' either by deserializing nested child properties or by parsing text. TranslateCoordinates shifts
' rectangles, and the alignment helpers map DevExpress horizontal and vertical alignment onto a
' ContentAlignment.
Imports System.Drawing
Imports DevExpress.Utils

Imports velvatix.Helper


Namespace Layout
    Public Module LayoutEngineExtension
        ''' <summary>
        ''' Ex for layout item: to check if property having the Key
        ''' In case Key doesnot exists : return String.empty
        ''' </summary>
        ''' <param name="Key">the firstname that is used to locate which property to return</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <Runtime.CompilerServices.Extension()> _
        Public Function GetValueByKey(ByVal info As Serializing.Helpers.XtraPropertyInfo, ByVal Key As String) As String
            Dim ret As String = String.Empty
            If info.ChildProperties IsNot Nothing Then
                Dim _p As Serializing.Helpers.XtraPropertyInfo = info.ChildProperties.Item(Key)
                If _p IsNot Nothing Then
                    ret = CType(_p.Value, String)
                End If
            End If
            Return ret
        End Function
        ''' <summary>
        ''' this extension checks if info having the property with a firstname is equal to Key
        ''' </summary>
        ''' <param name="Key">the firstName used to locate the property</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <Runtime.CompilerServices.Extension()> _
        Public Function HavingKey(ByVal info As Serializing.Helpers.XtraPropertyInfo, ByVal Key As String) As Boolean
            If info.ChildProperties IsNot Nothing Then
                Dim _p As Serializing.Helpers.XtraPropertyInfo = info.ChildProperties.Item(Key)
                If _p IsNot Nothing Then
                    Return True
                End If
            End If
            Return False
        End Function
        <Runtime.CompilerServices.Extension()> _
        Public Function GetValueByKey(Of T)(ByVal info As Serializing.Helpers.XtraPropertyInfo, ByVal Key As String) As T
            If info.ChildProperties IsNot Nothing Then
                Dim _p As Serializing.Helpers.XtraPropertyInfo = info.ChildProperties.Item(Key)
                If _p IsNot Nothing Then
                    Dim _ret As Object = _p.Value
                    If TypeOf _ret Is T Then
                        Return CType(_ret, T)
                    End If

                    'deserialize
                    If GetType(System.Drawing.Image) Is GetType(T) Then
                        Return CType(info.ChildProperties.Item(Key).ValueToObject(GetType(Image)), T)
                    End If
                    If GetType(AppearanceObject) Is GetType(T) Then
                        Dim _des As New Serializing.Helpers.DeserializeHelper
                        Dim retObj As New AppearanceObject
                        ' The nested child properties, not the value itself, describe the
                        ' appearance, so DeserializeHelper fills a fresh AppearanceObject from
                        ' them.
                        _des.DeserializeObject(retObj, _p.ChildProperties, Nothing)
                        ' Going through CObj lets the cast to the generic T compile, because a
                        ' concrete class cannot be converted to an unconstrained T directly.
                        Return CType(CObj(retObj), T)
                    End If

                    If GetType(FormatInfo) Is GetType(T) Then
                        Dim _des As New Serializing.Helpers.DeserializeHelper
                        Dim retObj As New FormatInfo
                        _des.DeserializeObject(retObj, _p.ChildProperties, Nothing)
                        Return CType(CObj(retObj), T)
                    End If

                    If GetType(Size) Is GetType(T) Then
                        ' Size, Point and Padding are read from text, with an empty string as the
                        ' DNz fallback.
                        Return CType(CObj(TypeConverters.ConvertToSize(StrUtilities.DNz(_ret, String.Empty))), T)
                    End If

                    If GetType(Point) Is GetType(T) Then
                        Return CType(CObj(TypeConverters.ConvertToPoint(StrUtilities.DNz(_ret, String.Empty))), T)
                    End If

                    If GetType(Padding) Is GetType(T) Then
                        Return CType(CObj(TypeConverters.ConvertToPadding(StrUtilities.DNz(_ret, String.Empty))), T)
                    End If

                    If GetType(Boolean) Is GetType(T) Then
                        Return CType(CObj(spcExtensions.ToBoolean(StrUtilities.DNz(_ret, CStr(False)))), T)
                    End If
                    If GetType(Int32) Is GetType(T) Then
                        Return CType(CObj(spcExtensions.ToInteger(StrUtilities.DNz(_ret, CStr(0)))), T)
                    End If
                    If GetType(Decimal) Is GetType(T) Then
                        Return CType(CObj(spcExtensions.ToDecimal(StrUtilities.DNz(_ret, CStr(0)))), T)
                    End If

                    If GetType(Locations) Is GetType(T) Then
                        ' The name of Locations.Default is the DNz fallback. Enum.Parse throws for
                        ' a name that is not a Locations member.
                        Dim _ss As String = StrUtilities.DNz(_ret, Locations.Default.ToString)
                        Return CType(System.Enum.Parse(GetType(Locations), _ss), T)
                    End If

                End If
            End If

            Return Nothing
        End Function

        <Runtime.CompilerServices.Extension()> _
        Public Function TranslateCoordinates(ByVal rect As Rectangle, ByVal pOffset As Point) As Rectangle
            Dim rdRect As Rectangle = rect
            rdRect.Offset(pOffset)
            Return rdRect
        End Function
        ''' <summary>
        ''' convert devexpress horz and vert aligmnet to framework content aligmnet
        ''' </summary>
        ''' <param name="pTextOptions">Devexpress text options</param>
        ''' <returns>content alignment</returns>
        ''' <remarks></remarks>
        <Runtime.CompilerServices.Extension()> _
        Public Function To_TextAligmnent(ByVal pTextOptions As TextOptions) As System.Drawing.ContentAlignment
            ' Passes vertical alignment first, then horizontal, matching the parameter order of
            ' To_TextAlignment.
            Return To_TextAlignment(pTextOptions.VAlignment, pTextOptions.HAlignment)
        End Function
        <Runtime.CompilerServices.Extension()> _
        Public Function To_TextAlignment(ByVal va As VertAlignment, ByVal ha As HorzAlignment) As System.Drawing.ContentAlignment
            Select Case ha
                Case HorzAlignment.Default, HorzAlignment.Near
                    Select Case va
                        Case VertAlignment.Bottom
                            Return System.Drawing.ContentAlignment.BottomLeft
                        Case VertAlignment.Default, VertAlignment.Center
                            Return System.Drawing.ContentAlignment.MiddleLeft
                        Case VertAlignment.Top
                            Return System.Drawing.ContentAlignment.TopLeft
                    End Select
                Case HorzAlignment.Far
                    Select Case va
                        Case VertAlignment.Bottom
                            Return System.Drawing.ContentAlignment.BottomRight
                        Case VertAlignment.Default, VertAlignment.Center
                            Return System.Drawing.ContentAlignment.MiddleRight
                        Case VertAlignment.Top
                            Return System.Drawing.ContentAlignment.TopRight
                    End Select
                Case HorzAlignment.Center
                    Select Case va
                        Case VertAlignment.Bottom
                            Return System.Drawing.ContentAlignment.BottomCenter
                        Case VertAlignment.Default, VertAlignment.Center
                            Return System.Drawing.ContentAlignment.MiddleCenter
                        Case VertAlignment.Top
                            Return System.Drawing.ContentAlignment.TopCenter
                    End Select
            End Select
        End Function
    End Module
End Namespace
