Namespace RE
''' <summary>
''' Where a contract stands. A contract is drafted (Draft, also called NotStarted), quoted or
''' promised (approved) while its terms may change; it is released to be issued, and issued it is
''' active; Pending, PastDeposit and Completed follow its payments. It may be suspended (Suspend),
''' expire or be closed (Close).
''' </summary>
Public Enum CTRStatus
    Draft = 0
    NotStarted = 0
    Quoted = 1
    Promise = 2
    Released = 3
    Active = 4
    Pending = 5
    PastDeposit = 6
    Completed = 7
    Suspended = 8
    Suspend = 8
    Expired = 9
    Closed = 10
    Close = 10
End Enum
End Namespace
