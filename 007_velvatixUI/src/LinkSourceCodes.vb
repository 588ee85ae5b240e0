''' <summary>
''' Type converter of QueryLink.LinkSourceCode in the designer's property grid: the code is typed
''' as text (T0-T9, A0-A9, ..., CA, ND, AR, IR, NA, JD, CN, SN; see LinkSources).
''' </summary>
Public Class LinkSourceCodes
    Inherits System.ComponentModel.StringConverter
End Class
