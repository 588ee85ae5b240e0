Imports velvatix.Helper

Namespace Helper
    ''' <summary>
    ''' Number2Word: an amount written out in words, as a printed form shows it beside the figures.
    ''' </summary>
    Public Class Number2WordTests
        <Fact>
        Public Sub WritesAnAmountInWords()
            Assert.Equal("One thousand two hundred thirty-four dollars and fifty-six cents",
                         Number2Word.ToWord_EN(1234.56D, "dollars", "cents"))
            Assert.Equal("Minus five dollars", Number2Word.ToWord_EN(-5D, "dollars", "cents"))
            Assert.Equal("Zero dollars", Number2Word.ToWord_EN(0D, "dollars", "cents"))
            ' Without a sub-currency the hundredths are left out.
            Assert.Equal("Three dollars", Number2Word.ToWord_EN(3.5D, "dollars", ""))
            Assert.Equal("Two million seven dollars", Number2Word.ToWord_EN(2000007D, "dollars", ""))
        End Sub

        <Fact>
        Public Sub FollowsTheVietnameseReading()
            Assert.Equal("Một nghìn không trăm linh năm đồng", Number2Word.ToWord_VN(1005D, "đồng", "xu"))
            Assert.Equal("Hai mươi mốt đồng", Number2Word.ToWord_VN(21D, "đồng", "xu"))
            Assert.Equal("Mười lăm đồng", Number2Word.ToWord_VN(15D, "đồng", "xu"))
            Assert.Equal("Một triệu hai trăm nghìn đồng", Number2Word.ToWord_VN(1200000D, "đồng", "xu"))
        End Sub

        <Fact>
        Public Sub FollowsTheRussianForms()
            Assert.Equal("Две тысячи рублей", Number2Word.ToWord_RU(2000D, "рублей", "копеек"))
            Assert.Equal("Двадцать одна тысяча сто одиннадцать рублей", Number2Word.ToWord_RU(21111D, "рублей", "копеек"))
            Assert.Equal("Пять миллионов рублей и пять копеек", Number2Word.ToWord_RU(5000000.05D, "рублей", "копеек"))
        End Sub
    End Class
End Namespace
