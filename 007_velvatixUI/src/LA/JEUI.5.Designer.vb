Namespace LA
    Partial Class JEUI
        Inherits cmdUIPart

    End Class
End Namespace
