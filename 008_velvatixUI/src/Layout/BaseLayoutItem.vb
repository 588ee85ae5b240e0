Imports System.Drawing
Imports DevExpress.Utils
Imports System.Xml.Linq
Imports velvatix.Helper
Imports DevExpress.Utils.Serializing.Helpers

Namespace Layout
''' <summary>
''' Common state for every layout item: name, geometry, caption settings and appearance, filled from
''' the saved layout by ApplyXtraPropertyInfo. The setters raise PropertyHasChanged only when the
''' value actually changes.
''' </summary>
Public Class BaseLayoutItem
    Private _name As String = String.Empty
    ''' <summary>
    ''' The Owner of the BaseLayoutItem
    ''' </summary>
    Friend _owner As LayoutControl

    '<summary>
    ' the name of the parent Layout
    ' </summary>
    Protected _parentName As String = String.Empty

    ''' <summary>
    ''' the Layout this is embedded in
    ''' </summary>
    Private _parent As LayoutItemContainer = Nothing

    Protected _viewInfo As BaseViewInfo
    Private _location As Point
    Private _size As Size
    Private _visible As Boolean = True


    ''' <summary>
    ''' check if the Group Borders is Visible for this BaseLayoutControl
    ''' </summary>
    Protected _groupBordersVisible As Boolean = False

    ''' <summary>
    ''' AppearanceCaption Property like in XtraLayoutcaption 
    ''' </summary>
    Protected _appearanceItemCaption As AppearanceObject

    Private _minSize As Size
    Private _maxSize As Size
    Private _customizationFormText As String = String.Empty
    Private _text As String = String.Empty

    Private _isTextVisible As Boolean
    Private _textLocation As Locations
    Protected _textSize As Size = Size.Empty
    Protected _textToControlDistance As Int32
    Protected _imageToTextDistance As Int32

#Region "Construction/Destruction"

    ''' <summary>
    ''' standard constructor for this control
    ''' </summary>
    Public Sub New(pParent As LayoutItemContainer)
        ' Parent may be Nothing. Owner then stays Nothing, and DefaultSpaces and DefaultPaddings
        ' fall back to fixed values.
        _parent = pParent
        If pParent IsNot Nothing Then
            _owner = pParent.Owner
        End If
    End Sub

    ''' <summary>
    ''' public method for disposing
    ''' </summary>
    Public Overridable Sub DisposeItem()
        ' Only an appearance that was actually read is disposed. The EmptyAppearance returned by
        ' AppearanceItemCaption is not touched here.
        If _appearanceItemCaption IsNot Nothing Then
            _appearanceItemCaption.Dispose()
            _appearanceItemCaption = Nothing
        End If
    End Sub
#End Region


    ''' <summary>
    ''' the Name of the LayoutControlItem
    ''' </summary>
    Public Property Name As String
        Get
            Return _name
        End Get
        Set(value As String)
            ' Nothing is stored as an empty string, so the Equals call below runs on a non-null
            ' field.
            value = Nz(value, String.Empty)
            If Not _name.Equals(value) Then
                _name = value
                PropertyHasChanged("Name")
            End If
        End Set
    End Property

    ''' <summary>
    ''' the TypeName of Item
    ''' </summary>
    Public Overridable ReadOnly Property TypeName As String
        Get
            Return "BaseLayoutItem"
        End Get
    End Property

    Public ReadOnly Property IsGroup As Boolean
        Get
            ' True for GroupLayoutItem and for any class derived from it.
            Return TypeOf Me Is GroupLayoutItem
        End Get
    End Property

    ''' <summary>
    ''' returns the controlID to Render this Layout Control Item
    ''' </summary>
    Public Function GetControlId() As String
        ' Joins the owner name and the item name, e.g. owner "lc" and item "grp1" give "lc_grp1".
        ' Requires Owner, which is set only when a parent was given to the constructor.
        Return String.Format("{0}_{1}", Owner.Name, Name)
    End Function

