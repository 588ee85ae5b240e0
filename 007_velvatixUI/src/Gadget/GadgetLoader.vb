' Builds UI gadgets from a type-name string and a gadget ID. Both factory methods compare that
' string against each supported class's full type name and create an instance of the matching
' class. LoadGadget then loads an existing gadget by its ID, while CreateGadget applies the given
' XML settings and saves them. Any exception becomes an ErrorGadget holding the message, and an
' unrecognised type name yields Nothing, so callers must handle both outcomes.
Namespace Gadget
    Public Class GadgetLoader
        Public Shared Function LoadGadget(ByVal GadgetType As String, ByVal GadgetID As String) As UIGadget
            Try
                Select Case GadgetType
                    ' Matching uses Type.ToString, which gives the namespace-qualified name, so
                    ' callers must pass the full name and not the bare class name.
                    Case GetType(GridGadget).ToString
                        Dim UIG As New GridGadget
                        UIG.LoadUIGadget(GadgetID)
                        Return UIG
                    Case GetType(ChartGadget).ToString
                        Dim UIG As New ChartGadget
                        UIG.LoadUIGadget(GadgetID)
                        Return UIG
                    Case GetType(CalendarGadget).ToString
                        Dim UIG As New CalendarGadget
                        UIG.LoadUIGadget(GadgetID)
                        Return UIG
                    Case GetType(HtmlGadget).ToString
                        Dim UIG As New HtmlGadget
                        UIG.LoadUIGadget(GadgetID)
                        Return UIG
                    Case GetType(ExcelGadget).ToString
                        Dim UIG As New ExcelGadget
                        UIG.LoadUIGadget(GadgetID)
                        Return UIG
                    Case GetType(SpreadGadget).ToString
                        Dim UIG As New SpreadGadget
                        ' DirectCast requires SpreadGadget to be related to ExcelGadget. If
                        ' SpreadGadget shadows LoadUIGadget instead of overriding it, this call
                        ' runs the ExcelGadget version.
                        DirectCast(UIG, ExcelGadget).LoadUIGadget(GadgetID)
                        Return UIG
                    ' Unknown type names return Nothing, not an ErrorGadget, so callers need a
                    ' null check as well.
                    Case Else
                        Return Nothing
                End Select
            Catch ex As Exception
                ' Only the exception's message survives here; its type and stack trace are
                ' dropped.
                Dim GadEx As New ErrorGadget
                GadEx._errorMessage = ex.Message
                Return GadEx
            End Try
        End Function
        Public Shared Function CreateGadget(ByVal GadgetType As String, ByVal GadgetID As String, ByVal pSettings As System.Xml.Linq.XElement) As UIGadget
            Try
                Select Case GadgetType
                    Case GetType(GridGadget).ToString
                        Dim UIG As New GridGadget
                        ' CInt converts the ID, so "12" becomes 12, while "abc" throws, which
                        ' skips SaveGadgetSettings and returns an ErrorGadget.
                        UIG.SetContent(CInt(GadgetID), pSettings)
                        ' Settings are saved only after SetContent returns without throwing.
                        UIG.SaveGadgetSettings()
                        Return UIG
                    Case GetType(ChartGadget).ToString
                        Dim UIG As New ChartGadget
                        UIG.SetContent(CInt(GadgetID), pSettings)
                        UIG.SaveGadgetSettings()
                        Return UIG
                    Case GetType(CalendarGadget).ToString
                        Dim UIG As New CalendarGadget
                        UIG.SetContent(CInt(GadgetID), pSettings)
                        UIG.SaveGadgetSettings()
                        Return UIG
                    Case GetType(HtmlGadget).ToString
                        Dim UIG As New HtmlGadget
                        UIG.SetContent(CInt(GadgetID), pSettings)
                        UIG.SaveGadgetSettings()
                        Return UIG
                    Case GetType(ExcelGadget).ToString
                        Dim UIG As New ExcelGadget
                        UIG.SetContent(CInt(GadgetID), pSettings)
                        UIG.SaveGadgetSettings()
                        Return UIG
                    Case GetType(SpreadGadget).ToString
                        Dim UIG As New SpreadGadget
                        UIG.SetContent(CInt(GadgetID), pSettings)
                        UIG.SaveGadgetSettings()
                        Return UIG
                    Case Else
                        Return Nothing
                End Select
            Catch ex As Exception
                Dim GadEx As New ErrorGadget
                GadEx._errorMessage = ex.Message
                Return GadEx
            End Try
        End Function
    End Class
End Namespace
