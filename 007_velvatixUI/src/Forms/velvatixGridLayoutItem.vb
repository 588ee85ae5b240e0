Imports velvatix.UI.Extensions
Imports velvatix.UI.Layout

Namespace Forms
    Public Class velvatixGridLayoutItem
        Inherits LayoutControlItem
        ''' <summary>
        ''' Returns Nothing when the hosted control is not a velvatixGrid.
        ''' </summary>
        Public Function GetEditor() As velvatixGrid

            Return TryCast(Me.Control, velvatixGrid)

        End Function
    End Class


End Namespace
