Namespace UI.HR
    ''' <summary>
    ''' The HR screens whose jobs have no test of their own yet open as the program opens them for
    ''' their code: constructor, designer and Load run through with no error.
    ''' </summary>
    Public Class OpeningTests
        Inherits HRScreenTest

        <Theory>
        <InlineData("ADHI")> <InlineData("EAHI")> <InlineData("EAHQ")> <InlineData("EADQ")> <InlineData("EEVS")> <InlineData("LVA")>
        <InlineData("EPR")> <InlineData("TSHS")> <InlineData("TSHQ")> <InlineData("EPHQ")>
        Public Sub The_screen_opens(code As String)
            Open(code)
        End Sub
    End Class
End Namespace
