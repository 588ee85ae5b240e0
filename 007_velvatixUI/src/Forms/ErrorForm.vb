Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace Forms
''' <summary>
''' The form shown in place of a user form whose workbook could not be loaded: the error's
''' message where the cells would be, read-only (FORMUC then offers only Close and Template).
''' </summary>
Public Class ErrorForm
    Inherits UserForm
    Private ReadOnly _error As Exception

    Public Sub New(ByVal ex As Exception, ByVal info As BO.PBFInfo)
        MyBase.New()
        _error = ex
        _pbfInfo = info
        _isReadonly = True
    End Sub

    Protected Overrides Sub AddFormControl()
        Dim item As New Layout.LayoutControlItem With {.Name = "lciError", .Text = SatResourceProxy.ResStr("Error")}
        item.Control = New Label With {.Name = "labError", .Text = _error.Message, .ForeColor = System.Drawing.Color.Red}
        FLC.AddItem(item)
    End Sub
End Class
End Namespace
