Namespace HR
Partial Class ELCUI
End Class
End Namespace
