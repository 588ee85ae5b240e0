Namespace HR
Partial Public Class ELCUI
  Inherits velvatix.UI.UIGenPart
End Class
End Namespace
