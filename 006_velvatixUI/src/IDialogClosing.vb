' Declares a callback through which an implementer is told a dialog form closed.
Imports Gizmox.WebGUI.Forms
Public Interface IDialogClosing
    ''' <summary>
    ''' Sender is the closing form; e carries its FormClosing arguments.
    ''' </summary>
    Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
End Interface
