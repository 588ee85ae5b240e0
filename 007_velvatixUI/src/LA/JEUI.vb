Imports Gizmox.WebGUI.Forms
Imports CsbUI = Gizmox.WebGUI.Common
Imports Csla
Imports Csla.Data
Imports System.Data.SqlClient
Imports velvatix.Helper

Namespace LA
Partial Public Class JEUI
    Inherits cmdUIPart

End Class
End Namespace
