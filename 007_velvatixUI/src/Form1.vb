Imports Gizmox.WebGUI.Forms
''' <summary>
''' All controls and layout are set up in the designer part of this class.
''' </summary>
Public Class Form1

End Class
