Imports System.Collections.Generic
Imports System.Windows.Forms

''' <summary>
''' Interface using to generalize all common behavior of one pattern
''' </summary>
''' <remarks></remarks>
Public Interface IGenPartObject


    Function myCommands() As String()

    Function myName() As String

    Function myFullName() As String


    ''' <summary>
    ''' Non-generic IList, so callers must cast each item.
    ''' </summary>
    Function myQueryList() As IList


    ''' <summary>
    ''' GetBO takes an existing id; CloneBO takes the id for the copy.
    ''' </summary>
    Function GetBO(ByVal id As String) As Object

    Function CloneBO(ByVal newId As String) As Object
End Interface
