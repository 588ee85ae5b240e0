Imports velvatix.Helper

Namespace HR
''' <summary>
''' A timesheet abbreviation: a short code typed in a timesheet cell (WD, AL...) that stands for an
''' entry with its timesheet codes (Ts0 to Ts9) and quantity, and the colours of its line. The
''' abbreviations of a business entity are kept together by TSAbbreviation.
''' </summary>
<Serializable()> _
Public Class ABBR

    Public Property Code As String = String.Empty
    Public Property LookUp As String = String.Empty
    Public Property Description As String = String.Empty
    Public Property Display As String = String.Empty
    ''' <summary>The colours as HTML colour text (#RRGGBB or a colour name).</summary>
    Public Property ForeColor As String = String.Empty
    Public Property BackColor As String = String.Empty
    ''' <summary>The quantity an entry of the abbreviation has; an abbreviation without one is information only.</summary>
    Public Property Qty As Decimal
    Public Property Ts0 As String = String.Empty
    Public Property Ts1 As String = String.Empty
    Public Property Ts2 As String = String.Empty
    Public Property Ts3 As String = String.Empty
    Public Property Ts4 As String = String.Empty
    Public Property Ts5 As String = String.Empty
    Public Property Ts6 As String = String.Empty
    Public Property Ts7 As String = String.Empty
    Public Property Ts8 As String = String.Empty
    Public Property Ts9 As String = String.Empty

    Public Function Codes() As String()
        Return {Ts0, Ts1, Ts2, Ts3, Ts4, Ts5, Ts6, Ts7, Ts8, Ts9}
    End Function

    ''' <summary>The timesheet line the abbreviation's entries go to.</summary>
    Public Function TsGroup() As String
        Return Timesheets.TsGroup(Codes())
    End Function

    ''' <summary>The code, which is what a selector returns.</summary>
    Public Overrides Function ToString() As String
        Return Code
    End Function

End Class
End Namespace
