Imports System.IO
Imports velvatix.Helper

Namespace Helper
    ''' <summary>
    ''' SatResourceProxy.ResStr over the user's vocabulary (the built-in one is the
    ''' spc.Localizator stand-in's, which translates nothing), and TextLogger's log file.
    ''' </summary>
    Public Class ResourceAndLogTests
        <Fact>
        Public Sub ResStr_TranslatesFromTheUserVocabulary()
            Dim vocabulary As New Dictionary(Of String, String) From {{"Save", "Lưu"}, {"cmd_Close", "Đóng"}}
            Using New ClientContextScope("_Vocabulary_", vocabulary, "_DebugMode_", False)
                Assert.Equal("Lưu", SatResourceProxy.ResStr("Save"))
                Assert.Equal("Lưu", SatResourceProxy.ResStr("cmd_Save"))
                Assert.Equal("Đóng", SatResourceProxy.ResStr("cmd_Close"))
                ' Keys not in the vocabulary lose their control prefix.
                Assert.Equal("Print", SatResourceProxy.ResStr("btnPrint"))
            End Using
        End Sub

        <Fact>
        Public Sub ResStr_Rules()
            Using scope As New ClientContextScope("_Vocabulary_", Nothing, "_DebugMode_", False)
                Assert.Equal("", SatResourceProxy.ResStr(""))
                Assert.Equal("Total", SatResourceProxy.ResStr("lbTotal"))
                Assert.Equal("Customer", SatResourceProxy.ResStr("CustomerLabel2"))
                Assert.Equal("table", SatResourceProxy.ResStr("table"))
                Assert.Equal("_Amount", SatResourceProxy.ResStr("SAmount"))
                Assert.Equal("Analysis A1", SatResourceProxy.ResStr("ANAL_A1"))
                ' In debug mode keys come back as they are.
                scope.Set("_DebugMode_", True)
                Assert.Equal("lbTotal", SatResourceProxy.ResStr("lbTotal"))
            End Using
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
            Using scope As New ClientContextScope("_DebugMode_", False)
                TextLogger.Debug(marker)
                Assert.DoesNotContain(marker, TextLogger.Text())
                scope.Set("_DebugMode_", True)
                TextLogger.Debug(marker)
                Assert.Contains(marker, TextLogger.Text())
            End Using
            TextLogger.Flush()
        End Sub
    End Class
End Namespace
