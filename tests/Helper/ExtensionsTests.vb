Imports System.Globalization
Imports System.Threading
Imports velvatix.Helper

Namespace Helper
    ''' <summary>
    ''' spcExtensions conversions and SplitToParaDic, Compressor, and Base64 serialisation.
    ''' </summary>
    Public Class ExtensionsTests
        <Fact>
        Public Sub ConvertsText()
            Dim culture = Thread.CurrentThread.CurrentCulture
            Try
                Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
                Assert.Equal(42, "42".ToInteger())
                Assert.Equal(0, "forty".ToInteger())
                Assert.Equal(1234.5D, "1,234.50".ToDecimal())
                Assert.True("Y".ToBoolean())
                Assert.False("N".ToBoolean())
                Assert.Equal("20240115", #1/15/2024#.ToSunDate())
                Assert.Equal("2024001", #1/15/2024#.ToSunPeriod())
                Assert.Equal("1,234.57", 1234.567D.ToFormatedStr())
                Using New ClientContextScope("BF", "#,##0.00;(#,##0.00)")
                    Assert.Equal("(1,234.50)", (-1234.5D).ToFinancialAmountStr())
                End Using
                Assert.Equal("c", "a.b.c".Leaf())
                Assert.Equal("a.b", "a.b.c".Family())
                Assert.Equal("CustomerName", "CUSTOMER_NAME".PascalConv())
                Assert.Equal("Việt Nam", "Vieät Nam".ToUnicode())
                Assert.Equal("Vieät Nam", StrUtilities.Uni2Vni("Việt Nam"))
            Finally
                Thread.CurrentThread.CurrentCulture = culture
            End Try
        End Sub

        <Fact>
        Public Sub SplitsParametersIntoADictionary()
            Dim d = "Id=E01&Name=Ann Lee&free&id=dup".SplitToParaDic()
            Assert.Equal(3, d.Count)
            Assert.Equal("E01", d("id"))
            Assert.Equal("Ann Lee", d("name"))
            Assert.Equal("free", d(""))
            Assert.True("Id=E01".SplitToParaDic(False).ContainsKey("Id"))
            Assert.Equal("id=E01&name=Ann Lee&=free", d.ToParametersString())
        End Sub

        <Fact>
        Public Sub CompressorRoundTrip()
            Dim text = "Grüße, 2024 — " & New String("x"c, 500)
            Dim packed = Compressor.Compress(text)
            Assert.True(Compressor.IsCompressedString(packed))
            Assert.True(packed.Length < text.Length)
            Assert.Equal(text, Compressor.Decompress(packed))

            Dim bytes = New Byte() {0, 1, 2, 250, 255}
            Assert.Equal(bytes, Compressor.Decompress2Bytes(Compressor.Compress(bytes)))
        End Sub

        <Fact>
        Public Sub CompressorPassesPlainAndBrokenText()
            Assert.False(Compressor.IsCompressedString("id=E01"))
            Assert.Equal("id=E01", Compressor.Decompress("id=E01"))
            Assert.Equal("", Compressor.Compress(""))
            ' Text that only looks compressed comes back as it was.
            Assert.Equal("H4sIAnot-gzip", Compressor.Decompress("H4sIAnot-gzip"))
            Assert.Null(Compressor.Decompress2Bytes("not base64!"))
        End Sub

        <Fact>
        Public Sub Base64SerializerRoundTrip()
            Dim original As New Dictionary(Of String, String) From {{"id", "E01"}, {"name", "Ann"}}
            Dim packed = original.Base64Serializer()
            Assert.True(Compressor.IsCompressedString(packed))
            Assert.Equal(original, DirectCast(packed.Base64DeSerializer(), Dictionary(Of String, String)))
            Assert.Null("".Base64DeSerializer())
        End Sub
    End Class
End Namespace