#Region "calculated Properties"

    ''' <summary>
    ''' Hook for subclasses, called by setters after a value has changed. The Size setter and
    ''' ApplyXtraPropertyInfo assign fields directly and do not raise it.
    ''' </summary>
    Protected Overridable Sub PropertyHasChanged(PropertyName As String)
    End Sub

    ''' <summary>
    ''' The Owner of the item
    ''' </summary>
    Public ReadOnly Property Owner As LayoutControl
        Get
            Return _owner
        End Get
    End Property

    '''
    '''The name of the parent Layout / LayoutControlItem
    '''
    Public Property ParentName As String
        Get
            Return _parentName
        End Get
        Set(value As String)
            value = Nz(value, String.Empty)
            If Not _parentName.Equals(value) Then
                _parentName = value
                PropertyHasChanged("ParentName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The parent Layout that embeds this
    ''' </summary>
    Public ReadOnly Property Parent As LayoutItemContainer
        Get
            Return _parent
        End Get
    End Property

    Public Overridable ReadOnly Property ViewInfo As BaseLayoutItemViewInfo
        Get
            ' The stored view info must be a BaseLayoutItemViewInfo or a class derived from it, or
            ' the cast fails.
            Return CType(_viewInfo, BaseLayoutItemViewInfo)
        End Get
    End Property


    ''' <summary>
    ''' the Location of the LayoutControlItem
    ''' </summary>
    Public Overridable Property Location As Point
        Get
            Return _location
        End Get
        Set(value As Point)
            ' An unchanged location returns early, so no change notification is raised.
            If Location.Equals(value) Then
                Exit Property
            End If
            _location = value
            PropertyHasChanged("Location")
        End Set
    End Property

    ''' <summary>
    ''' the Size of the LayoutControlItem
    ''' </summary>
    Public Overridable Property Size As Size
        Get
            Return _size
        End Get
        Set(value As Size)
            ' Unlike the other setters, a size change raises no PropertyHasChanged.
            If _size = value Then
                Exit Property
            End If
            _size = value
        End Set
    End Property

    ''' <summary>
    ''' The Bounds of the Item
    ''' </summary>
    Public ReadOnly Property Bounds As Rectangle
        Get
            ' E.g. location (10,20) and size 100x30 give Right 110 and Bottom 50.
            Return New Rectangle(Location, Size)
        End Get
    End Property

    ''' <summary>
    ''' X pos
    ''' </summary>
    Public Property X As Integer
        Get
            Return Location.X
        End Get
        Set(value As Integer)
            ' The whole Location is replaced, so the setter's change check and notification run.
            Location = New Point(value, Y)
        End Set
    End Property

    ''' <summary>
    ''' Y pos
    ''' </summary>
    Public Property Y As Integer
        Get
            Return Location.Y
        End Get
        Set(value As Integer)
            Location = New Point(X, value)
        End Set
    End Property


    Public ReadOnly Property Height As Integer
        Get
            Return Size.Height
        End Get
    End Property

    Public ReadOnly Property Width As Integer
        Get
            Return _size.Width
        End Get
    End Property

    Friend Function GetLayoutBounds(layoutType As LayoutType) As LayoutRectangle
        ' LayoutType decides whether the wrapper's X and Width read the horizontal or the vertical
        ' axis.
        Dim result As New LayoutRectangle(Bounds, layoutType)
        Return result
    End Function

    Friend Function GetLayoutLocation(layoutType As LayoutType) As LayoutPoint
        Dim result As New LayoutPoint(Location, layoutType)
        Return result
    End Function

    ''' <summary>
    ''' Visible property
    ''' </summary>
    Public Overridable Property Visible As Boolean
        Get
            Return _visible
        End Get
        Set(value As Boolean)
            If _visible = value Then
                Return
            End If

            _visible = value
            PropertyHasChanged("Visible")
        End Set
    End Property

    ''' <summary>
    ''' Group Borders Visibility
    ''' </summary>
    Public Overridable Property GroupBordersVisible As Boolean
        Get
            Return _groupBordersVisible
        End Get
        Set(value As Boolean)
            If _groupBordersVisible = value Then
                Return
            End If

            _groupBordersVisible = value
            PropertyHasChanged("GroupBordersVisible")
        End Set
    End Property

    Public Function AppearanceItemCaption() As AppearanceObject
        If _appearanceItemCaption Is Nothing Then
            ' Returns EmptyAppearance rather than Nothing when no appearance was read.
            Return AppearanceObject.EmptyAppearance
        Else
            Return _appearanceItemCaption
        End If
    End Function

    ''' <summary>
    ''' Max Size
    ''' </summary>
    Public Overridable ReadOnly Property MaxSize As Size
        Get
            Return _maxSize
        End Get
    End Property

    '''
    '''The Min. Size  of the LayoutControlItem
    '''
    Public Overridable ReadOnly Property MinSize As Size
        Get
            Return _minSize
        End Get
    End Property

    Protected Overridable ReadOnly Property DefaultSpaces As Padding
        Get
            ' Without an owner the spacing is 0 on every side.
            If Owner Is Nothing Then Return New Padding(0)
            Return Owner.MyDefaultValues.LayoutItemSpacing
        End Get
    End Property

    ''' <summary>
    ''' The DefaultPaddings
    ''' </summary>
    Protected Overridable ReadOnly Property DefaultPaddings As Padding
        Get
            ' Without an owner the padding is 5 on every side, so Width and Height are 10.
            If Owner Is Nothing Then Return New Padding(5)
            Return Owner.MyDefaultValues.LayoutItemPadding
        End Get
    End Property
#End Region

#Region "Properties"
    ''' <summary>
    ''' The Text for Building the Customization Form if not set and UseCustomizationFormText Property is true
    '''  the Text will be taken as CustomisationFormText
    ''' </summary>
    Public Property CustomizationFormText As String
        Get
            Return _customizationFormText
        End Get
        Set(value As String)
            value = Nz(value, String.Empty)
            If Not _customizationFormText.Equals(value) Then
                _customizationFormText = value
                PropertyHasChanged("CustomizationFormText")
            End If
        End Set
    End Property

    '''
    ''' the Text of the Groupbox
    ''' 
    Public Property Text As String
        Get
            Return _text
        End Get
        Set(value As String)
            value = Nz(value, String.Empty)
            If Not _text.Equals(value) Then
                _text = value
                PropertyHasChanged("Text")
            End If
        End Set
    End Property

    Public Overridable Property IsTextVisible As Boolean
        Get
            Return _isTextVisible
        End Get
        Set(value As Boolean)
            If _isTextVisible = value Then
                Return
            End If

            _isTextVisible = value
            PropertyHasChanged("IsTextVisible")
        End Set
    End Property

    ''' <summary>
    ''' the relative TextLocation of the BaseItem
    ''' </summary>
    Public Overridable Property TextLocation As Locations
        Get
            Return _textLocation
        End Get
        Set(value As Locations)
            If _textLocation = value Then
                Return
            End If
            _textLocation = value
            PropertyHasChanged("TextLocation")
        End Set
    End Property

    Public Property TextToControlDistance As Int32
        Get
            Return _textToControlDistance
        End Get
        Set(value As Int32)
            If _textToControlDistance = value Then
                Return
            End If
            _textToControlDistance = value
            PropertyHasChanged("TextToControlDistance")
        End Set
    End Property

    Public Property ImageToTextDistance As Int32
        Get
            Return _imageToTextDistance
        End Get
        Set(value As Int32)
            If _imageToTextDistance = value Then
                Return
            End If
            _imageToTextDistance = value
            PropertyHasChanged("ImageToTextDistance")
        End Set
    End Property

#End Region

#Region "Interfaces"

    ''' <summary>
    ''' Apply the properties from the given Xtra property info (a serialized property info)
    ''' </summary>
    ''' <param name="Info">xtra property info</param>
    Public Overridable Sub ApplyXtraPropertyInfo(Info As XtraPropertyInfo)
        ' Fields are written directly and bypass the setters, so no PropertyHasChanged is raised
        ' while loading. A missing key yields the default of its type, so strings not passed
        ' through Nz can be Nothing here, unlike values set through the properties.
        _name = Nz(LayoutEngineExtension.GetValueByKey(Of String)(Info, "Name"), String.Empty)
        _parentName = LayoutEngineExtension.GetValueByKey(Of String)(Info, "ParentName")
        _customizationFormText = LayoutEngineExtension.GetValueByKey(Of String)(Info, "CustomizationFormText")
        _text = Nz(LayoutEngineExtension.GetValueByKey(Of String)(Info, "Text"), String.Empty)
        _size = LayoutEngineExtension.GetValueByKey(Of Size)(Info, "Size")
        _minSize = LayoutEngineExtension.GetValueByKey(Of Size)(Info, "MinSize")
        _maxSize = LayoutEngineExtension.GetValueByKey(Of Size)(Info, "MaxSize")
        _location = LayoutEngineExtension.GetValueByKey(Of Point)(Info, "Location")

        ' Visible only when the saved Visibility equals "Always", ignoring case. Any other value
        ' hides the item.
        _visible = String.Equals(LayoutEngineExtension.GetValueByKey(Of String)(Info, "Visibility"), "Always", StringComparison.OrdinalIgnoreCase)
        _isTextVisible = LayoutEngineExtension.GetValueByKey(Of Boolean)(Info, "TextVisible")
        _textToControlDistance = LayoutEngineExtension.GetValueByKey(Of Integer)(Info, "TextToControlDistance")
        ' Parsed from the enum name. A missing key gives the default Locations value.
        _textLocation = LayoutEngineExtension.GetValueByKey(Of Locations)(Info, "TextLocation")
        _textSize = LayoutEngineExtension.GetValueByKey(Of Size)(Info, "TextSize")
        ' Deserialized into a new AppearanceObject, which DisposeItem later releases.
        _appearanceItemCaption = LayoutEngineExtension.GetValueByKey(Of AppearanceObject)(Info, "AppearanceItemCaption")
    End Sub

    ''' <summary>
    ''' Allow the visitor to accept the Basecontrol
    ''' </summary>
    Public Overridable Sub Accept(visitor As BaseVisitor)
        ' The base implementation only writes the visit to the console. Subclasses override it to
        ' render.
        Console.WriteLine("{2} visits item :{0} ({1})", Name, TypeName, visitor.GetType.ToString)
    End Sub

#End Region

End Class
End Namespace
