Namespace LA
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class JEUI
        Inherits cmdUIPart

    End Class
End Namespace
