' Holds an input mask and its mask type. The mask is stored as given and converted to the target
' mask syntax each time EditMask is read.
Namespace Layout
    Public Class MaskProperties
#Region "Declarations"
#Region "Variables/Constants"

        Public _MaskType As Forms.MaskType

        Private _editMask As String = String.Empty
        Private _ShowPlaceHolders As Boolean


        Public Sub New()
            ShowPlaceHolders = True

        End Sub
#End Region
#End Region
#Region "Public Members"
        Property EditMask As String
            Get
                ' The conversion runs on every read using the current _MaskType, so changing the
                ' type later changes what is returned for the same stored mask.
                Return ConvertDevExpressMaskToVWGMask(_editMask, _MaskType)
            End Get
            Set(value As String)
                _editMask = Helper.StrUtilities.Nz(value, String.Empty)
            End Set
        End Property
        Property ShowPlaceHolders As Boolean
            Get
                Return _ShowPlaceHolders
            End Get
            Set(value As Boolean)
                _ShowPlaceHolders = value
            End Set
        End Property
#End Region
#Region "Private Members"
        'Convert the (vbNet) devexpress mask code to a vwg mask
        Private Function ConvertDevExpressMaskToVWGMask(ByVal mask As String, mType As Forms.MaskType) As String
            Select Case mType
                Case Forms.MaskType.None
                    Return String.Empty
                Case Forms.MaskType.Simple
                    ' Each l or c becomes ?, so "ll-cc" gives "??-??". All other characters are
                    ' kept.
                    Return System.Text.RegularExpressions.Regex.Replace(mask, "l|c", "?")
                ' Any other mask type produces no mask at all.
                Case Else
                    Return String.Empty
            End Select

        End Function
#End Region


    End Class
End Namespace
