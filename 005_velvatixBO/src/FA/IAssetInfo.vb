Namespace FA
''' <summary>
''' An asset as a ledger holds it: ARInfo in the actual ledger, ABInfo in a budget ledger. The
''' depreciation screens list either and read the asset code; the depreciation plan (CDPlan) and
''' the depreciation run (CD) work from the values here.
''' </summary>
Public Interface IAssetInfo
    ReadOnly Property Code() As String
    ReadOnly Property Depreciable() As Boolean
    ReadOnly Property BaseGross() As Decimal
    ReadOnly Property BaseDep() As Decimal
    ReadOnly Property BaseMeth() As String
    ReadOnly Property BasePerc() As Decimal
    ReadOnly Property BasePostFinVal() As Decimal
    ReadOnly Property FvOver() As Boolean
    ReadOnly Property StartPerd() As String
    ReadOnly Property EndPerd() As String
    ReadOnly Property LastPerd() As String
    ReadOnly Property BaseDays1stPd() As Integer
    ReadOnly Property BaseActiveDays() As Integer
    ReadOnly Property OtherGros() As Decimal
    ReadOnly Property OtherDep() As Decimal
    ReadOnly Property BsAc() As String
    ReadOnly Property PlAc() As String
End Interface
End Namespace
