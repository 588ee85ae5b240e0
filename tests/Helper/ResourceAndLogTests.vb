Imports System.IO
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Helper
    ''' <summary>
    ''' SatResourceProxy.ResStr over the user's vocabulary (the built-in one is the
    ''' spc.Localizator stand-in's, which translates nothing), and TextLogger's log file.
    ''' </summary>
    Public Class ResourceAndLogTests
        <Fact>
        Public Sub ResStr_TranslatesFromTheUserVocabulary()
            Dim context = Csla.ApplicationContext.ClientContext
            Try
                context("_Vocabulary_") = New Dictionary(Of String, String) From {{"Save", "Lưu"}, {"cmd_Close", "Đóng"}}
                Assert.Equal("Lưu", SatResourceProxy.ResStr("Save"))
                Assert.Equal("Lưu", SatResourceProxy.ResStr("cmd_Save"))
                Assert.Equal("Đóng", SatResourceProxy.ResStr("cmd_Close"))
                ' Keys not in the vocabulary lose their control prefix.
                Assert.Equal("Print", SatResourceProxy.ResStr("btnPrint"))
            Finally
                context.Remove("_Vocabulary_")
            End Try
        End Sub

        <Fact>
        Public Sub ResStr_Rules()
            Assert.Equal("", SatResourceProxy.ResStr(""))
            Assert.Equal("Total", SatResourceProxy.ResStr("lbTotal"))
            Assert.Equal("Customer", SatResourceProxy.ResStr("CustomerLabel2"))
            Assert.Equal("table", SatResourceProxy.ResStr("table"))
            Assert.Equal("_Amount", SatResourceProxy.ResStr("SAmount"))
            Assert.Equal("Analysis A1", SatResourceProxy.ResStr("ANAL_A1"))
            Try
                velvatixContext.DebugMode = True
                Assert.Equal("lbTotal", SatResourceProxy.ResStr("lbTotal"))
            Finally
                velvatixContext.DebugMode = False
            End Try
        End Sub

        <Fact>
        Public Sub TextLogger_WritesTheDaysLogFile()
            Dim marker = "HelperTest " & Guid.NewGuid().ToString("N")
            TextLogger.Log("{0} of {1}", marker, 2)
            Assert.Contains(marker & " of 2", TextLogger.Text())
            TextLogger.Flush()
            Assert.Equal("", TextLogger.Text())

            Dim file = TextLogger.GetToDayLogFileName()
            Assert.StartsWith(Path.Combine(FileRepository.UserFolder, "Log"), file)
            Assert.Contains(Today.ToString("yyyyMMdd"), Path.GetFileName(file))
            Assert.Contains(marker & " of 2", IO.File.ReadAllText(file))

            ' An exception is written at once, with its inner exceptions.
            TextLogger.Log(New InvalidOperationException(marker & " outer", New ArgumentException(marker & " inner")))
            Assert.Contains(marker & " inner", IO.File.ReadAllText(file))
        End Sub

        <Fact>
        Public Sub TextLogger_DebugOnlyInDebugMode()
            Dim marker = "HelperTest " & Guid.NewGuid().ToString("N")
            TextLogger.Debug(marker)
            Assert.DoesNotContain(marker, TextLogger.Text())
            Try
                velvatixContext.DebugMode = True
                TextLogger.Debug(marker)
                Assert.Contains(marker, TextLogger.Text())
            Finally
                velvatixContext.DebugMode = False
                TextLogger.Flush()
            End Try
        End Sub
    End Class
End Namespace
