Namespace PO
''' <summary>
''' Where a purchase order stands: new orders are drafts; POStateMachine releases them and then
''' issues them to the supplier.
''' </summary>
Public Enum POHStatus
    Draft = 0
    Released = 1
    Issued = 2
End Enum
End Namespace
