Namespace Global.velvatix.UsrMan
''' <summary>
''' Where a journal comes from (LA.J.MyOrigin). The journal screen offers to reverse a journal in
''' the next period when it is new or comes from RECNo.
''' </summary>
Public Enum JOrigin
    None = 0
    RECNo = 1
End Enum
End Namespace
