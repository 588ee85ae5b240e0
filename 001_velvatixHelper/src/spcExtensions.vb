Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Drawing
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text

''' <summary>
''' Members marked Extension can be called as instance methods on their first parameter, such as
''' "A.B.C".Leaf(). The Public fields are module-wide state shared by every caller.
''' </summary>
Public Module spcExtensions
    Public InfoListSize As Integer

    ''' <summary>
    ''' All four patterns treat dot, comma, forward slash and backslash as segment separators;
    ''' commas inside a character class are literal. Root takes the text before the first separator
    ''' and Leaf the text after the last. Family takes the text before the last separator and Child
    ''' the text after the first. For "A.B.C" they give "A", "C", "A.B" and "B.C". The lookahead
    ''' alternative ^ holds only at position 0, so a code with no separator, such as "ABC", gives an
    ''' empty Root but the Leaf "ABC".
    ''' </summary>
    Public Const Regex_Root As String = "^[^\.,\/,\\]*(?=[\.,\/,\\]|^)"
    Public Const Regex_Leaf As String = "(?<=[\.,\/,\\]|^)[^\.,\/,\\]*$"
    Public Const Regex_Family As String = "[A-Z,a-z,0-9,_,\.,\/,\\]+(?=[\.,\/,\\])"
    Public Const Regex_Child As String = "(?<=[\.,\/,\\])[A-Z,a-z,0-9,_,\/,\\,\.]+"

    ''' <summary>
    ''' ToUnicode reads this flag. When it is True, text is returned unchanged; otherwise it goes
    ''' through VniConverter.Convert. Changing it affects every later call.
    ''' </summary>
    Public UsingUnicode As Boolean = False
    Public LockRefRec As Boolean = False
    Public ValueSelectorFullMode As Boolean = True
    Public CacheXLB As Boolean = False

    ''' <summary>
    ''' acquire the Leaf part of node code
    ''' </summary>
    ''' <param name="nodeCode"></param>
    ''' <returns></returns>
    ''' <remarks>Combined with Family(nodeCode) function, the whole actionCode could be retrieved</remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Leaf(nodeCode As String) As String
        ' The result is the last segment of the trimmed code. "Sales/Order.Line" gives "Line", and
        ' a trailing separator, as in "A.B.", gives an empty leaf.
        If String.IsNullOrEmpty(nodeCode) Then Return String.Empty

        Return Regex.Match(nodeCode.Trim(), Regex_Leaf).ToString
    End Function

    ''' <summary>
    ''' acquire Root Node Code
    ''' </summary>
    ''' <param name="nodeCode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Root(nodeCode As String) As String
        ' Only the text before the first separator counts. "A.B.C" gives "A", and a code with no
        ' separator gives an empty string, not the whole code.
        If String.IsNullOrEmpty(nodeCode) Then Return String.Empty

        Return Regex.Match(nodeCode.Trim(), Regex_Root).ToString
    End Function


    ''' <summary>
    ''' Acquire Child Part of node code (start with position 1 )
    ''' </summary>
    ''' <param name="nodeCode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Child(nodeCode As String) As String
        ' Everything after the first separator is returned, separators included, so "A.B.C" gives
        ' "B.C". The match stops at the first character that is not a letter, digit, underscore,
        ' comma or separator, so "A.B C" gives "B".
        If String.IsNullOrEmpty(nodeCode) Then Return String.Empty

        Return Regex.Match(nodeCode.Trim(), Regex_Child).ToString
    End Function

    ''' <summary>
    ''' Format node code as [Parent].[Leaf]
    ''' </summary>
    ''' <param name="nodeCode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function FormatNode(nodeCode As String) As String
        ' A "*" anywhere collapses the code to "*". Otherwise the Parent and the Leaf are boxed:
        ' "A.B.C" has Parent "B" and Leaf "C", giving "[B].[C]". A single segment "C" has an empty
        ' Parent, which BoxBracketWithDot drops, so the result is "[C]".
        If String.IsNullOrEmpty(nodeCode) Then Return String.Empty

        If nodeCode.Contains("*") Then Return "*"

        Return BoxBracketWithDot(Parent(nodeCode)) & BoxBracket(Leaf(nodeCode))
    End Function


    ''' <summary>
    ''' Acquire the Family address, this is very important feature !
    ''' </summary>
    ''' <param name="nodeCode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Family(nodeCode As String) As String
        If String.IsNullOrEmpty(nodeCode) Then Return String.Empty

        ' The greedy run of allowed characters backs off until a separator follows, so the match
        ' ends just before the last separator. "A.B.C" gives "A.B", and a code with no separator
        ' gives an empty string.
        Dim RNValue As String = Regex.Match(nodeCode.Trim(), Regex_Family).ToString.Trim
        Return RNValue
    End Function
    <System.Runtime.CompilerServices.Extension()> _
    Public Function hasFamily(action As String) As Boolean
        ' True when Family finds a non-empty prefix before a separator: "A.B" gives True and "AB"
        ' gives False.
        Return Not String.IsNullOrEmpty(Family(action))
    End Function


    ''' <summary>
    ''' Acquire Parent Address
    ''' </summary>
    ''' <param name="nodeCode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Parent(nodeCode As String) As String
        ' Taking the Leaf of the Family yields the segment just before the last one. "A.B.C" has
        ' Family "A.B" and then Leaf "B". With a single segment the Family is empty, and the Leaf
        ' of an empty string is "".
        If String.IsNullOrEmpty(nodeCode) Then Return String.Empty

        Dim RNValue As String
        Dim FamilyStr As String = Regex.Match(nodeCode.Trim(), Regex_Family).ToString.Trim

        RNValue = Regex.Match(FamilyStr, Regex_Leaf).ToString.Trim
        Return RNValue
    End Function

    Public Function BoxBracket(original As String) As String
        ' The text is trimmed before wrapping, so " x " becomes "[x]". Null or empty text stays
        ' empty, so FormatNode never produces "[]".
        If String.IsNullOrEmpty(original) Then Return String.Empty

        Return "[" & original.Trim & "]"
    End Function
    Public Function RemoveBoxBracket(original As String) As String
        ' At most one leading "[" and one trailing "]" are removed, each independently. "[a]" and
        ' "[a" both give "a", and "[[a]]" gives "[a]".
        Return Regex.Replace(original, "^\[|\]$", String.Empty)
    End Function
    <System.Runtime.CompilerServices.Extension()> _
    Public Function InsideBoxBracket(original As String) As Boolean
        If String.IsNullOrEmpty(original) Then Return False

        ' Both ends must hold, so "[a" returns False.
        Return original.StartsWith("[") AndAlso original.EndsWith("]")
    End Function
    Public Function BoxBracketWithDot(original As String) As String
        If String.IsNullOrEmpty(original) Then Return String.Empty

        ' This is BoxBracket with a trailing dot. An empty part adds nothing to a node that
        ' FormatNode composes.
        Return "[" & original.Trim & "]."
    End Function

    ''' <summary>
    ''' C:\My_Desktop\New_ADDIN\MCA2.xls
    ''' </summary>
    ''' <param name="fullName"></param>
    ''' <returns></returns>
    ''' <remarks>MCA2</remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ShortFileName(fullName As String, Optional Remove_TemplateExt As Boolean = True) As String
        ' The class [^\\|^\/] excludes backslash, forward slash, "|" and "^", and the
        ' right-to-left scan returns the last path segment. The last extension is then cut, and by
        ' default any ".template" is removed, ignoring case. "C:\Dir\Book.template.xls" becomes
        ' "Book.template.xls", then "Book.template", then "Book".
        Dim raw As String = Regex.Replace(Regex.Match(fullName, "[^\\|^\/]+", RegexOptions.RightToLeft).Value, "\.[^\.]+$", String.Empty)
        If Remove_TemplateExt Then
            Return Regex.Replace(raw, "\.template", String.Empty, RegexOptions.IgnoreCase)
        Else
            Return raw
        End If
    End Function

    ''' <summary>
    ''' The full file name is from parameter. This function will take file name out of it.
    ''' </summary>
    ''' <param name="fullName">Such as: C:\My_Desktop\New Folder\testing.template.xls</param>
    ''' <returns>Such as: testing.template.xls</returns>
    ''' <remarks>For FileName Importing, MsgBoxs etc.</remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function FileName(fullName As String) As String
        ' The right-to-left search returns the last run of non-separator characters. A path that
        ' ends with a separator, such as "C:\Dir\", gives "Dir", not an empty name.
        Return Regex.Match(fullName, "[^\\|^\/]+", RegexOptions.RightToLeft).Value
    End Function

    ''' <summary>
    ''' The full file name is from parameter. This function will take file folder out of it.
    ''' </summary>
    ''' <param name="fullName">Such as: C:\My_Desktop\New Folder\testing.template.xls</param>
    ''' <returns>Such as: C:\My_Desktop\New Folder\</returns>
    ''' <remarks>For FileName Importing, MsgBoxs etc.</remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function FolderName(fullName As String) As String
        Dim fileMatch As Match = Regex.Match(fullName, "[^\\|^\/]+", RegexOptions.RightToLeft)

        ' Cutting the FileName match out at its own index leaves the folder with its trailing
        ' separator: "C:\Dir\a.xls" gives "C:\Dir\".
        Return fullName.Remove(fileMatch.Index, fileMatch.Length)
    End Function

    ''' <summary>
    ''' common function to take Code from ID field , for sql server and combox
    ''' </summary>
    ''' <param name="IdString"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function TakeCodeFromID(IdString As String) As String
        If String.IsNullOrEmpty(IdString) Then Return String.Empty
        ' The result is the text after the last colon, or the whole string when there is no colon.
        ' "12:ABC" gives "ABC", and "12:" gives "12", because the search moves back to the last
        ' run without a colon.
        Return Regex.Match(IdString, "[^:]+", RegexOptions.RightToLeft).Value
    End Function

    ''' <summary>
    ''' match:  if the given string is satisfied with a regular expression.
    ''' </summary>
    ''' <param name="the_string">string.</param>
    ''' <param name="regular_expression">the regular expression.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function MatchesRegExp(the_string As String, regular_expression As String, Optional caseFree As Boolean = True) As Boolean
        ' Any exception, from an invalid pattern or a null input string, becomes False. Matching
        ' ignores case by default and is unanchored unless the pattern anchors itself.
        Try
            Dim re As Regex
            If caseFree Then
                re = New Regex(regular_expression, RegexOptions.IgnoreCase)
            Else
                re = New Regex(regular_expression)
            End If
            Return re.IsMatch(the_string)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Split a parameter string "k1=v1&amp;k2=v2" into a dictionary
    ''' </summary>
    ''' <param name="para"></param>
    ''' <returns></returns>
    ''' <remarks>If LowerKey = True, all para Keys will turn into lower case</remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function SplitToParaDic(para As String, Optional ByVal LowerKey As Boolean = True) As Dictionary(Of String, String)
        ' This reads the "k=v&k2=v2" form. A part without "=", or one that
        ' Compressor.IsCompressedString accepts, goes under the empty key, and only the first such
        ' part is kept. The key is the text before the first "=", trimmed and lower-cased by
        ' default. For duplicate keys the first one wins. "ID1&Name=x&name=y&a=b=c" gives {"":
        ' "ID1", "name": "x", "a": "b=c"}.
        Dim RN As New Dictionary(Of String, String)


        For Each part As String In para.Split("&")
            If Compressor.IsCompressedString(part) Then
                If Not RN.ContainsKey(String.Empty) Then RN.Add(String.Empty, part)

            ElseIf Not part.Contains("=") Then
                If Not RN.ContainsKey(String.Empty) Then RN.Add(String.Empty, part)
            Else
                Dim k As String = Regex.Match(part, "[^\=]+").Value.Trim
                If LowerKey Then k = k.ToLower
                ' The lookbehind starts after the first "=", and ".+" needs at least one
                ' character. So "k=" still adds an entry, with an empty value.
                Dim v As String = Regex.Match(part, "(?<=\=).+").Value.Trim
                If Not RN.ContainsKey(k) Then RN.Add(k, v)

            End If
        Next
        Return RN
    End Function

    Public Function SplitToParaDicBySemiColon(para As String, Optional ByVal LowerKey As Boolean = True) As Dictionary(Of String, String)
        ' The rules match SplitToParaDic, but parts are split on ";". "Server=s1;Mode=Fast" gives
        ' {"server": "s1", "mode": "Fast"}.
        Dim RN As New Dictionary(Of String, String)

        For Each part As String In para.Split(";")
            If Compressor.IsCompressedString(part) Then
                If Not RN.ContainsKey(String.Empty) Then RN.Add(String.Empty, part)

            ElseIf Not part.Contains("=") Then
                If Not RN.ContainsKey(String.Empty) Then RN.Add(String.Empty, part)
            Else
                Dim k As String = Regex.Match(part, "[^\=]+").Value.Trim
                If LowerKey Then k = k.ToLower
                Dim v As String = Regex.Match(part, "(?<=\=).+").Value.Trim
                If Not RN.ContainsKey(k) Then RN.Add(k, v)

            End If
        Next
        Return RN
    End Function


    ''' <summary>
    ''' para "c c k=3"
    ''' </summary>
    ''' <param name="para"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SplitToParaDicByByDelimiter(para As String, Optional Delimiter As String = " ") As Dictionary(Of String, String)
        ' Only the first character of Delimiter is used (CChar). A part without "=" becomes its
        ' own key with an empty value, and keys keep their case. "c c k=3" gives {"c": "", "k":
        ' "3"}, with the second "c" skipped. A compressed part is trimmed and stored under the
        ' empty key.
        Dim RN As New Dictionary(Of String, String)

        For Each part As String In para.Split(CChar(Delimiter))
            If Compressor.IsCompressedString(part) Then
                If Not RN.ContainsKey(String.Empty) Then RN.Add(String.Empty, part.Trim)

            ElseIf Not part.Contains("=") Then
                If Not RN.ContainsKey(part.Trim) Then RN.Add(part.Trim, String.Empty)
            Else
                Dim k As String = Regex.Match(part, "[^\=]+").Value.Trim
                Dim v As String = Regex.Match(part, "(?<=\=).+").Value.Trim
                If Not RN.ContainsKey(k) Then RN.Add(k, v)

            End If
        Next
        Return RN
    End Function


    ''' <summary>
    ''' properties extend Dictionary 
    ''' </summary>
    ''' <param name="Original"></param>
    ''' <param name="DecorationDic"></param>
    ''' <param name="NotFoundVariable">if is "-", remove it; if is empty, keep it; else change to NotFoundVariable.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function DecorateWithDictionary(Original As String, _
                                           DecorationDic As Dictionary(Of String, Object), _
                                           Optional CurlyBoxing As Boolean = False, _
                                           Optional NotFoundVariable As String = "") As String
        ' Each [name], or {name} when CurlyBoxing is set, is replaced by its value. The lookup
        ' tries the name as written, then upper-cased, then lower-cased. An unknown name is kept
        ' when NotFoundVariable is empty, removed when it is "-", and otherwise replaced by
        ' NotFoundVariable. An empty or missing dictionary returns the text as is. "Hi [Name]"
        ' with {"NAME": "Ann"} gives "Hi Ann".
        If DecorationDic Is Nothing OrElse DecorationDic.Count = 0 Then Return Original

        ' A placeholder cannot contain brackets, so in "[[a]]" only the inner "[a]" is a
        ' candidate.
        Dim RegexA As String = "\[[^\[\]]+\]"
        Dim RegxExtractor As String = "\[|\]"
        If CurlyBoxing Then
            RegexA = "\{[^\{\}]+\}"
            RegxExtractor = "\{|\}"
        End If
        ' The matches come from the text as it was before any replacement, so values inserted from
        ' the dictionary are never rescanned. String.Replace swaps every copy of a placeholder at
        ' once, so the later matches of a repeated placeholder change nothing.
        For Each m As Match In Regex.Matches(Original, RegexA)
            Dim Variable As String = Regex.Replace(m.Value, RegxExtractor, String.Empty)
            If DecorationDic.ContainsKey(Variable) Then
                ' Each value goes through ToString, so numbers and dates appear in the current
                ' culture's default format.
                Original = (Original.Replace(m.Value, DecorationDic(Variable).ToString))
            ElseIf DecorationDic.ContainsKey(Variable.ToUpper) Then
                Original = (Original.Replace(m.Value, DecorationDic(Variable.ToUpper).ToString))

            ElseIf DecorationDic.ContainsKey(Variable.ToLower) Then
                Original = (Original.Replace(m.Value, DecorationDic(Variable.ToLower).ToString))

            ElseIf NotFoundVariable = "-" Then
                Original = (Original.Replace(m.Value, String.Empty))

            ElseIf Not String.IsNullOrEmpty(NotFoundVariable) Then
                Original = Original.Replace(m.Value, NotFoundVariable)

            End If

        Next

        Return Original
    End Function


    ''' <summary>
    ''' properties extend Dictionary 
    ''' </summary>
    ''' <param name="Original"></param>
    ''' <param name="DecorationDic"></param>
    ''' <param name="NotFoundVariable">if is "-", remove it; if is empty, keep it; else change to NotFoundVariable.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function DecorateWithDictionary(Original As String, _
                                           DecorationDic As Dictionary(Of String, String), _
                                           Optional CurlyBoxing As Boolean = False, _
                                           Optional NotFoundVariable As String = "") As String
        ' This behaves like the Object overload, except that values are used without a ToString
        ' call.
        If DecorationDic Is Nothing OrElse DecorationDic.Count = 0 Then Return Original

        Dim RegexA As String = "\[[^\[\]]+\]"
        Dim RegxExtractor As String = "\[|\]"
        If CurlyBoxing Then
            RegexA = "\{[^\{\}]+\}"
            RegxExtractor = "\{|\}"
        End If
        For Each m As Match In Regex.Matches(Original, RegexA)
            Dim Variable As String = Regex.Replace(m.Value, RegxExtractor, String.Empty)
            If DecorationDic.ContainsKey(Variable) Then
                ' String.Replace with a null value removes the placeholder, so a key mapped to
                ' Nothing erases it.
                Original = (Original.Replace(m.Value, DecorationDic(Variable)))
            ElseIf DecorationDic.ContainsKey(Variable.ToUpper) Then
                Original = (Original.Replace(m.Value, DecorationDic(Variable.ToUpper)))

            ElseIf DecorationDic.ContainsKey(Variable.ToLower) Then
                Original = (Original.Replace(m.Value, DecorationDic(Variable.ToLower)))

            ElseIf NotFoundVariable = "-" Then
                Original = (Original.Replace(m.Value, String.Empty))

            ElseIf Not String.IsNullOrEmpty(NotFoundVariable) Then
                Original = Original.Replace(m.Value, NotFoundVariable)

            End If

        Next

        Return Original
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetBoxedVariables(Original As String, Optional CurlyBoxing As Boolean = False) As List(Of String)
        Dim RN As List(Of String)
        ' The pattern captures the text after each opening bracket up to the next closing one, and
        ' Distinct drops repeats. "[A] x [B] y [A]" gives ["A", "B"].
        Dim Regex As String = "(?<=\[)[^\]]+"
        If CurlyBoxing Then Regex = "(?<=\{)[^\}]+"

        RN = System.Text.RegularExpressions.Regex.Matches(Original, Regex).Cast(Of Match).Select(Function(_m) _m.Value).Distinct.ToList
        If RN Is Nothing Then RN = New List(Of String)

        Return RN
    End Function

    ''' <summary>
    ''' Convert System.Exc
    ''' </summary>
    ''' <param name="ex"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function CreateVelvatixCmdArg(ex As Exception) As velvatixCmdArgs
        ' Every message from the exception and its inner exceptions becomes the alert text,
        ' outermost first, one per line. The exception itself is kept in _bo.
        Dim Exception_Msg As String = String.Empty
        Dump(ex, Exception_Msg)
        Dim RN As New velvatixCmdArgs("Exception")

        RN.Caption = SatResourceProxy.ResStr("Critical Message")
        RN._AlertText = Exception_Msg
        RN._bo = ex
        Return RN
    End Function

    ''' <summary>
    ''' Dump all information including exception inner exception.. to msg
    ''' </summary>
    ''' <param name="ex"></param>
    ''' <param name="msg"></param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Dump(ex As Exception, ByRef msg As String)
        ' Text is appended to msg rather than replacing it, so a caller's existing text stays in
        ' front. The recursion follows InnerException until it reaches Nothing. An outer "A"
        ' wrapping "B" adds "A", a newline, "B" and a newline.
        If ex Is Nothing Then
            Exit Sub
        Else
            msg &= ex.Message & Environment.NewLine
        End If
        Dump(ex.InnerException, msg)
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Function Dump(ex As Csla.Validation.BrokenRulesCollection) As String
        ' Each broken rule becomes one line of the form "Property 'X'(Name):Description", where X
        ' is the ResStr text for the property name. No rules gives an empty string.
        If ex.Count = 0 Then Return String.Empty

        Dim stringArray As String() = ex.Select(Function(itm) String.Format("Property '{0}'({1}):{2}", SatResourceProxy.ResStr(itm.Property), itm.Property, itm.Description)).ToArray()

        Return String.Join(Environment.NewLine, stringArray)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToSunPeriod(_Date As Date) As String
        ' The output is the four-digit year, a literal 0, then the two-digit month, seven
        ' characters in all. Month 3 gives the year followed by "003".
        Return String.Format("{0:0000}0{1:00}", _Date.Year, _Date.Month)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToSunDate(_Date As Date) As String
        ' The output is eight digits, year then month then day, zero-padded.
        Return String.Format("{0:0000}{1:00}{2:00}", _Date.Year, _Date.Month, _Date.Day)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToDateTimeString(_Date As Date) As String
        ' The output is fourteen digits using a 24-hour clock, so the strings sort in time order
        ' as plain text.
        Return String.Format("{0:yyyyMMddHHmmss}", _Date)
    End Function

    Public Function ToTimeString(_Date As Date) As String
        ' The output is six digits: hour (24-hour clock), minute and second.
        Return String.Format("{0:HHmmss}", _Date)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToFinancialAmountStr(dec As Decimal) As String
        ' The pattern is read from velvatixContext on every call, so changing it there changes all
        ' later output.
        Return String.Format("{0:" & Helper.Context.velvatixContext.FormatStr_FinanceAmount & "}", dec)
    End Function
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToBusinessAmountStr(dec As Decimal) As String
        Return String.Format("{0:" & Helper.Context.velvatixContext.FormatStr_BusinessValue & "}", dec)
    End Function

    Public Function ToFinancialAmountWithDC(dec As Decimal) As String
        ' The three sections give positive amounts a "D" suffix, negative amounts a "C" suffix
        ' with no minus sign, and print zero as "-". 1234.5 gives "1,234.50D" and -1234.5 gives
        ' "1,234.50C". 0.5 gives ".50D", because "#" suppresses the leading zero.
        Return String.Format("{0:#,###.00D;#,###.00C;-}", dec)
    End Function

    ''' <summary>
    ''' Common function to format decimal input to customization decimal format.
    ''' </summary>
    ''' <param name="dec"></param>
    ''' <param name="DecPlace">3</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToFormatedStr(dec As Decimal, Optional DecPlace As Byte = 2) As String
        ' Precision is capped at five places. The fraction part of the pattern is whatever
        ' StrUtilities.FitRight returns for "0", DecPlace and "0"c. "#,##0" always shows at least
        ' one integer digit, with group separators.
        DecPlace = Math.Min(DecPlace, 5)
        Return String.Format("{0:#,##0." & StrUtilities.FitRight("0", DecPlace, "0"c) & "}", dec)
    End Function

    Public Function ToDec5Str(dec As Decimal) As String
        ' Up to five decimals are shown, with trailing zeros dropped. Zero prints as an empty
        ' string because every placeholder is "#". 1234.5 gives "1,234.5" and -0.25 gives "-.25".
        Return String.Format("{0:#,###.#####;-#,###.#####;}", dec)
    End Function

    Public Function ToDec3Str(dec As Decimal) As String
        ' This has the same layout as ToDec5Str with three decimals: 2.5 gives "2.5" and zero
        ' gives "".
        Return String.Format("{0:#,###.###;-#,###.###;}", dec)
    End Function

    Public Function Round5(dec As Decimal) As Decimal
        ' Math.Round on Decimal uses banker's rounding. 0.000015 becomes 0.00002, and 0.000025
        ' also becomes 0.00002.
        Return Math.Round(dec, 5)
    End Function

    Public Function RoundD(dec As Decimal, DecimalPlace As Int32) As Decimal
        ' This uses the same banker's rounding. A DecimalPlace outside 0 to 28 throws
        ' ArgumentOutOfRangeException.
        Return Math.Round(dec, DecimalPlace)
    End Function

    ''' <summary>
    ''' Extend Decimal function of Round(_decimal,2).ToString. And Using "," when possible 
    ''' </summary>
    ''' <param name="dec"></param>
    ''' <param name="DecPlace">3</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function TextD(dec As Decimal, DecPlace As Int32) As String
        ' The pattern is the same as in ToFormatedStr, but without the five-place cap.
        Return String.Format("{0:#,##0." & StrUtilities.FitRight("0", DecPlace, "0"c) & "}", dec)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToUnicode(VNIString As String) As String
        ' The result depends on the module-wide UsingUnicode flag, so the same input can convert
        ' differently once that flag changes.
        If UsingUnicode Then
            Return VNIString
        Else
            Return VniConverter.Convert(VNIString)
        End If
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function PascalConv(DBColumnName As String) As String
        ' Any lower-case letter means the name is returned unchanged. Otherwise "CUSTOMER_ID" is
        ' lowered to "customer_id". The first character and each "_x" pair are then upper-cased,
        ' giving "Customer_Id", and the underscores are dropped to give "CustomerId".
        If Regex.Matches(DBColumnName, "[a-z]").Count > 0 Then Return DBColumnName

        Dim RN As String = DBColumnName.ToLower

        'a). Camel - Starting Capse
        Dim _bracketMatches As MatchCollection = Regex.Matches(DBColumnName, "^.{1}|_.{1}")
        For Each m As Match In _bracketMatches
            RN = RN.Remove(m.Index, m.Length)
            RN = RN.Insert(m.Index, m.Value.ToUpper)
        Next
        'b) remove "_"
        Return RN.Replace("_", String.Empty)
    End Function

    Public Function DBColumnName(PascalString As String) As String
        Dim RN As String = PascalString

        Dim _bracketMatches As MatchCollection = Regex.Matches(PascalString, "[A-Z]{1}")
        ' Capitals are processed from last to first, so inserting "_" never shifts an index that
        ' is still to be used, and the first character gets no underscore. "CustomerId" gives
        ' "CUSTOMER_ID". A run of capitals is split per letter, so "MyID" gives "MY_I_D", which
        ' PascalConv turns back into "MyID".
        For i As Integer = 1 To _bracketMatches.Count
            Dim m As Match = _bracketMatches(_bracketMatches.Count - i)
            If m.Index = 0 Then
                Continue For
            End If

            RN = RN.Remove(m.Index, 1)
            RN = RN.Insert(m.Index, "_" & m.Value)
        Next

        Return RN.ToUpper
    End Function

    ''' <summary>
    ''' accept positive / negative integer.
    ''' </summary>
    ''' <param name="IntStr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function isInteger(IntStr As String) As Boolean
        If String.IsNullOrEmpty(IntStr) Then Return False
        ' Only an optional single sign followed by digits passes. Spaces, decimal points and group
        ' separators fail, and there is no range check, so "99999999999" passes.
        Return Regex.IsMatch(IntStr, "^\-[0-9]+$|^\+[0-9]+$|^[0-9]+$")
    End Function


    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToInteger(IntStr As String) As Integer
        If String.IsNullOrEmpty(IntStr) Then Return 0
        Dim RN As Integer
        ' Integer.TryParse uses the current culture and allows surrounding spaces and a sign. On
        ' failure, the trimmed text is checked against the same pattern as isInteger. The match,
        ' or an empty string when there is none, is passed to Nz with 0.
        If Integer.TryParse(IntStr, RN) Then
        Else
            Dim match As String = Regex.Match(IntStr.Trim, "^\-[0-9]+$|^\+[0-9]+$|^[0-9]+$").Value
            Return Nz(match, 0)
        End If
        Return RN
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToBoolean(BooleanStr As String) As Boolean
        If String.IsNullOrEmpty(BooleanStr) Then Return False
        ' The trimmed text must match exactly, ignoring case. "y", "TRUE" and "1" give True, while
        ' "yes", "on" and "2" give False.
        Return MatchesRegExp(BooleanStr.Trim, "^Y$|^True$|^1$")
    End Function

    ''' <summary>
    ''' accept positive / negative decimal.
    ''' </summary>
    ''' <param name="IntStr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function isNumeric(IntStr As String) As Boolean
        If String.IsNullOrEmpty(IntStr) Then Return False
        ' Digits, dots and commas pass in any order and number, with at most one leading sign. So
        ' "1,234.5" and "1.2.3" both pass, while letters, spaces and exponents fail.
        Return Regex.IsMatch(IntStr, "^[0-9,\.,\,]+$|^\-[0-9,\.,\,]+$|^\+[0-9,\.,\,]+$")
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToDecimal(DecStr As String) As Decimal
        Dim RN As Decimal
        If String.IsNullOrEmpty(DecStr) Then Return 0
        ' Decimal.TryParse follows the current culture. On failure, the first match of an optional
        ' minus followed by digits, dots, commas and whitespace goes to SmartFloat.Parse, so
        ' "12.5kg" passes "12.5". Text that starts with a letter gives an empty match.
        If Decimal.TryParse(DecStr, RN) Then
            Return RN
        Else
            Dim floatValue As SmartFloat = SmartFloat.Parse(Regex.Match(DecStr, "[\-]{0,1}[0-9,\.,\,,\s]*").Value)
            Return floatValue.Float
        End If


    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToDouble(DecStr As String) As Double
        Dim RN As Double
        If String.IsNullOrEmpty(DecStr) Then Return 0
        ' The fallback works as in ToDecimal, but the extracted text goes to Nz with 0 instead of
        ' SmartFloat.
        If Double.TryParse(DecStr, RN) Then
            Return RN
        Else
            Return Nz(Regex.Match(DecStr, "[\-]{0,1}[0-9,\.,\,,\s]*").Value, 0)
        End If


    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToClassSchemaName(ClassType As Type) As String
        ' Type.ToString gives the full name, including the namespace. A trailing "Info" in any
        ' case is removed and the rest is upper-cased, so "Ns.CustomerInfo" gives "NS.CUSTOMER".
        Return Regex.Replace(ClassType.ToString(), "Info$", String.Empty, RegexOptions.IgnoreCase).ToUpper
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToText(f As Font) As String
        If f Is Nothing Then Return String.Empty

        ' The registered FontConverter produces the text form that ToFont reads back.
        Dim TC As TypeConverter = TypeDescriptor.GetConverter(GetType(Font))
        Return TC.ConvertToString(f)
    End Function
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToFont(fontString As String) As Font
        If String.IsNullOrEmpty(fontString) Then Return Nothing

        Dim TC As TypeConverter = TypeDescriptor.GetConverter(GetType(Font))
        ' This is the inverse of ToText. Empty text gives Nothing, not a default font.
        Return TC.ConvertFromString(fontString)
    End Function

    ''' <summary>
    ''' remove the control name's preclusive prefix's and suffix's
    ''' </summary>
    ''' <param name="ControlName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function RemoveSuffixOfControl(ControlName As String)
        ' One case-insensitive pass removes a known prefix at the start and a known suffix, with
        ' optional digits, at the end. "btnSave" gives "Save" and "txtNameTextBox2" gives "Name".
        ' Because "mnu" is tried before "mn", "mnuFile" gives "File".
        Return Regex.Replace(ControlName, "^btn|^cmn|^txt|^bts|^lb|^mnu|^mn|^tab|^img|^nav|Label[0-9]*$|KryptonLabel[0-9]*$|KryptonTextBox[0-9]*$|TextBox[0-9]*$", String.Empty, RegexOptions.IgnoreCase).Trim
    End Function

    Public Function ConvertToParameter(list As List(Of String), Optional prefix As String = "", Optional delimiter As String = ",", Optional EmptyValue As String = "") As String
        ' The prefix is added only when there are items. ["a", "b"] with prefix "?" gives "?a,b",
        ' and a null or empty list returns EmptyValue alone.
        If list Is Nothing OrElse list.Count = 0 Then
            Return EmptyValue
        Else
            Return prefix & String.Join(delimiter, list.ToArray)
        End If
    End Function

    Public Function ConvertToSQLParameter(list As List(Of String)) As String
        ' Each item is wrapped in single quotes, with embedded quotes doubled, and Nothing becomes
        ' an empty literal: ["O'Neil", Nothing] gives "'O''Neil',''". An empty list gives "''", so
        ' an IN (...) list built from it still has one item.
        If list Is Nothing OrElse list.Count = 0 Then
            Return "''"
        Else
            Return String.Join(",", list.Select(Function(str) "'" & If(str, String.Empty).Replace("'", "''") & "'").ToArray)
        End If
    End Function

    ''' <summary>
    ''' Insert or Update
    ''' </summary>
    ''' <param name="ParentNode"></param>
    ''' <param name="ChildNode">New Childnode with Unchanged Property Values</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function InsertUpdate(ParentNode As XElement, ChildNode As XElement) As XElement
        Dim UpdatOK As Boolean = False

        ' Descendants searches every depth, and the loop stops at the first element with the same
        ' name in document order. Only the text value is copied: SetValue replaces that element's
        ' content, child elements included, and ChildNode's attributes are not carried over.
        For Each item In ParentNode.Descendants

            If item.Name = ChildNode.Name Then
                item.SetValue(ChildNode.Value)
                UpdatOK = True
                Exit For
            End If

        Next

        If Not UpdatOK Then
            ' When nothing matched, ChildNode becomes a direct child; LINQ to XML clones it if it
            ' already has a parent. Returning ParentNode allows calls to be chained.
            ParentNode.Add(ChildNode)
        End If

        Return ParentNode
    End Function

    Public Function CloneObject(obj As Object) As Object
        ' This makes a deep copy through binary serialization, so every object in the graph must
        ' be serializable or Serialize throws. Position is reset so that Deserialize reads from
        ' the start of what was written.
        Using ms As New MemoryStream()
            Dim bf As New BinaryFormatter()
            bf.Serialize(ms, obj)
            ms.Position = 0
            Dim RN As Object = bf.Deserialize(ms)
            Return RN
        End Using
    End Function
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Base64Serializer(obj As Object) As String
        Using ms As New MemoryStream()
            Dim bf As New BinaryFormatter()
            bf.Serialize(ms, obj)
            ms.Position = 0
            ' Position is reset so the copy starts at the first serialized byte. The bytes then go
            ' to Compressor.Compress, which Base64DeSerializer reverses through
            ' Compressor.Decompress2Bytes.
            Dim bytes As Byte() = GZip.Stream2ByteArray(ms, CInt(ms.Length))
            Return Compressor.Compress(bytes)
        End Using
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function Base64DeSerializer(Base64Str As String) As Object
        ' A Nothing result from Decompress2Bytes is returned as Nothing, not raised as an error.
        Dim bytes As Byte() = Compressor.Decompress2Bytes(Base64Str)
        If bytes Is Nothing Then Return Nothing

        Using ms As New MemoryStream(bytes)
            Dim bf As New BinaryFormatter()
            Dim RN As Object = bf.Deserialize(ms)
            Return RN
        End Using
    End Function

    ''' <summary>
    ''' clone line "English=Vietnamese" into dictionary.
    ''' </summary>
    ''' <param name="org"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function CloneDic(org As Dictionary(Of String, String)) As Dictionary(Of String, String)
        If org Is Nothing Then Return Nothing


        ' This is a shallow copy. The new dictionary uses the default comparer, so a
        ' case-insensitive comparer on org is not carried over.
        Dim RN As New Dictionary(Of String, String)

        For Each itm As KeyValuePair(Of String, String) In org
            RN.Add(itm.Key, itm.Value)
        Next


        Return RN
    End Function


    <System.Runtime.CompilerServices.Extension()> _
    Public Sub InsertUpdate(org As Dictionary(Of String, String), key As String, val As String)
        ' An existing key has its value overwritten, a new key is added, and a null dictionary is
        ' ignored.
        If org Is Nothing Then Exit Sub
        If org.ContainsKey(key) Then
            org(key) = val

        Else
            org.Add(key, val)
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Function Wrapper(row As DataRow, Cols As List(Of String)) As DRWrapper
        Return New DRWrapper(row, Cols)
    End Function

    ''' <summary>
    ''' (%IgnoringCase%) AE13 ==> COLUMN; (%TransitToUppercase%)
    ''' </summary>
    ''' <param name="A1Address"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function A1ToCol1(A1Address As String) As Integer
        ' The whole upper-cased text must be one to three letters followed by digits, so "ae13"
        ' works. "$A$1" and "A1:B2" give -1.
        A1Address = A1Address.ToUpper
        A1Address = Regex.Match(A1Address, STR_A1Address).Value

        If String.IsNullOrEmpty(A1Address) Then Return -1
        Return A1ToColumn(A1Address)
    End Function
    <System.Runtime.CompilerServices.Extension()> _
    Public Function A1ToCol2(A1Address As String) As Integer
        ' This takes the same steps and gives the same results as A1ToCol1.
        A1Address = A1Address.ToUpper
        A1Address = Regex.Match(A1Address, STR_A1Address).Value

        If String.IsNullOrEmpty(A1Address) Then Return -1
        Return A1ToColumn(A1Address)
    End Function

    ''' <summary>
    ''' (%IgnoringCase%)  A13 ==> 13; (%TransitToUppercase%)
    ''' </summary>
    ''' <param name="A1Address"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function A1ToRow1(A1Address As String) As Long
        ' Validation is the same as in A1ToCol1, then only the digits are used: "a13" gives 13,
        ' and text not in A1 form gives -1.
        A1Address = A1Address.ToUpper
        A1Address = Regex.Match(A1Address, STR_A1Address).Value
        If String.IsNullOrEmpty(A1Address) Then Return -1
        Return A1ToRow(A1Address)
    End Function
    <System.Runtime.CompilerServices.Extension()> _
    Public Function A1ToRow2(A1Address As String) As Long
        A1Address = A1Address.ToUpper
        ' This takes the same steps and gives the same results as A1ToRow1.
        A1Address = Regex.Match(A1Address, STR_A1Address).Value
        If String.IsNullOrEmpty(A1Address) Then Return -1
        Return A1ToRow(A1Address)
    End Function


    ''' <summary>
    ''' Limiting the letters to three keeps column numbers between 1 and 18278 ("ZZZ").
    ''' </summary>
    Private Const STR_A1Address As String = "^[A-Z]{1,3}[0-9]+$"

    Private Function A1ToColumn(A1Address As String) As Integer
        Dim nCloumn As Integer
        A1Address = A1Address.ToUpper

        A1Address = Regex.Match(A1Address, "^[A-Z]{1,3}").Value

        ' The conversion is base 26 with A = 1 and no zero digit. Each letter except the last is
        ' added and the total is multiplied by 26. "AE" gives (0 + 1) * 26 = 26, plus E = 5, for
        ' 31. "AAA" gives 26, then (26 + 1) * 26 = 702, plus 1, for 703.
        If Strings.Len(A1Address) > 1 Then
            For i As Integer = 1 To Strings.Len(A1Address) - 1
                nCloumn = (nCloumn + ConverttoInt(Strings.Mid(A1Address, i, 1))) * 26

            Next
            nCloumn = nCloumn + ConverttoInt(Strings.Right(A1Address, 1))
        Else
            nCloumn = ConverttoInt(A1Address)
        End If

        A1ToColumn = nCloumn
    End Function

    Private Function ConverttoInt(chr As String) As Long
        ' The result is the character code minus 64, so "A" is 1 and "Z" is 26.
        Return Strings.Asc(Strings.UCase(chr)) - 64
    End Function

    Private Function A1ToRow(A1Address As String) As Long
        A1Address = A1Address.ToUpper
        ' The first run of digits in the address is handed to Nz with 0.
        A1Address = Regex.Match(A1Address, "[0-9]+").Value
        Return Nz(A1Address, 0)
    End Function


    ''' <summary>
    ''' add the additional dictionary to the original one.
    ''' </summary>
    ''' <param name="Original"></param>
    ''' <param name="Additional"></param>
    ''' <param name="OverrideOriginalValue"></param>
    ''' <returns>original add additional data itm from the additional one</returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Merge(Original As Dictionary(Of String, String), Additional As Dictionary(Of String, String), Optional OverrideOriginalValue As Boolean = False) As Dictionary(Of String, String)
        ' Original is changed in place and returned. If Original is Nothing, Additional itself is
        ' returned, not a copy. Existing keys keep their value unless OverrideOriginalValue is
        ' set. {"a": "1"} merged with {"a": "2", "b": "3"} gives {"a": "1", "b": "3"}, or "a"
        ' becomes "2" with the override.
        If Additional Is Nothing Then Return Original
        If Original Is Nothing Then Return Additional

        For Each kvp As KeyValuePair(Of String, String) In Additional
            If Not Original.ContainsKey(kvp.Key) Then
                Original.Add(kvp.Key, kvp.Value)
            ElseIf OverrideOriginalValue Then
                Original(kvp.Key) = kvp.Value
            End If

        Next
        Return Original
    End Function
    <System.Runtime.CompilerServices.Extension()> _
    Public Function DumpToString(theDic As Dictionary(Of String, String)) As String
        ' Each pair becomes "key='k', value='v'" followed by a newline.
        If theDic Is Nothing Then Return String.Empty
        Dim RN As String = String.Empty
        For Each kvp As KeyValuePair(Of String, String) In theDic
            RN &= String.Format("key='{0}', value='{1}'{2}", kvp.Key, kvp.Value, Environment.NewLine)
        Next
        Return RN
    End Function

    ''' <summary>
    ''' Convert Dictionary to ParametersString
    ''' 1).Human Readable(not compressed)
    ''' 2).Hyper Parameters as first line should't contains = tag
    ''' </summary>
    ''' <param name="theDic"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToParametersString(theDic As Dictionary(Of String, String)) As String
        If theDic Is Nothing OrElse theDic.Count = 0 Then Return String.Empty
        Dim RN As String = String.Empty
        ' Pairs are joined as "k=v" with "&", in the dictionary's enumeration order. A lone entry
        ' with an empty key and an empty value gives "=", which is returned as empty text.
        Dim allKVs As String() = theDic.Select(Function(itm) String.Format("{0}={1}", itm.Key, itm.Value)).ToArray
        RN = String.Join("&", allKVs)
        If RN = "=" Then Return String.Empty
        Return RN
    End Function

    ''' <summary>
    ''' Assuming that the Word BEFORE the First "=" Symbol is a defaultValue
    ''' RULE OF ID4 System
    ''' </summary>
    ''' <param name="theDic"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function DefaultValue(theDic As Dictionary(Of String, String)) As String
        If theDic Is Nothing Then Return String.Empty

        ' The preference order is "id", "Id", "ID", then the empty key that the splitters use for
        ' a part without "=", then the first value enumerated. SplitToParaDic("X1&id=7") leads to
        ' "7", and "X1&a=2" leads to "X1".
        If theDic.ContainsKey("id") Then Return theDic("id")
        If theDic.ContainsKey("Id") Then Return theDic("Id")
        If theDic.ContainsKey("ID") Then Return theDic("ID")

        If theDic.ContainsKey("") Then Return theDic("")
        If theDic.Count > 0 Then Return theDic.Values.ElementAtOrDefault(0)

        Return String.Empty
    End Function


    <System.Runtime.CompilerServices.Extension()> _
    Public Function CopyToLowerCaseDic(theDic As Dictionary(Of String, String)) As Dictionary(Of String, String)
        If theDic Is Nothing Then Return Nothing
        ' An empty dictionary comes back as the same instance, while a non-empty one is copied.
        ' When keys collide after lowering, the first pair enumerated wins: {"Name": "a", "NAME":
        ' "b"} gives {"name": "a"}.
        If theDic.Count = 0 Then Return theDic
        Dim RN As New Dictionary(Of String, String)
        For Each kvp As KeyValuePair(Of String, String) In theDic
            If Not RN.ContainsKey(kvp.Key.ToLower) Then RN.Add(kvp.Key.ToLower, kvp.Value)
        Next
        Return RN
    End Function
    ''' <summary>
    ''' If theDic contains key return the corresponding Value, otherwise return the EmptyValue.
    ''' </summary>
    ''' <param name="theDic"></param>
    ''' <param name="key"></param>
    ''' <param name="EmptyValue">Empty</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetValueByKey(theDic As Dictionary(Of String, String), key As String, EmptyValue As String) As String
        If theDic Is Nothing Then Return EmptyValue
        ' The key lookup follows theDic's own comparer, so case sensitivity depends on how theDic
        ' was created.
        If theDic.ContainsKey(key) Then Return theDic(key) Else Return EmptyValue
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ExtractFiltersFromDictionary(OriginalDic As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim RN As New Dictionary(Of String, String)

        If OriginalDic IsNot Nothing Then
            For Each kvp As KeyValuePair(Of String, String) In OriginalDic
                ' Keys that start with "f_" are copied with that prefix stripped, so {"f_status":
                ' "1", "page": "2"} gives {"status": "1"}.
                If MatchesRegExp(kvp.Key, "^f_") Then RN.Add(Regex.Replace(kvp.Key, "^f_", String.Empty), kvp.Value)
            Next
        End If
        Return RN
    End Function

    ''' <summary>
    ''' Transfering Image to Byte array
    ''' </summary>
    ''' <param name="img"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Image2Bytes(img As System.Drawing.Image) As Byte()
        Dim RN As Byte() = Nothing
        Using ms As New System.IO.MemoryStream()
            ' The output is always PNG, whatever the image's own format. The bytes are read after
            ' Save has finished writing.
            img.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
            RN = ms.ToArray()
        End Using
        Return RN
    End Function

    ''' <summary>
    ''' Transfering Image to ImageBased64String 
    ''' </summary>
    ''' <param name="img"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToBase64String(img As System.Drawing.Image, format As System.Drawing.Imaging.ImageFormat) As String
        If img Is Nothing Then Return String.Empty

        Using ms As New System.IO.MemoryStream()
            ' The output is plain Base64 of the saved bytes, with no data-URI prefix. A Nothing
            ' image gives an empty string.
            img.Save(ms, format)
            Return Convert.ToBase64String(ms.ToArray())

        End Using
    End Function
    ''' <summary>
    ''' Transfering ImageBase64String to Image
    ''' </summary>
    ''' <param name="ImageBase64Str"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToImg(ImageBase64Str As String) As System.Drawing.Image
        Dim Rn As System.Drawing.Image = Nothing
        Try


            ' Empty text gives Nothing, and any failure while decoding the Base64 or reading the
            ' image also gives Nothing.
            If Not String.IsNullOrEmpty(ImageBase64Str) Then

                ' The stream is not disposed, because an Image created by FromStream needs its
                ' stream to stay open for the Image's lifetime.
                Dim ms As New System.IO.MemoryStream(System.Convert.FromBase64String(ImageBase64Str))
                Rn = System.Drawing.Image.FromStream(ms)
            End If
        Catch ex As Exception
            Rn = Nothing
        End Try
        Return Rn
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function MakeSureGreaterThan(Value As Integer, minValue As Integer) As Integer
        ' The value is clamped from below: 3 with a minimum of 5 gives 5, and a value equal to the
        ' minimum is returned as is.
        If Value < minValue Then Return minValue
        Return Value
    End Function


    <System.Runtime.CompilerServices.Extension()> _
    Public Function MakeSureLessThan(Value As Integer, maxValue As Integer) As Integer
        If Value > maxValue Then Return maxValue
        Return Value
    End Function
    <System.Runtime.CompilerServices.Extension()> _
    Public Function MakeSureBetween(Value As Integer, minValue As Integer, maxValue As Integer) As Integer
        ' The minimum is applied first and the maximum last, so when minValue exceeds maxValue the
        ' result is maxValue. 5 with bounds 10 and 3 becomes 10, then 3.
        Return MakeSureLessThan(MakeSureGreaterThan(Value, minValue), maxValue)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function MakeSureGreaterThan(Value As Decimal, minValue As Decimal) As Decimal
        If Value < minValue Then Return minValue
        Return Value
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function MakeSureLessThan(Value As Decimal, maxValue As Decimal) As Decimal
        If Value > maxValue Then Return maxValue
        Return Value
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function MakeSureBetween(Value As Decimal, minValue As Decimal, maxValue As Decimal) As Decimal
        ' The bounds are applied in the same order as in the Integer overload.
        Return MakeSureLessThan(MakeSureGreaterThan(Value, minValue), maxValue)
    End Function

    ''' <summary>
    ''' In most cases, this Type is satisfying Enumberable(Of T) Interfaces ==> GetGenericArguments()?.First
    ''' or IList, or is Array
    ''' </summary>
    ''' <param name="ListType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()>
    Public Function GetGenericType(ListType As System.Type) As System.Type
        If ListType Is Nothing Then Return Nothing
        ' Arrays are checked first, so Integer() gives Integer directly.
        If GetType(Array).IsAssignableFrom(ListType) Then Return ListType.GetElementType

        ' This branch covers a type that is IEnumerable(Of T) itself; other types are searched
        ' through their interfaces below.
        If ListType.IsGenericType AndAlso ListType.GetGenericTypeDefinition() Is GetType(IEnumerable(Of )) Then
            Return ListType.GetGenericArguments()(0)
        End If

        ' The first IEnumerable(Of T) found among the interfaces decides the result. List(Of
        ' Customer) gives Customer, Dictionary(Of K, V) gives KeyValuePair(Of K, V), and String
        ' gives Char. A type with none, such as ArrayList, is returned unchanged.
        Dim RN As System.Type = ListType.GetInterfaces.Where(Function(int) int.IsGenericType AndAlso int.GetGenericTypeDefinition() Is GetType(IEnumerable(Of ))).Select(Function(int) int.GetGenericArguments()(0)).FirstOrDefault

        If RN IsNot Nothing Then Return RN

        Return ListType


    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function Dump(table As DataTable) As String
        Dim RN As New StringBuilder
        ' Any exception while building the text is swallowed, so the text gathered up to the
        ' failing point is returned.
        Try
            If table Is Nothing Then
                RN.Append("No Data")
            Else
                ' The output is a "Start Table name:" line, the column names joined by " | ", and
                ' one line per row with each cell passed through DNz with String.Empty. It ends
                ' with "End Table". A null table gives "No Data".
                Dim cols As Integer = table.Columns.Count
                RN.AppendFormat("Start Table {0}:", table.TableName)
                RN.AppendLine()
                RN.AppendLine(String.Join(" | ", table.Columns.Cast(Of DataColumn).Select(Function(col) col.ColumnName).ToArray))
                For Each r As DataRow In table.Rows
                    Dim st As New List(Of String)
                    For i As Integer = 0 To cols - 1
                        st.Add(DNz(r(i), String.Empty))
                    Next
                    RN.AppendLine(String.Join(" | ", st.ToArray))
                Next
                RN.AppendLine("End Table")
            End If

        Catch ex As Exception

        End Try
        Return RN.ToString
    End Function

End Module
