Imports System.Runtime.CompilerServices

Namespace Extensions
''' <summary>
''' Extension methods named after the old form and graphics calls. Methods with empty bodies return
''' without touching the control. Getters whose setter stores nothing always return the same fixed
''' value, whatever was set before.
''' </summary>
Public Module FormExtension

  ''' <summary>
  ''' Draws a circle, ellipse, or an arc on an object. 
  ''' </summary>
  ''' <param name="boolStep">Optional. An object specifying that (x, y) represents an offset from the last point referenced rather than a screen coordinate.</param>
  ''' <param name="intX">Required. Single. The horizontal coordinate for the center point of the circle, ellipse, or arc. The default is the location of the current coordinate.</param>
  ''' <param name="intY">Required. Single. The vertical coordinate for the center point of the circle, ellipse, or arc. The default is the location of the current coordinate.</param>
  ''' <param name="intRadius">Required. Single. The radius of the circle, ellipse, or arc. Must be greater than 0.</param>
  ''' <param name="colColor">Optional. Color. An Integer or constant value for the circle's, ellipse's, or arc's color. The default is the ForeColor property setting. </param>
  ''' <param name="intStart">Optional. The start angle of an arc Single, or the location angle of a point Integer, in radians. Valid values range from –2π to 2π. The default is 0 for the start angle of an arc, and 0 for the location angle for a point.</param>
  ''' <param name="intEnd">Optional. Single. The end angle of an arc or location angle for a point, in radians. Valid values range from –2π to 2π. The default is 2π (a complete circle) for the end angle of an arc, and 0 for the location angle for a point.</param>
  ''' <param name="intAspect">Optional. Single. The aspect ratio of the circle, ellipse, or arc. The default is a 1.0-to-1.0 aspect ratio (a perfect circle).</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub Circle(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                    ByVal boolStep As Boolean, _
                    ByVal intX As Int32, _
                    ByVal intY As Int32, _
                    ByVal intRadius As Int32, _
                    ByVal colColor As Color, _
                    ByVal intStart As Int32, _
                    ByVal intEnd As Int32, _
                    ByVal intAspect As Int32)

  End Sub

  ''' <summary>
  ''' Clears Form, PictureBox, or Printer at runtime. This method can be used only on an object that has a DeviceContext. 
  ''' </summary>
  ''' <remarks>
  ''' The Cls method clears graphics and text generated during runtime using such statements as Line and Print, or such methods as Line and Print.
  ''' If you use the Cls method without a preceding object name, it clears the current form.
  ''' 
  ''' Use a  Cls method instruction to clear a form, PictureBox, or Printer. This method can be used only on an object that has a DeviceContext.
  ''' A DeviceContext is a Microsoft Windows drawing space; destroying it releases the resources used for generating graphics. Because of limitations 
  ''' in other Windows operating environments, a Form object's DeviceContext is available only when the BorderStyle property setting is 0 (None); 
  ''' for a visible form, a Cls instruction with the BorderStyle property set to 1 (Fixed Single), 2 (Sizable), or 3 (Fixed Dialog) generates an error. 
  ''' Thus, you should use this method only when BorderStyle is set to 0 in the Properties window or sometime after the form's Load event. 
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub Cls(ByVal objControl As Gizmox.WebGUI.Forms.Control)

  End Sub
  ''' <summary>
  ''' Draws lines from one point to another. 
  ''' </summary>
  ''' <param name="boolStep1">Optional. Keyword. Specifies that the starting point coordinates are offset from the current graphics position given by CurrentX and CurrentY.</param>
  ''' <param name="intX1">Required if Step1 is used. Single. X-coordinate of the starting point for the line or rectangle.</param>
  ''' <param name="intY1">Required if Step1 is used. Single. Y-coordinate of the starting point for the line or rectangle.</param>
  ''' <param name="boolStep2">Optional. Keyword. Specifies that the ending point coordinates are offset from the starting point coordinates.</param>
  ''' <param name="intX2">Required. Single. X-coordinate of the ending point for the line or rectangle.</param>
  ''' <param name="intY2">Required. Single. Y-coordinate of the ending point for the line or rectangle.</param>
  ''' <param name="objColor">Optional. Long. The RGB color of the line or rectangle border. Use the RGB or QBColor functions for color specifications. </param>
  ''' <param name="enuLineStyle">Optional. If omitted, a line is drawn. If Box is specified, a rectangle is drawn using the specifiedcoordinates as opposite corners. If Box is specified followed by the letter F, the rectangle is filled with a single color.</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub Line(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal boolStep1 As Boolean, _
                  ByVal intX1 As Single, _
                  ByVal intY1 As Single, _
                  ByVal boolStep2 As Boolean, _
                  ByVal intX2 As Single, _
                  ByVal intY2 As Single, _
                  ByVal objColor As Color, _
                  ByVal enuLineStyle As LineBoxStyle)

  End Sub
  ''' <summary>
  ''' Draws lines from one point to another. 
  ''' </summary>
  ''' <param name="boolStep1">Optional. Keyword. Specifies that the starting point coordinates are offset from the current graphics position given by CurrentX and CurrentY.</param>
  ''' <param name="intX1">Required if Step1 is used. Single. X-coordinate of the starting point for the line or rectangle.</param>
  ''' <param name="intY1">Required if Step1 is used. Single. Y-coordinate of the starting point for the line or rectangle.</param>
  ''' <param name="boolStep2">Optional. Keyword. Specifies that the ending point coordinates are offset from the starting point coordinates.</param>
  ''' <param name="intX2">Required. Single. X-coordinate of the ending point for the line or rectangle.</param>
  ''' <param name="intY2">Required. Single. Y-coordinate of the ending point for the line or rectangle.</param>
  ''' <param name="objColor">Optional. Long. The RGB color of the line or rectangle border. Use the RGB or QBColor functions for color specifications. </param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub Line(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal boolStep1 As Boolean, _
                  ByVal intX1 As Single, _
                  ByVal intY1 As Single, _
                  ByVal boolStep2 As Boolean, _
                  ByVal intX2 As Single, _
                  ByVal intY2 As Single, _
                  ByVal objColor As Color)

  End Sub

  ''' <summary>
  ''' Draws lines from one point to another. 
  ''' </summary>
  ''' <param name="boolStep1">Optional. Keyword. Specifies that the starting point coordinates are offset from the current graphics position given by CurrentX and CurrentY.</param>
  ''' <param name="intX1">Required if Step1 is used. Single. X-coordinate of the starting point for the line or rectangle.</param>
  ''' <param name="intY1">Required if Step1 is used. Single. Y-coordinate of the starting point for the line or rectangle.</param>
  ''' <param name="boolStep2">Optional. Keyword. Specifies that the ending point coordinates are offset from the starting point coordinates.</param>
  ''' <param name="intX2">Required. Single. X-coordinate of the ending point for the line or rectangle.</param>
  ''' <param name="intY2">Required. Single. Y-coordinate of the ending point for the line or rectangle.</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub Line(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal boolStep1 As Boolean, _
                  ByVal intX1 As Single, _
                  ByVal intY1 As Single, _
                  ByVal boolStep2 As Boolean, _
                  ByVal intX2 As Single, _
                  ByVal intY2 As Single)

  End Sub

  ''' <summary>
  ''' Draws lines from one point to another.  
  ''' </summary>
  ''' <param name="boolStep2">Optional. Keyword. Specifies that the ending point coordinates are offset from the starting point coordinates.</param>
  ''' <param name="intX2">Required. Single. X-coordinate of the ending point for the line or rectangle.</param>
  ''' <param name="intY2">Required. Single. Y-coordinate of the ending point for the line or rectangle.</param>
  ''' <param name="objColor">Optional. Long. The RGB color of the line or rectangle border. Use the RGB or QBColor functions for color specifications.</param>
  ''' <param name="enuLineStyle">Optional. If omitted, a line is drawn. If Box is specified, a rectangle is drawn using the specifiedcoordinates as opposite corners. If Box is specified followed by the letter F, the rectangle is filled with a single color.</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub Line(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal boolStep2 As Boolean, _
                  ByVal intX2 As Single, _
                  ByVal intY2 As Single, _
                  ByVal objColor As Color, _
                  ByVal enuLineStyle As LineBoxStyle)

  End Sub
  ''' <summary>
  ''' Draws lines from one point to another.  
  ''' </summary>
  ''' <param name="boolStep2">Optional. Keyword. Specifies that the ending point coordinates are offset from the starting point coordinates.</param>
  ''' <param name="intX2">Required. Single. X-coordinate of the ending point for the line or rectangle.</param>
  ''' <param name="intY2">Required. Single. Y-coordinate of the ending point for the line or rectangle.</param>
  ''' <param name="objColor">Optional. Long. The RGB color of the line or rectangle border. Use the RGB or QBColor functions for color specifications.</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub Line(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal boolStep2 As Boolean, _
                  ByVal intX2 As Single, _
                  ByVal intY2 As Single, _
                  ByVal objColor As Color)

  End Sub
  ''' <summary>
  ''' Draws lines from one point to another.  
  ''' </summary>
  ''' <param name="boolStep2">Optional. Keyword. Specifies that the ending point coordinates are offset from the starting point coordinates.</param>
  ''' <param name="intX2">Required. Single. X-coordinate of the ending point for the line or rectangle.</param>
  ''' <param name="intY2">Required. Single. Y-coordinate of the ending point for the line or rectangle.</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub Line(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal boolStep2 As Boolean, _
                  ByVal intX2 As Single, _
                  ByVal intY2 As Single)

  End Sub
  ''' <summary>
  ''' Starts an OLE drag-and-drop operation. This is an asynchronous method. 
  ''' </summary>
  ''' <remarks>
  ''' When you call this method, it raises the DragStart event. If the DragStart event procedure is empty and no DragDrop event procedure exists, Visual Basic create
  ''' sa<b>System</b> source object, otherwise it create a custom source object. When the OLEDrag method is completed, the source object for the 
  ''' drag-and-drop operation is returned and the OLECompleteDrag event is raised on the source object. 
  ''' 
  ''' The data type returned by the OLECompleteDrag event procedure differs depending on how it was called.
  ''' If the source object for the drag-and-drop operation is an OLEDragSource object, and the DragStart event procedure stored a data type in the Data object,
  ''' then the same data type is returned in the OLECompleteDrag event procedure. If the source object is an OLEDragSource object and the DragStart event 
  ''' procedure did not store a data type in the Data object, then a data type of vbDropEffectNone is returned in the OLECompleteDrag event procedure.
  ''' If you call the OLEDrag method of a the Visual Basic (System) object during an OLECompleteDrag event procedure, vbNone is returned by the Effect 
  ''' parameter of the OLECompleteDrag event. If you call the OLEDrag method for a the Visual Basic (System) object from other places in your application, 
  ''' an error occurs because conflicting drag-and-drop events are raised. 
  ''' 
  ''' Use the OLEDrag method to manually start an OLE drag-and-drop operation. An OLE drag-and-drop operation occurs automatically when the DragMode 
  ''' property is set to Automatic. When the DragMode property is set to Manual, a drag-and-drop must be initiate with the OLEDrag method.
  ''' 
  ''' Call the OLEDrag method in response to a user action, for example, after a control detects that the user has clicked the mouse and begins to move the 
  ''' mouse. The OLEDrag method usually appears in a site's MouseMove event procedure, or in response to a MouseMove, MouseDown, KeyUp, or KeyDown event. 
  ''' For more information, see MouseDown, MouseUp, MouseMove Events. 
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub OLEDrag(ByVal objControl As Gizmox.WebGUI.Forms.Control)

  End Sub
  ''' <summary>
  ''' Draws the contents of a picture or icon into a Form, PictureBox, Image, or Printer. 
  ''' </summary>
  ''' <param name="objPicture">Required. Picture. The source object for the graphic file to be copied to another object.</param>
  ''' <param name="intX1">Required. Single. The horizontal coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intY1">Required. Single. The vertical coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intWidth1">Optional. Single. The width of the copied graphic within the destination object. If the value of width differs from the width of the source picture, the graphic file is stretched or compressed to fit the specified width. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the width specified. The default value is the full width of the source picture, as determined from the Width property.</param>
  ''' <param name="intHeight1">Optional. Single. The height of the copied graphic within the destination object. If the value of height differs from the height of the source picture, the graphic file is stretched or compressed to fit the specified height. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the height specified. The default value is the full height of the source picture, as determined from the Height property.</param>
  ''' <param name="intX2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <param name="intY2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <param name="intWidth2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <param name="intHeight2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <param name="lngOpcode">Optional. The intended raster operation (ROP) to perform. For information about the operation performed, see the visual Basic 6.0 help file.</param>
  ''' <remarks>
  ''' The PaintPicture method stretches, compresses, or tiles graphic files. If you specify width and height, then the graphic is stretched or compressed to fit 
  ''' the measurements. If you do not specify width and height, the image is tiled from the source at design time. Use these three methods for controlling image
  ''' tiling: 
  ''' 
  ''' For tiling a small image across a large image, use the LoadPicture function with the PaintPicture or the LoadPicture function to paint the contents of a 
  ''' file into a PictureBox control. 
  ''' For tiling a small image across a Form, specify the form’s width and height in the PaintPicture method or assign an image to the form’s Picture property. 
  ''' For example, the instruction Form1.Picture = Form1.Image1.Picture tiles the image in the Image1 control across Form1.  
  '''
  ''' To set the ROP, specify a constant or value for the Opcode argument. Use the Opcode setting to specify how colors in the destination object are combined with 
  ''' colors in the source object. 
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub PaintPicture(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal objPicture As Object, _
                  ByVal intX1 As Single, _
                  ByVal intY1 As Single, _
                  ByVal intWidth1 As Single, _
                  ByVal intHeight1 As Single, _
                  ByVal intX2 As Single, _
                  ByVal intY2 As Single, _
                  ByVal intWidth2 As Single, _
                  ByVal intHeight2 As Single, _
                  ByVal lngOpcode As Long)

  End Sub

  ''' <summary>
  ''' Draws the contents of a picture or icon into a Form, PictureBox, Image, or Printer. 
  ''' </summary>
  ''' <param name="objPicture">Required. Picture. The source object for the graphic file to be copied to another object.</param>
  ''' <param name="intX1">Required. Single. The horizontal coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intY1">Required. Single. The vertical coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intWidth1">Optional. Single. The width of the copied graphic within the destination object. If the value of width differs from the width of the source picture, the graphic file is stretched or compressed to fit the specified width. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the width specified. The default value is the full width of the source picture, as determined from the Width property.</param>
  ''' <param name="intHeight1">Optional. Single. The height of the copied graphic within the destination object. If the value of height differs from the height of the source picture, the graphic file is stretched or compressed to fit the specified height. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the height specified. The default value is the full height of the source picture, as determined from the Height property.</param>
  ''' <param name="intX2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <param name="intY2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <param name="intWidth2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <param name="intHeight2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <remarks>
  ''' The PaintPicture method stretches, compresses, or tiles graphic files. If you specify width and height, then the graphic is stretched or compressed to fit 
  ''' the measurements. If you do not specify width and height, the image is tiled from the source at design time. Use these three methods for controlling image
  ''' tiling: 
  ''' 
  ''' For tiling a small image across a large image, use the LoadPicture function with the PaintPicture or the LoadPicture function to paint the contents of a 
  ''' file into a PictureBox control. 
  ''' For tiling a small image across a Form, specify the form’s width and height in the PaintPicture method or assign an image to the form’s Picture property. 
  ''' For example, the instruction Form1.Picture = Form1.Image1.Picture tiles the image in the Image1 control across Form1.  
  '''
  ''' To set the ROP, specify a constant or value for the Opcode argument. Use the Opcode setting to specify how colors in the destination object are combined with 
  ''' colors in the source object. 
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub PaintPicture(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal objPicture As Object, _
                  ByVal intX1 As Single, _
                  ByVal intY1 As Single, _
                  ByVal intWidth1 As Single, _
                  ByVal intHeight1 As Single, _
                  ByVal intX2 As Single, _
                  ByVal intY2 As Single, _
                  ByVal intWidth2 As Single, _
                  ByVal intHeight2 As Single)

  End Sub
  ''' <summary>
  ''' Draws the contents of a picture or icon into a Form, PictureBox, Image, or Printer. 
  ''' </summary>
  ''' <param name="objPicture">Required. Picture. The source object for the graphic file to be copied to another object.</param>
  ''' <param name="intX1">Required. Single. The horizontal coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intY1">Required. Single. The vertical coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intWidth1">Optional. Single. The width of the copied graphic within the destination object. If the value of width differs from the width of the source picture, the graphic file is stretched or compressed to fit the specified width. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the width specified. The default value is the full width of the source picture, as determined from the Width property.</param>
  ''' <param name="intHeight1">Optional. Single. The height of the copied graphic within the destination object. If the value of height differs from the height of the source picture, the graphic file is stretched or compressed to fit the specified height. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the height specified. The default value is the full height of the source picture, as determined from the Height property.</param>
  ''' <param name="intX2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <param name="intY2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <param name="intWidth2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <remarks>
  ''' The PaintPicture method stretches, compresses, or tiles graphic files. If you specify width and height, then the graphic is stretched or compressed to fit 
  ''' the measurements. If you do not specify width and height, the image is tiled from the source at design time. Use these three methods for controlling image
  ''' tiling: 
  ''' 
  ''' For tiling a small image across a large image, use the LoadPicture function with the PaintPicture or the LoadPicture function to paint the contents of a 
  ''' file into a PictureBox control. 
  ''' For tiling a small image across a Form, specify the form’s width and height in the PaintPicture method or assign an image to the form’s Picture property. 
  ''' For example, the instruction Form1.Picture = Form1.Image1.Picture tiles the image in the Image1 control across Form1.  
  '''
  ''' To set the ROP, specify a constant or value for the Opcode argument. Use the Opcode setting to specify how colors in the destination object are combined with 
  ''' colors in the source object. 
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub PaintPicture(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal objPicture As Object, _
                  ByVal intX1 As Single, _
                  ByVal intY1 As Single, _
                  ByVal intWidth1 As Single, _
                  ByVal intHeight1 As Single, _
                  ByVal intX2 As Single, _
                  ByVal intY2 As Single, _
                  ByVal intWidth2 As Single)

  End Sub
  ''' <summary>
  ''' Draws the contents of a picture or icon into a Form, PictureBox, Image, or Printer. 
  ''' </summary>
  ''' <param name="objPicture">Required. Picture. The source object for the graphic file to be copied to another object.</param>
  ''' <param name="intX1">Required. Single. The horizontal coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intY1">Required. Single. The vertical coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intWidth1">Optional. Single. The width of the copied graphic within the destination object. If the value of width differs from the width of the source picture, the graphic file is stretched or compressed to fit the specified width. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the width specified. The default value is the full width of the source picture, as determined from the Width property.</param>
  ''' <param name="intHeight1">Optional. Single. The height of the copied graphic within the destination object. If the value of height differs from the height of the source picture, the graphic file is stretched or compressed to fit the specified height. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the height specified. The default value is the full height of the source picture, as determined from the Height property.</param>
  ''' <param name="intX2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <param name="intY2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <remarks>
  ''' The PaintPicture method stretches, compresses, or tiles graphic files. If you specify width and height, then the graphic is stretched or compressed to fit 
  ''' the measurements. If you do not specify width and height, the image is tiled from the source at design time. Use these three methods for controlling image
  ''' tiling: 
  ''' 
  ''' For tiling a small image across a large image, use the LoadPicture function with the PaintPicture or the LoadPicture function to paint the contents of a 
  ''' file into a PictureBox control. 
  ''' For tiling a small image across a Form, specify the form’s width and height in the PaintPicture method or assign an image to the form’s Picture property. 
  ''' For example, the instruction Form1.Picture = Form1.Image1.Picture tiles the image in the Image1 control across Form1.  
  '''
  ''' To set the ROP, specify a constant or value for the Opcode argument. Use the Opcode setting to specify how colors in the destination object are combined with 
  ''' colors in the source object. 
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub PaintPicture(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal objPicture As Object, _
                  ByVal intX1 As Single, _
                  ByVal intY1 As Single, _
                  ByVal intWidth1 As Single, _
                  ByVal intHeight1 As Single, _
                  ByVal intX2 As Single, _
                  ByVal intY2 As Single)

  End Sub
  ''' <summary>
  ''' Draws the contents of a picture or icon into a Form, PictureBox, Image, or Printer. 
  ''' </summary>
  ''' <param name="objPicture">Required. Picture. The source object for the graphic file to be copied to another object.</param>
  ''' <param name="intX1">Required. Single. The horizontal coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intY1">Required. Single. The vertical coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intWidth1">Optional. Single. The width of the copied graphic within the destination object. If the value of width differs from the width of the source picture, the graphic file is stretched or compressed to fit the specified width. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the width specified. The default value is the full width of the source picture, as determined from the Width property.</param>
  ''' <param name="intHeight1">Optional. Single. The height of the copied graphic within the destination object. If the value of height differs from the height of the source picture, the graphic file is stretched or compressed to fit the specified height. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the height specified. The default value is the full height of the source picture, as determined from the Height property.</param>
  ''' <param name="intX2">Optional. If the source object supports a DeviceContext, x2, y2, width2, and height2 define the clipping boundaries for the source object. By default, these values are the clipping region defined for the source object. For other source objects (for example, a non-indexed Image object), these values define a clip rectangle that is determined from the extents of the source bitmap.</param>
  ''' <remarks>
  ''' The PaintPicture method stretches, compresses, or tiles graphic files. If you specify width and height, then the graphic is stretched or compressed to fit 
  ''' the measurements. If you do not specify width and height, the image is tiled from the source at design time. Use these three methods for controlling image
  ''' tiling: 
  ''' 
  ''' For tiling a small image across a large image, use the LoadPicture function with the PaintPicture or the LoadPicture function to paint the contents of a 
  ''' file into a PictureBox control. 
  ''' For tiling a small image across a Form, specify the form’s width and height in the PaintPicture method or assign an image to the form’s Picture property. 
  ''' For example, the instruction Form1.Picture = Form1.Image1.Picture tiles the image in the Image1 control across Form1.  
  '''
  ''' To set the ROP, specify a constant or value for the Opcode argument. Use the Opcode setting to specify how colors in the destination object are combined with 
  ''' colors in the source object. 
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub PaintPicture(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal objPicture As Object, _
                  ByVal intX1 As Single, _
                  ByVal intY1 As Single, _
                  ByVal intWidth1 As Single, _
                  ByVal intHeight1 As Single, _
                  ByVal intX2 As Single)

  End Sub
  ''' <summary>
  ''' Draws the contents of a picture or icon into a Form, PictureBox, Image, or Printer. 
  ''' </summary>
  ''' <param name="objPicture">Required. Picture. The source object for the graphic file to be copied to another object.</param>
  ''' <param name="intX1">Required. Single. The horizontal coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intY1">Required. Single. The vertical coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intWidth1">Optional. Single. The width of the copied graphic within the destination object. If the value of width differs from the width of the source picture, the graphic file is stretched or compressed to fit the specified width. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the width specified. The default value is the full width of the source picture, as determined from the Width property.</param>
  ''' <param name="intHeight1">Optional. Single. The height of the copied graphic within the destination object. If the value of height differs from the height of the source picture, the graphic file is stretched or compressed to fit the specified height. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the height specified. The default value is the full height of the source picture, as determined from the Height property.</param>
  ''' <remarks>
  ''' The PaintPicture method stretches, compresses, or tiles graphic files. If you specify width and height, then the graphic is stretched or compressed to fit 
  ''' the measurements. If you do not specify width and height, the image is tiled from the source at design time. Use these three methods for controlling image
  ''' tiling: 
  ''' 
  ''' For tiling a small image across a large image, use the LoadPicture function with the PaintPicture or the LoadPicture function to paint the contents of a 
  ''' file into a PictureBox control. 
  ''' For tiling a small image across a Form, specify the form’s width and height in the PaintPicture method or assign an image to the form’s Picture property. 
  ''' For example, the instruction Form1.Picture = Form1.Image1.Picture tiles the image in the Image1 control across Form1.  
  '''
  ''' To set the ROP, specify a constant or value for the Opcode argument. Use the Opcode setting to specify how colors in the destination object are combined with 
  ''' colors in the source object. 
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub PaintPicture(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal objPicture As Object, _
                  ByVal intX1 As Single, _
                  ByVal intY1 As Single, _
                  ByVal intWidth1 As Single, _
                  ByVal intHeight1 As Single)

  End Sub
  ''' <summary>
  ''' Draws the contents of a picture or icon into a Form, PictureBox, Image, or Printer. 
  ''' </summary>
  ''' <param name="objPicture">Required. Picture. The source object for the graphic file to be copied to another object.</param>
  ''' <param name="intX1">Required. Single. The horizontal coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intY1">Required. Single. The vertical coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intWidth1">Optional. Single. The width of the copied graphic within the destination object. If the value of width differs from the width of the source picture, the graphic file is stretched or compressed to fit the specified width. If expression specifies a metafile, it is enlarged or reduced in a left-justified fashion to the width specified. The default value is the full width of the source picture, as determined from the Width property.</param>
  ''' <remarks>
  ''' The PaintPicture method stretches, compresses, or tiles graphic files. If you specify width and height, then the graphic is stretched or compressed to fit 
  ''' the measurements. If you do not specify width and height, the image is tiled from the source at design time. Use these three methods for controlling image
  ''' tiling: 
  ''' 
  ''' For tiling a small image across a large image, use the LoadPicture function with the PaintPicture or the LoadPicture function to paint the contents of a 
  ''' file into a PictureBox control. 
  ''' For tiling a small image across a Form, specify the form’s width and height in the PaintPicture method or assign an image to the form’s Picture property. 
  ''' For example, the instruction Form1.Picture = Form1.Image1.Picture tiles the image in the Image1 control across Form1.  
  '''
  ''' To set the ROP, specify a constant or value for the Opcode argument. Use the Opcode setting to specify how colors in the destination object are combined with 
  ''' colors in the source object. 
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub PaintPicture(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal objPicture As Object, _
                  ByVal intX1 As Single, _
                  ByVal intY1 As Single, _
                  ByVal intWidth1 As Single)

  End Sub
  ''' <summary>
  ''' Draws the contents of a picture or icon into a Form, PictureBox, Image, or Printer. 
  ''' </summary>
  ''' <param name="objPicture">Required. Picture. The source object for the graphic file to be copied to another object.</param>
  ''' <param name="intX1">Required. Single. The horizontal coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <param name="intY1">Required. Single. The vertical coordinate in the destination object (specified by expression) where the upper-left corner of the graphic file is copied.</param>
  ''' <remarks>
  ''' The PaintPicture method stretches, compresses, or tiles graphic files. If you specify width and height, then the graphic is stretched or compressed to fit 
  ''' the measurements. If you do not specify width and height, the image is tiled from the source at design time. Use these three methods for controlling image
  ''' tiling: 
  ''' 
  ''' For tiling a small image across a large image, use the LoadPicture function with the PaintPicture or the LoadPicture function to paint the contents of a 
  ''' file into a PictureBox control. 
  ''' For tiling a small image across a Form, specify the form’s width and height in the PaintPicture method or assign an image to the form’s Picture property. 
  ''' For example, the instruction Form1.Picture = Form1.Image1.Picture tiles the image in the Image1 control across Form1.  
  '''
  ''' To set the ROP, specify a constant or value for the Opcode argument. Use the Opcode setting to specify how colors in the destination object are combined with 
  ''' colors in the source object. 
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub PaintPicture(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                  ByVal objPicture As Object, _
                  ByVal intX1 As Single, _
                  ByVal intY1 As Single)

  End Sub
  ''' <summary>
  ''' Returns a Long integer representing the RGB value of the color at the specified coordinates on an object. 
  ''' </summary>
  ''' <param name="intX">Required. Single. The horizontal coordinate for a point on an object.</param>
  ''' <param name="intY">Required. Single. The vertical coordinate for a point on an object.</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function Point(ByVal objControl As Gizmox.WebGUI.Forms.Control, _
                    ByVal intX As Single, _
                    ByVal intY As Single) As Long
    ' Always -1, whatever the coordinates.
    Return -1
  End Function
  ''' <summary>
  ''' Prints a string on the Form, PictureBox, or Printer. Also displays an output string when executed in the Immediate window during debugging. 
  ''' </summary>
  ''' <param name="strText">A string or numeric expression to print. Text must be enclosed in quotation marks ("").</param>
  ''' <remarks>
  ''' The Print method always starts printing at the current graphics position and uses the ForeColor property for the text color if no color is specified.
  ''' If the CurrentX and CurrentY properties are set outside the physical printing area of the object, Print starts printing from the left edge of the printing 
  ''' area and at the line specified by CurrentY. The MSFlexGrid control does not support the Print method.
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub Print(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal strText As String)

  End Sub

  ''' <summary>
  ''' Sends a bitmapped image of a Form to the printer. 
  ''' </summary>
  ''' <remarks>The PrintForm method sends a bitmapped image of a Form to the printer. When the BorderStyle property for Form1 is not set to 0 (None), use this syntax 
  ''' to print the full form: Printer.PaintPicture Form1.Picture, 0, 0</remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub PrintForm(ByVal objControl As Gizmox.WebGUI.Forms.Control)

  End Sub
  ''' <summary>
  ''' Sets a point on an object to a specified color. 
  ''' </summary>
  ''' <param name="boolStep">Optional. Variant. An object specifying that (x, y) represents an offset from the last point referenced rather than a screen coordinate.</param>
  ''' <param name="intX">Required. Single. The horizontal coordinate of the point.</param>
  ''' <param name="intY">Required. Single. The vertical coordinate of the point.</param>
  ''' <param name="colColor">Required. Long. A numeric expression that specifies the color at (x, y). Any color combination possible using the CLng function with RGB or QBColor();must be assigned using a variable.</param>
  ''' <remarks>
  ''' PSet uses the ForeColor property to specify the color. However, if you use the RGB or QBColor function, PSet sets ForeColor to the color you specify.
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub PSet(ByVal objForm As Gizmox.WebGUI.Forms.Form, _
                  ByVal boolStep As Boolean, _
                  ByVal intX As Single, _
                  ByVal intY As Single, _
                  ByVal colColor As Color)

  End Sub
  ''' <summary>
  ''' Displays a Form. 
  ''' </summary>
  ''' <param name="intStyle">Required. Integer. An integer specifying whether the form is modeless (0) or modal (1).</param>
  ''' <param name="strOwnerForm">Optional. String. The name of the form's owner. Can either be an expression that evaluates to a reference to an instance of Form</param>
  ''' <remarks>
  ''' When a modeless form is shown, focus changes to it, so be aware that your application's flow has changed. For example, if a variable changes 
  ''' focus may change, causing the Validate event to occur.
  ''' A form can be unloaded by the Unload statement and the End statement.
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub Show(ByVal objForm As Gizmox.WebGUI.Forms.Form, ByVal intStyle As Integer, ByVal strOwnerForm As String)

    ' Only 0 (modeless) and 1 (modal) are handled; any other style shows nothing. The owner name
    ' does not take part in the call.
    Select Case intStyle
      Case 0
        objForm.Show()
      Case 1
        objForm.ShowDialog()
    End Select
  End Sub

  ''' <summary>
  ''' Displays a Form. 
  ''' </summary>
  ''' <param name="intStyle">Required. Integer. An integer specifying whether the form is modeless (0) or modal (1).</param>
  ''' <remarks>
  ''' When a modeless form is shown, focus changes to it, so be aware that your application's flow has changed. For example, if a variable changes 
  ''' focus may change, causing the Validate event to occur.
  ''' A form can be unloaded by the Unload statement and the End statement.
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub Show(ByVal objForm As Gizmox.WebGUI.Forms.Form, ByVal intStyle As Integer)

    ' Only 0 and 1 are handled; any other style shows nothing. ShowDialog makes style 1 modal.
    Select Case intStyle
      Case 0
        objForm.Show()
      Case 1
        objForm.ShowDialog()
    End Select
  End Sub
  ''' <summary>
  ''' Displays a Object. 
  ''' </summary>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub Show(ByVal objControl As Gizmox.WebGUI.Forms.Control)
    ' Forwards to the control's own Show, for controls that are not forms.
    objControl.Show()
  End Sub
  ''' <summary>
  ''' Returns the height of text, given the current font. 
  ''' </summary>
  ''' <param name="strText">The text for which to determine the height.</param>
  ''' <returns>Single</returns>
  ''' <remarks>
  ''' The value of TextHeight is always greater than or equal to the values returned by Height instructions.
  ''' For example, if you use TextHeight to determine the value for intHeight1 in the following inststruction, TextHeight is influenced by the value of strText.
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function TextHeight(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal strText As String) As Single
    ' Measured with the control's current Font, so a font change must come before this call.
    Return CommonUtils.GetStringMeasurements(strText, objControl.Font).Height
  End Function
  ''' <summary>
  ''' Returns the width of text, given the current font. 
  ''' </summary>
  ''' <param name="strText">The text for which you want to determine the width.</param>
  ''' <returns>Single</returns>
  ''' <remarks>
  ''' The TextWidth method is used for calculating space. It is often used with the Print method to determine where to print on a particular object.
  ''' If the CurrentX and CurrentY properties are set at locations that cause the printing to go beyond the width of the object when using the Print method, 
  ''' the width percentage is based only on the portion of strString that can be printed on the page. The TextWidth method always returns a value based on 
  ''' the scale width of the object.
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function TextWidth(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal strText As String) As Single
    ' Uses the same measurement as TextHeight, with the control's current Font.
    Return CommonUtils.GetStringMeasurements(strText, objControl.Font).Width
  End Function
  ''' <summary>
  ''' Enables you to move the focus to the next control by allowing the system to handle mouse clicks and to verify numeric and date entries.
  ''' </summary>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub ValidateControls(ByVal objControl As Gizmox.WebGUI.Forms.Control)

  End Sub
  ''' <summary>
  ''' Allows a control to use the context-sensitive Help pop-up. 
  ''' </summary>
  ''' <remarks>
  ''' The WhatsThisMode method allows a control to access the AccessKeyPressed event. By calling this method you agree to the function calls of the system.
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub WhatsThisMode(ByVal objControl As Gizmox.WebGUI.Forms.Control)

  End Sub
  ''' <summary>
  ''' Places a Form, MDIForm, or control at the front or back of the z-order within its graphical level. 
  ''' </summary>
  ''' <param name="intPosition">Required. Integer. A value specifying the form or control’s new placement within the z-order. If expression is 0 (the default), the BringToFront method is invoked to place the form or control at the front of the z-order; if expression is 1, the SendToBack method is invoked to place the form or control at the back of the z-order.</param>
  ''' <remarks>
  ''' You can place any window anywhere in the z-order. To test the z-order, add the Form definitions.
  ''' If both forms are moved to the top of the z-order, the last form you move or access remains on top. Visual Basic and ActiveX controls can overlap, just like 
  ''' forms do, but you can move them only within the bounds of their container (either the form or the picture box container). Move them by using the Move 
  ''' method or by dragging them. Only MDI child forms and MDI parent forms are members of a z-order. Using the ZOrder method with other forms is ignored.
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub ZOrder(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal intPosition As Integer)

    ' Only 0 (front) and 1 (back) move the control; other values leave the z-order unchanged.
    Select Case intPosition
      Case 0
        objControl.BringToFront()
      Case 1
        objControl.SendToBack()
    End Select
  End Sub
  ''' <summary>
  ''' Specifies or returns the horizontal coordinate for the next printing position on an object. 
  ''' </summary>
  ''' <param name="intValue">Single</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub CurrentX(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal intValue As Single)

  End Sub
  ''' <summary>
  ''' Specifies or returns the horizontal coordinate for the next printing position on an object. 
  ''' </summary>
  ''' <returns>Single</returns>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function CurrentX(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Single
    ' Nothing converts to 0 for a Single, so this always reads 0 whatever was set.
    Return Nothing
  End Function
  ''' <summary>
  ''' Specifies or returns the vertical coordinate for the next printing position on an object.
  ''' </summary>
  ''' <param name="intValue">Single</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub CurrentY(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal intValue As Single)

  End Sub
  ''' <summary>
  ''' Specifies or returns the vertical coordinate for the next printing position on an object.
  ''' </summary>
  ''' <returns>Single</returns>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function CurrentY(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Single
    ' Always 0, for the same reason as CurrentX.
    Return Nothing
  End Function
  ''' <summary>
  ''' Returns or sets the appearance of output from graphics methods placed on an object					
  ''' </summary>
  ''' <param name="intValue">Integer</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub DrawMode(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal intValue As Int16)

  End Sub
  ''' <summary>
  ''' Returns or sets the appearance of output from graphics methods placed on an object					
  ''' </summary>
  ''' <returns>Integer</returns>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function DrawMode(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Int16
    ' The setter stores nothing, so this fixed value is returned on every call.
    Return 13
  End Function
  ''' <summary>
  ''' Returns or sets the line style for output from graphics methods on an object						
  ''' </summary>
  ''' <param name="intValue">Integer</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub DrawStyle(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal intValue As Int16)

  End Sub
  ''' <summary>
  ''' Returns or sets the line style for output from graphics methods on an object						
  ''' </summary>
  ''' <returns>Integer</returns>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function DrawStyle(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Int16
    ' Fixed value; the DrawStyle setter stores nothing.
    Return 0
  End Function
  ''' <summary>
  ''' Returns or sets the line width for output from graphics methods on an object	
  ''' </summary>
  ''' <param name="intValue">Integer</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub DrawWidth(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal intValue As Int16)

  End Sub
  ''' <summary>
  ''' Returns or sets the line width for output from graphics methods on an object	
  ''' </summary>
  ''' <returns>Integer</returns>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function DrawWidth(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Int16
    ' Fixed width of 1; the DrawWidth setter stores nothing.
    Return 1
  End Function
  ''' <summary>
  ''' Returns or sets the color used to fill in shapes, circles, and boxes.
  ''' </summary>
  ''' <param name="objColor">System.Drawing.Color</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub FillColor(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal objColor As Color)
    ' Both FillColor members throw on every call.
    Throw New NotImplementedException("The extension method is not implemented.")
  End Sub
  ''' <summary>
  ''' Returns or sets the color used to fill in shapes, circles, and boxes.
  ''' </summary>
  ''' <returns>System.Drawing.Color</returns>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function FillColor(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Color
    Throw New NotImplementedException("The extension method is not implemented.")
  End Function
  ''' <summary>
  ''' Returns or sets the pattern used to fill in shapes, circles, and boxes.	
  ''' </summary>
  ''' <param name="intValue">Integer</param>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub FillStyle(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal intValue As Int16)

  End Sub
  ''' <summary>
  ''' Returns or sets the pattern used to fill in shapes, circles, and boxes.	
  ''' </summary>
  ''' <returns>Integer</returns>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function FillStyle(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Int16
    ' Fixed value; the FillStyle setter stores nothing.
    Return 1
  End Function
  ''' <summary>
  ''' Returns or sets a value that determines whether the background of text is transparent or opaque
  ''' </summary>
  ''' <param name="intValue">Boolean</param>
  ''' <remarks>If the FontTransparent property is set to True (the default), the current background is visible through the text. If set to False, the background color is 
  ''' obtained from the BackColor property. The text background color always matches the BackColor of the screen, even if the system palette is changed.</remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub FontTransparent(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal intValue As Boolean)

  End Sub
  ''' <summary>
  ''' Returns or sets a value that determines whether the background of text is transparent or opaque
  ''' </summary>
  ''' <returns>Boolean</returns>
  ''' <remarks>If the FontTransparent property is set to True (the default), the current background is visible through the text. If set to False, the background color is 
  ''' obtained from the BackColor property. The text background color always matches the BackColor of the screen, even if the system palette is changed.</remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function FontTransparent(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Boolean
    ' Always True; the FontTransparent setter stores nothing.
    Return True
  End Function
  ''' <summary>
  ''' Activates an object.	
  ''' </summary>
  ''' <remarks>
  ''' If a Form object is being activated for the first time, the Form_Activate event occurs after the Form_Load event. In other cases, the Form_Activate event 
  ''' occurs when the form is given the focus. Use the Form_Activate event to refresh the contents of a form. The Form will be active if all its visible 
  ''' components are disabled (or it has no visible components). Use the Activate method to change focus from this form to this specific form.
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Sub SetActiveForm(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal objForm As Object)
    ' The active form is set for the whole context, not for objControl. An argument that is not a
    ' Form throws InvalidCastException, and Nothing clears the active form.
    Gizmox.WebGUI.Forms.VWGContext.Current.ActiveForm = CType(objForm, Gizmox.WebGUI.Forms.Form)
  End Sub
  ''' <summary>
  ''' Activates an object.	
  ''' </summary>
  ''' <remarks>
  ''' If a Form object is being activated for the first time, the Form_Activate event occurs after the Form_Load event. In other cases, the Form_Activate event 
  ''' occurs when the form is given the focus. Use the Form_Activate event to refresh the contents of a form. The Form will be active if all its visible 
  ''' components are disabled (or it has no visible components). Use the Activate method to change focus from this form to this specific form.
  ''' </remarks>
  <System.Runtime.CompilerServices.Extension()> _
  Public Function GetActiveForm(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Object
    ' Reads the context's active form; objControl does not affect the result.
    Return Gizmox.WebGUI.Forms.VWGContext.Current.ActiveForm
  End Function
End Module
End Namespace
