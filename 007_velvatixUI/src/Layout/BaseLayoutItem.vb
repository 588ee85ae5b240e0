' Holds the state that layout items share: name, caption text and where it sits, location and
' size, size limits, visibility, and a caption image and appearance. Setters such as Name, Text
' and Visible store the new value and call the PropertyHasChanged hook only when the value really
' changes. ApplyXtraPropertyInfo fills the same fields in one pass from saved designer data and
' skips that hook. Parent and Owner come from the constructor, and Owner supplies default spacing,
' padding and the prefix for control ids. Accept walks the item through a visitor's StartVisit,
' Visit and EndVisit calls.
Imports System.Runtime.CompilerServices
Imports System.Web.UI
Imports velvatix.Helper
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Serializing.Helpers
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms.Internal

Namespace Layout
    ''' <summary>
    ''' Represents basic layout items.
    ''' </summary>
    Partial Public Class BaseLayoutItem

        ''' <summary>
        ''' The parent is fixed here because Parent has no setter. Owner is copied from the parent,
        ''' so an item built with Nothing, as LayoutControlItem does, has no Owner until one is
        ''' assigned.
        ''' </summary>
        Public Sub New(pParent As LayoutItemContainer)
            _parent = pParent
            If Not pParent Is Nothing Then Owner = pParent.Owner
        End Sub
        ''' <summary>
        ''' Real disposing of item
        ''' </summary>
        Public Overridable Sub DisposeItem()
            ' The reference is cleared after disposal, so AppearanceItemCaption falls back to
            ' EmptyAppearance from then on. Overrides call this base method first.
            If Not _appearanceItemCaption Is Nothing Then
                _appearanceItemCaption.Dispose()
                _appearanceItemCaption = Nothing
            End If
        End Sub

        Public Property BindingName As String = String.Empty

        Private _name As String = String.Empty
        ''' <summary>
        ''' Represent name of layout Item
        ''' </summary>
        Public Property Name As String
            Set(value As String)
                ' The value goes through Nz with String.Empty as the fallback before the
                ' comparison. Assigning the same name twice raises only one "Name" notification.
                value = Nz(value, String.Empty)
                If Not _name.Equals(value) Then
                    _name = value
                    PropertyHasChanged("Name")
                End If
            End Set
            Get
                Return _name
            End Get
        End Property
        ''' <summary>
        ''' Only for visitors
        ''' </summary>
        Public Overridable ReadOnly Property TypeName As String
            Get
                ' Accept writes this into its console trace. Each subclass overrides it with its
                ' own type name.
                Return "BaseLayoutItem"
            End Get
        End Property

        Public ReadOnly Property IsGroup As Boolean
            Get
                ' This is also True for any class derived from GroupLayoutItem.
                Return TypeOf Me Is GroupLayoutItem
            End Get
        End Property
        ''' <summary>
        ''' This us how controls in groups should be named.
        ''' </summary>
        ''' <returns>Control name in Owner group</returns>
        Public Function GetControlId() As String
            ' Joins the owner control's Name and this item's Name with an underscore. An owner
            ' named "layout1" and an item named "Root" give "layout1_Root". Owner must be set,
            ' because its Name is read.
            Return String.Format("{0}_{1}", CType(Owner, Gizmox.WebGUI.Forms.Control).Name, Name)
        End Function

        ''' <summary>
        ''' This is an empty hook that the change-checking setters call with the property name. An
        ''' override is the place to react to edits, but Size, Owner and ApplyXtraPropertyInfo never
        ''' call it.
        ''' </summary>
        Protected Overridable Sub PropertyHasChanged(PropertyName As String)

        End Sub
        ''' <summary>
        ''' This is a plain field with no change notification. The constructor copies it from the
        ''' parent.
        ''' </summary>
        Private _owner As LayoutControl
        ''' <summary>
        ''' Repesent reference to layout control. It is zero base object, it do not have any owner.
        ''' </summary>
        Public Property Owner As LayoutControl
            Get
                Return _owner
            End Get
            Set(value As LayoutControl)
                _owner = value
            End Set
        End Property
        ''' <summary>
        ''' Define parent of item
        ''' </summary>
        Protected _parentName As String = String.Empty


        ''' <summary>
        ''' Follows the same pattern as Name: the value goes through Nz, and "ParentName" is raised
        ''' only on a real change.
        ''' </summary>
        Public Property ParentName As String
            Set(value As String)
                value = Nz(value, String.Empty)
                If Not _parentName.Equals(value) Then
                    _parentName = value
                    PropertyHasChanged("ParentName")
                End If
            End Set
            Get
                Return _parentName
            End Get
        End Property

        ''' <summary>
        ''' Represents reference to container
        ''' </summary>
        Private _parent As LayoutItemContainer = Nothing

        Public ReadOnly Property Parent() As LayoutItemContainer
            Get
                Return _parent
            End Get
        End Property

        ''' <summary>
        ''' Represents ViewInfo
        ''' </summary>
        Protected _viewInfo As BaseViewInfo
        ''' <summary>
        ''' The base class returns the field as it stands, which stays Nothing until a subclass such
        ''' as LayoutControlItem creates it.
        ''' </summary>
        Public Overridable ReadOnly Property ViewInfo() As BaseLayoutItemViewInfo
            Get
                Return _viewInfo
            End Get
        End Property

        ''' <summary>
        ''' Item location. Get/Set 
        ''' </summary>
        Private _location As Point

        Public Overridable Property Location() As Point
            Get
                Return _location
            End Get
            Set(value As Point)
                ' The comparison goes through the overridable Location getter. Assigning the
                ' current point returns early, so no "Location" notification is raised.
                If Location.Equals(value) Then Return
                _location = value
                PropertyHasChanged("Location")
            End Set
        End Property

        Private _size As Size
        Public Overridable Property Size() As System.Drawing.Size
            Set(value As Drawing.Size)
                ' Returns early on an equal size. No change notification is raised for size
                ' changes.
                If _size = value Then Return
                _size = value
            End Set
            Get
                Return _size
            End Get
        End Property

        ''' <summary>
        ''' Built fresh from Location and Size on each read. Location (10,20) with Size (100,30)
        ''' spans x from 10 to 110 and y from 20 to 50.
        ''' </summary>
        Public ReadOnly Property Bounds() As Rectangle
            Get
                Return New Rectangle(Location, Size)
            End Get
        End Property

        Public Property X() As Integer
            Get
                Return Location.X
            End Get
            Set(value As Integer)
                ' Builds a new point that keeps the current Y, so the change goes through the
                ' Location setter and its notification. With Location (10,20), setting X to 15
                ' gives (15,20).
                Location = New Point(value, Y)
            End Set
        End Property

        Public Property Y() As Integer
            Get
                Return Location.Y
            End Get
            Set(value As Integer)
                Location = New Point(X, value)
            End Set
        End Property

        Public ReadOnly Property Height() As Integer
            Get
                Return Size.Height
            End Get
        End Property

        Public ReadOnly Property Width() As Integer
            Get
                Return _size.Width
            End Get
        End Property

        Friend Function GetLayoutBounds(layoutType As LayoutType) As LayoutRectangle
            ' Rectangle is a structure, so the LayoutRectangle gets a copy of the current bounds
            ' and does not follow later moves.
            Return New LayoutRectangle(Bounds, layoutType)
        End Function

        Friend Function GetLayoutLocation(layoutType As LayoutType) As LayoutPoint
            Return New LayoutPoint(Location, layoutType)
        End Function

        ''' <summary>
        ''' Items start visible. ApplyXtraPropertyInfo overwrites this from the saved "Visibility"
        ''' value.
        ''' </summary>
        Private _visible As Boolean = True
        ''' <summary>
        ''' Does item visible
        ''' </summary>
        Public Overridable Property Visible() As Boolean
            Set(value As Boolean)
                If Not _visible = value Then
                    _visible = value
                    PropertyHasChanged("Visible")
                End If
            End Set
            Get
                Return _visible
            End Get
        End Property

        ''' <summary>
        ''' Borders start hidden. GroupLayoutItem overrides the getter so that the root group always
        ''' reports False.
        ''' </summary>
        Protected _groupBordersVisible As Boolean = False

        Public Overridable Property GroupBordersVisible() As Boolean
            Set(value As Boolean)
                If Not _groupBordersVisible = value Then
                    _groupBordersVisible = value
                    PropertyHasChanged("GroupBordersVisible")
                End If
            End Set
            Get
                Return _groupBordersVisible
            End Get
        End Property

        Protected _appearanceItemCaption As AppearanceObject
        ''' <summary>
        ''' Never returns Nothing. With no appearance of its own the item returns the shared
        ''' EmptyAppearance, which DisposeItem leaves alone because it only disposes the field.
        ''' </summary>
        Public Function AppearanceItemCaption() As AppearanceObject
            If Not _appearanceItemCaption Is Nothing Then
                Return _appearanceItemCaption
            End If
            Return AppearanceObject.EmptyAppearance
        End Function

        ''' <summary>
        ''' These are set only by ApplyXtraPropertyInfo. In the view-info and group size
        ''' calculations a zero dimension means that dimension has no limit.
        ''' </summary>
        Private _maxSize As Size
        Private _minSize As Size

        Public Overridable ReadOnly Property MaxSize() As Size
            Get
                Return _maxSize
            End Get
        End Property

        Public Overridable ReadOnly Property MinSize() As Size
            Get
                Return _minSize
            End Get
        End Property

        Protected Overridable ReadOnly Property DefaultSpaces() As Padding
            Get
                ' An item without an owner gets no spacing at all.
                If Owner Is Nothing Then Return New Padding(0)
                Return Owner.MyDefaultValues.LayoutItemSpacing
            End Get
        End Property

        Protected Overridable ReadOnly Property DefaultPaddings() As Padding
            Get
                ' Without an owner the padding falls back to 5 on every side, which differs from
                ' the zero spacing above.
                If Owner Is Nothing Then Return New Padding(5)
                Return Owner.MyDefaultValues.LayoutItemPadding
            End Get
        End Property

        ''' <summary>
        ''' Gets or sets the text displayed within the customization form when the current item's icon is clicked.
        ''' </summary>
        Private _customizationFormText As String = String.Empty

        ''' <summary>
        ''' Follows the same Nz-and-compare pattern as Text, raising "CustomizationFormText" only on
        ''' a real change.
        ''' </summary>
        Public Property CustomizationFormText() As String
            Set(value As String)
                value = Nz(value, String.Empty)
                If Not _customizationFormText.Equals(value) Then
                    _customizationFormText = value
                    PropertyHasChanged("CustomizationFormText")
                End If
            End Set
            Get
                Return _customizationFormText
            End Get
        End Property
        ''' <summary>
        ''' Represent Item text
        ''' </summary>
        Private _text As String = String.Empty
        Public Property Text() As String
            Set(value As String)
                value = Nz(value, String.Empty)
                If Not _text.Equals(value) Then
                    _text = value
                    PropertyHasChanged("Text")
                End If
            End Set
            Get
                Return _text
            End Get
        End Property

        Private _isTextVisible As Boolean
        ''' <summary>
        ''' Defaults to False. BaseLayoutItemViewInfo.CalculateRegions reserves no caption area
        ''' while this is False.
        ''' </summary>
        Public Overridable Property IsTextVisible() As Boolean
            Set(value As Boolean)
                If Not _isTextVisible = value Then
                    _isTextVisible = value
                    PropertyHasChanged("IsTextVisible")
                End If
            End Set
            Get
                Return _isTextVisible
            End Get
        End Property

        Private _textLocation As Locations
        ''' <summary>
        ''' Chooses the side of the item where CalculateRegions places the caption strip.
        ''' </summary>
        Public Overridable Property TextLocation() As Locations
            Set(value As Locations)
                If Not _textLocation = value Then
                    _textLocation = value
                    PropertyHasChanged("TextLocation")
                End If
            End Set
            Get
                Return _textLocation
            End Get
        End Property

        Protected _textSize As Size = Size.Empty

        ''' <summary>
        ''' The gap in pixels between the caption and the control area. The view info adds it along
        ''' the axis the caption sits on.
        ''' </summary>
        Private _textToControlDistance As Integer

        Public Property TextToControlDistance() As Integer
            Set(value As Integer)
                If Not _textToControlDistance = value Then
                    _textToControlDistance = value
                    PropertyHasChanged("TextToControlDistance")
                End If
            End Set
            Get
                Return _textToControlDistance
            End Get
        End Property

        Protected _imageToTextDistance As Integer
        Public Property ImageToTextDistance() As Integer
            Set(value As Integer)
                If Not _imageToTextDistance = value Then
                    _imageToTextDistance = value
                    PropertyHasChanged("ImageToTextDistance")
                End If
            End Set
            Get
                Return _imageToTextDistance
            End Get
        End Property

        Protected _captionImage As Drawing.Image = Nothing

        ''' <summary>
        ''' Gives the horizontal room the caption image takes, including the gap after it. A
        ''' 16-pixel-wide image with an ImageToTextDistance of 4 gives 20. With no image the result
        ''' is 0, whatever the distance.
        ''' </summary>
        Public Function GetCaptionImageWithOffset() As Integer
            If _captionImage Is Nothing Then Return 0
            Return _captionImage.Size.Width + _imageToTextDistance
        End Function

        ''' <summary>
        ''' Returns a resource handle from DynamicImage for the stored image, or Nothing when there
        ''' is none. GroupLayoutItem.RenderAsGroupBox checks this.
        ''' </summary>
        Public Overridable ReadOnly Property CaptionImage() As ResourceHandle
            Get
                If _captionImage Is Nothing Then Return Nothing
                Return DynamicImage.GetResourceHandlerOf(_captionImage)
            End Get
        End Property

        ''' <summary>
        ''' Loads saved designer values straight into the backing fields, so none of the setters'
        ''' change notifications run; only Name and Text are passed through Nz here.
        ''' </summary>
        Public Overridable Sub ApplyXtraPropertyInfo(Info As XtraPropertyInfo)
            _name = Nz(Info.GetValueByKey(Of String)("Name"), String.Empty)
            _parentName = Info.GetValueByKey(Of String)("ParentName")

            _customizationFormText = Info.GetValueByKey(Of String)("CustomizationFormText")
            _text = Nz(Info.GetValueByKey(Of String)("Text"), String.Empty)

            Me._size = Info.GetValueByKey(Of System.Drawing.Size)("Size")

            Me._minSize = Info.GetValueByKey(Of System.Drawing.Size)("MinSize")

            Me._maxSize = Info.GetValueByKey(Of System.Drawing.Size)("MaxSize")

            Me._location = Info.GetValueByKey(Of System.Drawing.Point)("Location")

            ' Only the text "Always", in any letter case, makes the item visible. Any other value,
            ' including Nothing, hides it.
            Me._visible = String.Equals(Info.GetValueByKey(Of String)("Visibility"), "Always", StringComparison.OrdinalIgnoreCase)

            Me._isTextVisible = Info.GetValueByKey(Of Boolean)("TextVisible")

            Me._textToControlDistance = Info.GetValueByKey(Of Int32)("TextToControlDistance")

            Me._textLocation = Info.GetValueByKey(Of Locations)("TextLocation")

            Me._textSize = Info.GetValueByKey(Of Drawing.Size)("TextSize")

            Me._imageToTextDistance = Info.GetValueByKey(Of Integer)("ImageToTextDistance")

            Me._captionImage = Info.GetValueByKey(Of Drawing.Image)("Image")

            ' An appearance loaded here belongs to the item from now on and is disposed by
            ' DisposeItem.
            Me._appearanceItemCaption = Info.GetValueByKey(Of AppearanceObject)("AppearanceItemCaption")
        End Sub

        Public Overridable Sub Accept(visitor As BaseVisitor)
            ' Writes a console trace line for every visit. Placeholder {2} is the visitor type, so
            ' it prints first.
            Console.WriteLine("{2} visits item :{0} ({1})", Name, TypeName, visitor.GetType.ToString)
            ' Visit runs only when StartVisit agrees, but EndVisit is always called, so a
            ' visitor's start and end calls stay paired.
            If visitor.StartVisit(Me) Then
                visitor.Visit(Me)
            End If
            visitor.EndVisit(Me)
        End Sub
    End Class
End Namespace
