Imports Gizmox.WebGUI.Forms
Imports velvatix
Imports velvatix.BO.HR
Imports velvatix.BO.Utils
Imports velvatix.Helper
Imports velvatix.UI.Form

Namespace HR
''' <summary>
''' The user interface
''' </summary>
Partial Public Class EMPUI
    Inherits UIGenPart

End Class
End Namespace
