' Stand-in for Visual WebGUI (Gizmox.WebGUI): what only the query, report and form screens
' (issue 27) ask of it beyond the rest of the stand-in.
Namespace Gizmox.WebGUI.Forms

    ''' <summary>Dragged data read by the type of the object dragged.</summary>
    Partial Public Interface IDataObject
        Function GetData(format As Type) As Object
    End Interface

    Partial Friend Class DataObjectAdapter
        Public Function GetData(format As Type) As Object Implements IDataObject.GetData
            Return mobjData.GetData(format)
        End Function
    End Class

End Namespace
