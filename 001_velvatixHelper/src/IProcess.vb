''' <summary>
''' Declares a processing step that returns a CSLA business object, plus access to the data being
''' processed and its size.
''' </summary>
Public Interface IProcess
    Function Process() As Csla.Core.BusinessBase
    Function GetProcessingData() As Object
    Function GetDataSize() As Integer
End Interface
