Namespace HR

''' <summary>
''' Employee event entry screen; fields write to EEV only on validation.
''' </summary>
Partial Public Class EEVUI

End Class

End Namespace
