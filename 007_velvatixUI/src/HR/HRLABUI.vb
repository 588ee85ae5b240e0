Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Namespace HR
Partial Public Class HRLABUI

End Class
End Namespace
