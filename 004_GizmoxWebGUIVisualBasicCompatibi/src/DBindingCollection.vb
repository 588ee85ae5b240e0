Imports msdatasrc
Imports System.Runtime.InteropServices
Imports System.Collections
Imports Gizmox.WebGUI.Forms
Imports System.Security
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Linq
Imports Microsoft.Win32.SafeHandles


#Region " IDBindingCollection "


''' -----------------------------------------------------------------------------
''' <summary>
''' An interface for data bindings.
''' </summary>
''' -----------------------------------------------------------------------------
<CLSCompliant(False)> _
Public Interface DBindingCollection
    Inherits Collections.IEnumerable ' for enumeration


    Sub Clear()


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the number of DBinding objects in the DBindingCollection.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    ReadOnly Property Count() As Integer


    Property DataMember() As String


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Gets or sets the databound data source object.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <CLSCompliant(False)> _
    Property DataSource() As DataSource


    ''' <summary>
    ''' Default makes coll(x) the same call as coll.Item(x).
    ''' </summary>
    Default ReadOnly Property Item(ByVal index As Object) As Gizmox.WebGUI.VisualBasic.Compatibility.Data.VB6.DBinding


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Removes the specified item from the DBindingCollection.
    ''' </summary>
    ''' <param name="index"></param>
    ''' -----------------------------------------------------------------------------
    Sub Remove(ByVal index As Object)


    Sub UpdateControls()


    Property UpdateMode() As UpdateMode

End Interface
#End Region

''' <summary>
''' fCancelDisplay is ByRef so a handler can set it and the raiser reads the result after the
''' call.
''' </summary>
Friend Delegate Sub DBindingCollectionError(ByVal errorCode As Integer, ByVal description As String, ByVal binding As DBinding, ByRef fCancelDisplay As Boolean)
