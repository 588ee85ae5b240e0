Option Strict Off 
Option Explicit On 

Imports Gizmox.WebGUI.Forms

Namespace RE
''' <summary>
''' Fields bind to BO.RE.CTR in the designer half; ContractId edits never write back.
''' </summary>
Public Class CTRUI

End Class
End Namespace
