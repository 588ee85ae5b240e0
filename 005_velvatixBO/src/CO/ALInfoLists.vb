Namespace CO
''' <summary>
''' The lists behind the screen codes ALD, ALR, ALS and ALT, which UIPartFactory.Info2Cmd knows
''' by type name. No file of the program fills or reads them otherwise, so they are plain lists of
''' code and description.
''' </summary>
Public Class ALDInfoList
    Inherits List(Of SimpleInfo)
End Class

Public Class ALRInfoList
    Inherits List(Of SimpleInfo)
End Class

Public Class ALSInfoList
    Inherits List(Of SimpleInfo)
End Class

Public Class ALTInfoList
    Inherits List(Of SimpleInfo)
End Class
End Namespace
