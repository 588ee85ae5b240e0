Imports System.Xml.Linq

''' <summary>
''' Interface provide XElement
''' </summary>
''' <remarks></remarks>
Public Interface IXML

    ''' <summary>
    ''' Get data in form Xelement
    ''' </summary>
    ''' <returns>Return the object after transfer</returns>
    ''' <remarks></remarks>
    Function ToXMLRow() As XElement

End Interface
