''' <summary>
''' An amount of money written out in words (English, Vietnamese, Russian), as printed forms show
''' it beside the figures: the whole units named by the currency, then the hundredths named by the
''' sub-currency, e.g. 1234.56 with "dollars" and "cents" gives
''' "One thousand two hundred thirty-four dollars and fifty-six cents". A negative amount begins
''' with the language's word for minus; hundredths are left out when there are none or when no
''' sub-currency is named.
''' </summary>
Public Module Number2Word

    Private ReadOnly EN_Ones As String() = {"zero", "one", "two", "three", "four", "five", "six", "seven", "eight", "nine", "ten",
        "eleven", "twelve", "thirteen", "fourteen", "fifteen", "sixteen", "seventeen", "eighteen", "nineteen"}
    Private ReadOnly EN_Tens As String() = {"", "", "twenty", "thirty", "forty", "fifty", "sixty", "seventy", "eighty", "ninety"}
    Private ReadOnly EN_Scales As String() = {"", "thousand", "million", "billion", "trillion"}

    Private ReadOnly VN_Digits As String() = {"không", "một", "hai", "ba", "bốn", "năm", "sáu", "bảy", "tám", "chín"}
    Private ReadOnly VN_Scales As String() = {"", "nghìn", "triệu", "tỷ", "nghìn tỷ"}

    Private ReadOnly RU_Ones As String() = {"", "один", "два", "три", "четыре", "пять", "шесть", "семь", "восемь", "девять", "десять",
        "одиннадцать", "двенадцать", "тринадцать", "четырнадцать", "пятнадцать", "шестнадцать", "семнадцать", "восемнадцать", "девятнадцать"}
    Private ReadOnly RU_Tens As String() = {"", "", "двадцать", "тридцать", "сорок", "пятьдесят", "шестьдесят", "семьдесят", "восемьдесят", "девяносто"}
    Private ReadOnly RU_Hundreds As String() = {"", "сто", "двести", "триста", "четыреста", "пятьсот", "шестьсот", "семьсот", "восемьсот", "девятьсот"}
    ''' <summary>Each scale in the forms for 1, for 2-4 and for 5 and more.</summary>
    Private ReadOnly RU_Scales As String()() = {New String() {"", "", ""}, New String() {"тысяча", "тысячи", "тысяч"},
        New String() {"миллион", "миллиона", "миллионов"}, New String() {"миллиард", "миллиарда", "миллиардов"},
        New String() {"триллион", "триллиона", "триллионов"}}

    Public Function ToWord_EN(amount As Decimal, currency As String, subCurrency As String) As String
        Return Compose(amount, currency, subCurrency, "minus", "and", AddressOf EN_Number)
    End Function

    Public Function ToWord_VN(amount As Decimal, currency As String, subCurrency As String) As String
        Return Compose(amount, currency, subCurrency, "âm", "và", AddressOf VN_Number)
    End Function

    Public Function ToWord_RU(amount As Decimal, currency As String, subCurrency As String) As String
        Return Compose(amount, currency, subCurrency, "минус", "и", AddressOf RU_Number)
    End Function

    Private Function Compose(amount As Decimal, currency As String, subCurrency As String, minus As String, conjunction As String,
                             number As Func(Of Long, String)) As String
        Dim cents As Long = CLng(Math.Round(Math.Abs(amount) * 100, MidpointRounding.AwayFromZero))
        Dim whole As Long = cents \ 100
        cents = cents Mod 100
        Dim parts As New List(Of String)
        If amount < 0 AndAlso (whole > 0 OrElse cents > 0) Then parts.Add(minus)
        parts.Add(number(whole))
        If Not String.IsNullOrEmpty(currency) Then parts.Add(currency)
        If cents > 0 AndAlso Not String.IsNullOrEmpty(subCurrency) Then
            parts.Add(conjunction)
            parts.Add(number(cents))
            parts.Add(subCurrency)
        End If
        Dim text As String = String.Join(" ", parts.ToArray())
        Return Char.ToUpper(text(0)) & text.Substring(1)
    End Function

    ''' <summary>Splits a number into groups of three digits, the lowest first.</summary>
    Private Function Groups(value As Long) As List(Of Integer)
        Dim result As New List(Of Integer)
        Do
            result.Add(CInt(value Mod 1000))
            value \= 1000
        Loop While value > 0
        Return result
    End Function

    Private Function EN_Number(value As Long) As String
        If value = 0 Then Return EN_Ones(0)
        Dim words As New List(Of String)
        Dim g = Groups(value)
        For i As Integer = g.Count - 1 To 0 Step -1
            If g(i) = 0 Then Continue For
            Dim hundreds As Integer = g(i) \ 100, rest As Integer = g(i) Mod 100
            If hundreds > 0 Then words.Add(EN_Ones(hundreds) & " hundred")
            If rest >= 20 Then
                words.Add(EN_Tens(rest \ 10) & If(rest Mod 10 > 0, "-" & EN_Ones(rest Mod 10), ""))
            ElseIf rest > 0 Then
                words.Add(EN_Ones(rest))
            End If
            If i > 0 Then words.Add(EN_Scales(i))
        Next
        Return String.Join(" ", words.ToArray())
    End Function

    Private Function VN_Number(value As Long) As String
        If value = 0 Then Return VN_Digits(0)
        Dim words As New List(Of String)
        Dim g = Groups(value)
        For i As Integer = g.Count - 1 To 0 Step -1
            If g(i) = 0 Then Continue For
            ' A group after a higher one reads all three places: 1005 is "một nghìn không trăm linh năm".
            words.Add(VN_Group(g(i), i < g.Count - 1))
            If i > 0 Then words.Add(VN_Scales(i))
        Next
        Return String.Join(" ", words.ToArray())
    End Function

    Private Function VN_Group(value As Integer, full As Boolean) As String
        Dim hundreds As Integer = value \ 100, tens As Integer = (value \ 10) Mod 10, ones As Integer = value Mod 10
        Dim words As New List(Of String)
        If full OrElse hundreds > 0 Then words.Add(VN_Digits(hundreds) & " trăm")
        If tens = 0 Then
            If ones > 0 AndAlso words.Count > 0 Then words.Add("linh")
        ElseIf tens = 1 Then
            words.Add("mười")
        Else
            words.Add(VN_Digits(tens) & " mươi")
        End If
        If ones > 0 Then
            If ones = 1 AndAlso tens >= 2 Then
                words.Add("mốt")
            ElseIf ones = 5 AndAlso tens >= 1 Then
                words.Add("lăm")
            Else
                words.Add(VN_Digits(ones))
            End If
        End If
        Return String.Join(" ", words.ToArray())
    End Function

    Private Function RU_Number(value As Long) As String
        If value = 0 Then Return "ноль"
        Dim words As New List(Of String)
        Dim g = Groups(value)
        For i As Integer = g.Count - 1 To 0 Step -1
            If g(i) = 0 Then Continue For
            Dim hundreds As Integer = g(i) \ 100, rest As Integer = g(i) Mod 100
            If hundreds > 0 Then words.Add(RU_Hundreds(hundreds))
            If rest >= 20 Then
                words.Add(RU_Tens(rest \ 10))
                rest = rest Mod 10
            End If
            If rest > 0 Then
                ' Thousands are feminine: одна тысяча, две тысячи.
                words.Add(If(i = 1 AndAlso rest = 1, "одна", If(i = 1 AndAlso rest = 2, "две", RU_Ones(rest))))
            End If
            If i > 0 Then
                Dim lastTwo As Integer = g(i) Mod 100, last As Integer = g(i) Mod 10
                Dim form As Integer = If(lastTwo >= 11 AndAlso lastTwo <= 14, 2, If(last = 1, 0, If(last >= 2 AndAlso last <= 4, 1, 2)))
                words.Add(RU_Scales(i)(form))
            End If
        Next
        Return String.Join(" ", words.ToArray())
    End Function

End Module
