Namespace PO
Partial Class PDUI

End Class
End Namespace
