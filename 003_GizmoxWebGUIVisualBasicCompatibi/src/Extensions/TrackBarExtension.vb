Imports Gizmox.WebGUI.Forms

Namespace Extensions
''' <summary>
''' Defines TrackBarExtension methods.
''' </summary>
Public Module TrackBarExtension

    ''' <summary>
    ''' Gets the number of ticks of the TrackBar. Always returns 0.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetNumTicks(ByVal objTrackBar As TrackBar) As Integer
        ' Constant 0 regardless of the TrackBar's range or tick settings.
        Return 0
    End Function

End Module

End Namespace
