Namespace Extensions
''' <summary>
''' Plain property holder for a line shape's coordinates and border settings. Setting a property
''' draws nothing. Visible starts as False and BorderWidth as 0 until they are set.
''' </summary>
Public Class Line
  ''' <summary>
  ''' Each field backs one property below and is stored without checks, so a getter returns exactly
  ''' what was last assigned.
  ''' </summary>
  Private objBorderStyle As Gizmox.WebGUI.Forms.BorderStyle
  ''' <summary>
  ''' Until set, this holds the default Color structure, which is Color.Empty rather than a visible
  ''' color.
  ''' </summary>
  Private objBorderColor As System.Drawing.Color
  Private intBorderWidth As Integer
  ''' <summary>
  ''' Name and Tag stay Nothing until assigned, not an empty string.
  ''' </summary>
  Private strName As String
  Private strTag As String
  Private boolVisible As Boolean
  ''' <summary>
  ''' All four coordinates start at 0, so an untouched line has both endpoints at the origin.
  ''' </summary>
  Private flX1 As Single
  Private flY1 As Single
  Private flX2 As Single
  Private flY2 As Single
  Public Property BorderStyle() As Gizmox.WebGUI.Forms.BorderStyle
    Get
      Return objBorderStyle
    End Get
    Set(ByVal value As Gizmox.WebGUI.Forms.BorderStyle)
      objBorderStyle = value
    End Set
  End Property
  Public Property BorderColor() As System.Drawing.Color
    Get
      Return objBorderColor
    End Get
    Set(ByVal value As System.Drawing.Color)
      objBorderColor = value
    End Set
  End Property
  Public Property BorderWidth() As Integer
    Get
      Return intBorderWidth
    End Get
    Set(ByVal value As Integer)
      intBorderWidth = value
    End Set
  End Property
  Public Property Name() As String
    Get
      Return strName
    End Get
    Set(ByVal value As String)
      strName = value
    End Set
  End Property
  Public Property Tag() As String
    Get
      Return strTag
    End Get
    Set(ByVal value As String)
      strTag = value
    End Set
  End Property
  Public Property Visible() As Boolean
    Get
      Return boolVisible
    End Get
    Set(ByVal value As Boolean)
      boolVisible = value
    End Set
  End Property
  ''' <summary>
  ''' The endpoints are independent: setting X1 leaves X2 unchanged, so moving a whole line means
  ''' setting all four coordinates.
  ''' </summary>
  Public Property X1() As Single
    Get
      Return flX1
    End Get
    Set(ByVal value As Single)
      flX1 = value
    End Set
  End Property
  Public Property X2() As Single
    Get
      Return flX2
    End Get
    Set(ByVal value As Single)
      flX2 = value
    End Set
  End Property
  Public Property Y1() As Single
    Get
      Return flY1
    End Get
    Set(ByVal value As Single)
      flY1 = value
    End Set
  End Property
  Public Property Y2() As Single
    Get
      Return flY2
    End Get
    Set(ByVal value As Single)
      flY2 = value
    End Set
  End Property
End Class
End Namespace
