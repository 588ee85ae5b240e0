Namespace SO
Partial Class SODUI
    Inherits velvatix.UI.UIGenPart

End Class
End Namespace
