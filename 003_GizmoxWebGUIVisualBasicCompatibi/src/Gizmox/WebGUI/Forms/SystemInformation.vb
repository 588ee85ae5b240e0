' Supplies a DoubleClickTime that always returns the fixed value 500, ignoring any system setting.
Imports Gizmox.WebGUI.VisualBasic.Compatibility.VB6
Namespace Global.Gizmox.WebGUI.Forms

Public Module SystemInformation
    
    Public ReadOnly Property DoubleClickTime() As Integer
        Get
            Return 500
        End Get
    End Property

End Module

End Namespace
