' Holds string helpers and a small text logger. StrUtilities provides regex and SQL fragment
' constants and table-driven character converters, where Uni2Eng uses FindCode and Uni2Vni and
' Vni2Eng use parallel lists. It also provides null and empty defaults, the fixed-width padding
' that Fill builds on, and numbering and number-format helpers. TextLogger gathers timestamped
' lines in a StringBuilder under one lock: one buffer per session for web clients, one shared
' buffer otherwise. Flush appends that buffer to a per-user file in a Log folder under the user
' folder, then empties it. Log(DataTable), Log(Exception) and TraceLog flush at once, while the
' other Log and Debug calls only buffer until Flush runs.
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.IO
Imports velvatix.Helper.Context
Imports System.Web

Public Module StrUtilities

    ''' <summary>
    ''' Two spaces, not a tab character.
    ''' </summary>
    Public Const Tab As String = "  "
    Public Const Space As String = " "

    ''' <summary>
    ''' Matches text that starts with "*=" or "^=".
    ''' </summary>
    Public Const Wildcard_Signature As String = "^[\*][=]|^[\^][=]"
    ''' <summary>
    ''' Matches only the exact text "!".
    ''' </summary>
    Public Const Empty_Text As String = "^!$"
    Public Const Comma As String = ","
    Public Const LastComma As String = "[\,]$"

    'SQL Strings
    Public Const STR_SELECT As String = "SELECT "
    Public Const STR_FROM As String = " FROM "
    Public Const STR_GROUPBY As String = " GROUP BY "
    Public Const STR_WHERE As String = " WHERE "
    Public Const STR_DOT As String = "."
    Public Const STR_LEFTOUTERJOIN As String = "LEFT OUTER JOIN "

    ''' <summary>
    ''' Separators are dot, slash, backslash and comma, since the commas inside each class are
    ''' literal members. For "a.b.c" the root is "a". For text with no separator, the greedy run
    ''' cannot be followed by a separator, so it backtracks to an empty match at the start.
    ''' </summary>
    Public Const Regex_Root As String = "^[^\.,\/,\\]*(?=[\.,\/,\\]|^)"
    ''' <summary>
    ''' For "a.b.c" the leaf is "c". Text with no separator is returned whole, because the
    ''' lookbehind accepts the start of the string.
    ''' </summary>
    Public Const Regex_Leaf As String = "(?<=[\.,\/,\\]|^)[^\.,\/,\\]*$"
    ''' <summary>
    ''' Greedy up to the last separator: "a.b.c" gives "a.b".
    ''' </summary>
    Public Const Regex_Family As String = "[A-Z,a-z,0-9,_,\.,\/,\\]+(?=[\.,\/,\\])"
    ''' <summary>
    ''' Everything after the first separator: "a.b.c" gives "b.c".
    ''' </summary>
    Public Const Regex_Child As String = "(?<=[\.,\/,\\])[A-Z,a-z,0-9,_,\/,\\,\.]+"

    ''' <summary>
    ''' Gates VNI2UniCode; while False, text is returned unconverted.
    ''' </summary>
    Public ConvertVNI2Unicode As Boolean = False

    ' Chuyen Vietnamese Font sang Unicode Font
    Public Function VNI2UniCode(ByVal VNiString As String) As String
        ' When unicode is already in use, the input is returned untouched, whatever
        ' ConvertVNI2Unicode says.
        Dim bUseUnicode As Boolean = spcExtensions.UsingUnicode
        If bUseUnicode Then Return VNiString

        If ConvertVNI2Unicode Then
            Return VniConverter.Convert(VNiString)
        End If

        Return VNiString

    End Function

    Function Uni2Eng(ByVal UnicodeString As String) As String
        Dim strU2E As String = String.Empty, CharsList() As String
        Dim PointAt As Integer
        Dim TempS As String
        Dim loc As Integer
        ' CharsList is indexed by the slot number that FindCode reports in TempS, so the two lists
        ' must stay in the same order.
        CharsList = Split("a,a,a,a,a,a,a,a,a,a,a,a,a,a,a,a,a,e,e,e,e,e,e,e,e,e,e,e,i,i,i,i,i,o,o,o,o,o,o,o,o,o,o,o,o,o,o,o,o,o,u,u,u,u,u,u,u,u,u,u,u,y,y,y,y,y,d,A,A,A,A,A,A,A,A,A,A,A,A,A,A,A,A,A,E,E,E,E,E,E,E,E,E,E,E,I,I,I,I,I,O,O,O,O,O,O,O,O,O,O,O,O,O,O,O,O,O,U,U,U,U,U,U,U,U,U,U,U,Y,Y,Y,Y,Y,D", ",")
        ' A run of fixed 4-digit codes; FindCode only accepts matches that start on a 4-character
        ' boundary.
        TempS = "02250224784302277841025978557857785978617863022678457847784978517853023302327867786978650234787178737875787778790237023678810297788302430242788702457885024478897891789378957897041778997901790379057907025002497911036179090432791379157917791979210253792379277929792502730193019278420195784002587854785678587860786201947844784678487850785202010200786678687864020278707872787478767878020502047880029678820211021078860213788402127888789078927894789604167898790079027904790602180217791003607908043179127914791679187920022179227926792879240272"
        For PointAt = 1 To Len(UnicodeString)
            ' Characters at or below 127 are always copied as they are, even if their code appears
            ' in the table.
            If FindCode(TempS, AscW(Mid$(UnicodeString, PointAt, 1))) > 0 And AscW(Mid$(UnicodeString, PointAt, 1)) > 127 Then
                ' FindCode returns a 1-based position of the form 1, 5, 9 and so on. Integer
                ' division by 4 turns that into slot 0, 1, 2, so position 9 selects CharsList(2).
                loc = FindCode(TempS, AscW(Mid$(UnicodeString, PointAt, 1))) \ 4
                strU2E = strU2E + CharsList(loc)
            Else
                strU2E = strU2E + Mid(UnicodeString, PointAt, 1)
            End If
        Next

        Return strU2E
    End Function

    Private Function FindCode(ByVal table As String, ByVal code As Integer) As Integer
        ' Codes above 9999 format to five digits and are rejected on the next line, so those
        ' characters fall through to the copy branch.
        Dim key As String = code.ToString("0000")
        If key.Length <> 4 Then Return 0
        Dim pos As Integer = InStr(table, key)
        ' InStr may find the key straddling two codes, so the search resumes one character later
        ' until the hit is aligned to a code boundary or no hit is left.
        Do While pos > 0 AndAlso (pos - 1) Mod 4 <> 0
            pos = InStr(pos + 1, table, key)
        Loop
        Return pos
    End Function
    Function Vni2Eng(ByVal str As String) As String
        Dim strU2E As String
        Dim CharsList() As String
        Dim CharacterVNI As String = "aù,aø,aû,aõ,aï,aâ,aá,aà,aä,aå,aã,aê,aè,aé,aú,aü,aë,AÙ,AØ,AÛ,AÕ,AÏ,AÂ,AÀ,AÁ,AÅ,AÃ,AÄ,AÊ,AÈ,AÉ,AÚ,AÜ,AË,eø,eù,eû,eõ,eï,eâ,eà,eá,eå,eã,eä,EØ,EÙ,EÛ,EÕ,EÏ,EÂ,EÀ,EÁ,EÅ,EÃ,EÄ, ì, í, æ, ó, ò, Ì, Í ,Æ, Ó, Ò,oâ,oà,oá,oå,oã,oä,oà,oá,oå,oã,oä,ô,ôø,ôù,ôû,ôõ,ôï,OØ,OÙ,OÛ,OÕ,OÏ,OÀ,OÀ,OÁ,OÅ,OÃ,OÄ,Ô,ÔØ,ÔÙ,ÔÛ,ÔÕ,ÔÏ,uø,uù,uû,uõ,uï,ö,öø,öù,öû,öõ,öï, UØ,UÙ,UÛ,UÕ,UÏ, Ö,ÖØ,ÖÙ,ÖÛ,ÖÕ,ÖÏ," & _
            "yø,yù,yû,yõ,î,YØ,YÙ,YÛ,YÕ,Î,ñ,Ñ".Replace(" ", String.Empty)
        Dim CharacterEng As String = " a, a, a, a, a, a, a, a, a, a, a, a, a, a, a, a, a, A, A, A, A, A, A, A, A, A, A, A, A, A, A, A, A, A, e, e, e, e, e, e, e, e, e, e, e, E, E, E, E, E, E, E, E, E, E, E, i, i, i, i, i, I, I, I, I, I, o, o, o, o, o, o, o, o, o, o, o,o, o, o, o, o, o, O, O, O, O, O, O, O, O, O, O, O,O, O, O, O, O, O, u, u, u, u, u, u, u, u, u, u, u, U, U, U, U, U, U, U, U, U, U, U," & _
            " y, y, y, y,y, Y, Y, Y, Y, Y,d,D".Replace(" ", String.Empty)

        Dim PointAt As Integer, loc As Integer
        CharsList = Split(CharacterEng, ",")

        strU2E = String.Empty

        For PointAt = 1 To Len(str)

            ' A single character followed by a space is tried first, then the two-character pair
            ' starting here. The found position divided by 3 gives the CharsList index, which
            ' assumes entries sit in three-character slots.
            If InStr(CharacterVNI, Mid(str, PointAt, 1) & " ") > 0 Then
                strU2E = strU2E & CharsList(InStr(CharacterVNI, Mid(str, PointAt, 1) & " ") \ 3)
            Else
                If InStr(CharacterVNI, Mid(str, PointAt, 2)) > 0 Then
                    strU2E = strU2E & CharsList(InStr(CharacterVNI, Mid(str, PointAt, 2)) \ 3)
                    ' A matched pair consumes two input characters, so the loop index is moved
                    ' past the second one.
                    PointAt = PointAt + 1
                End If
            End If
            ' The current character is copied when it is absent from the VNI list or is one of the
            ' listed plain letters or a space.
            If InStr(CharacterVNI, Mid(str, PointAt, 1)) = 0 Or _
                InStr("a,A,e,E,o,O,u,U,y,Y, ", Mid(str, PointAt, 1)) > 0 Then

                strU2E = strU2E + Mid(str, PointAt, 1)
            End If
        Next

        Vni2Eng = strU2E
    End Function
    Public Function Uni2Vni(ByVal UniStr As String) As String
        ' dic and codes are parallel arrays; the entry at index j of dic is replaced by the entry
        ' at index j of codes.
        Dim dic() As Integer = {7845, 7847, 7849, 7851, 7853, 226, 7843, 227, 7841, 7855, 7857, 7859, _
              7861, 7863, 259, 250, 249, 7911, 361, 7909, 7913, 7915, 7917, 7919, _
              7921, 432, 7871, 7873, 7875, 7877, 7879, 234, 233, 232, 7867, 7869, _
              7865, 7889, 7891, 7893, 7895, 7897, 7887, 245, 7885, 7899, 7901, 7903, _
              7905, 7907, 417, 237, 236, 7881, 297, 7883, 253, 7923, 7927, 7929, 7925, _
              273, 7844, 7846, 7848, 7850, 7852, 194, 7842, 195, 7840, 7854, 7856, 7858, _
              7860, 7862, 258, 218, 217, 7910, 360, 7908, 7912, 7914, 7916, 7918, 7920, _
              431, 7870, 7872, 7874, 7876, 7878, 202, 201, 200, 7866, 7868, 7864, 7888, _
              7890, 7892, 7894, 7896, 7886, 213, 7884, 7898, 7900, 7902, 7904, 7906, 416, _
              205, 204, 7880, 296, 7882, 221, 7922, 7926, 7928, 7924, 272, 225, 224, 244, _
              243, 242, 193, 192, 212, 211, 210}
        Dim codes() As String = {"aá", "aà", "aå", "aã", "aä", "aâ", "aû", "aõ", "aï", _
              "aé", "aè", "aú", "aü", "aë", "aê", "uù", "uø", "uû", "uõ", "uï", "öù", _
              "öø", "öû", "öõ", "öï", "ö", "eá", "eà", "eå", "eã", "eä", "eâ", "eù", _
              "eø", "eû", "eõ", "eï", "oá", "oà", "oå", "oã", "oä", "oû", "oõ", "oï", _
              "ôù", "ôø", "ôû", "ôõ", "ôï", "ô", "í", "ì", "æ", "ó", "ò", "yù", "yø", _
              "yû", "yõ", "î", "ñ", "AÁ", "AÀ", "AÅ", "AÃ", "AÄ", "AÂ", "AÛ", "AÕ", _
              "AÏ", "AÉ", "AÈ", "AÚ", "AÜ", "AË", "AÊ", "UÙ", "UØ", "UÛ", "UÕ", "UÏ", _
              "ÖÙ", "ÖØ", "ÖÛ", "ÖÕ", "ÖÏ", "Ö", "EÁ", "EÀ", "EÅ", "EÃ", "EÄ", "EÂ", _
              "EÙ", "EØ", "EÛ", "EÕ", "EÏ", "OÁ", "OÀ", "OÅ", "OÃ", "OÄ", "OÛ", "OÕ", _
              "OÏ", "ÔÙ", "ÔØ", "ÔÛ", "ÔÕ", "ÔÏ", "Ô", "Í", "Ì", "Æ", "Ó", "Ò", "YÙ", _
              "YØ", "YÛ", "YÕ", "Î", "Ñ", "aù", "aø", "oâ", "où", "oø", "AÙ", "AØ", _
              "OÂ", "OÙ", "OØ"}

        Dim sb As New StringBuilder()
        Dim c As String, i As Integer, j As Integer
        For i = 0 To UniStr.Length - 1
            c = UniStr(i).ToString()
            ' A linear scan of indexes 0 through 133 for each input character, so both arrays must
            ' hold at least 134 entries. Characters with no match are appended unchanged.
            For j = 0 To 133
                If UniStr(i) = Convert.ToChar(dic(j)) Then
                    c = codes(j)
                    Exit For
                End If
            Next
            sb.Append(c)
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Extension method: treats both Nothing and "" as empty, for example "".Nz("x") gives "x".
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Nz(ByVal source As String, ByVal valueIfEmpty As String) As String
        If String.IsNullOrEmpty(source) Then
            Return valueIfEmpty
        End If

        Return source
    End Function

    ''' <summary>
    ''' Also covers DBNull from data rows, returning the default instead of the DBNull text.
    ''' </summary>
    Public Function DNz(ByVal source As Object, ByVal valueIfEmpty As String) As String
        If source Is Nothing OrElse IsDBNull(source) Then
            Return valueIfEmpty
        Else
            Return source.ToString()
        End If
    End Function

    ''' <summary>
    ''' StartFillingAt is 1-based. DB_Str "abc", start 5, length 3, data "XY": padded to "abc    ",
    ''' three characters removed at index 4, then "XY " is inserted, giving "abc XY ".
    ''' </summary>
    Public Sub Fill(ByRef DB_Str As String, ByVal StartFillingAt As Integer, ByVal FillingLen As Integer, ByVal DataStr As String, _
         Optional ByVal filler As Char = " "c)

        If FillingLen = 0 Then
            Return
        End If

        ' Pads DB_Str first, so writing past its end never makes Remove or Insert go out of range.
        Dim OrgLen As Integer = Math.Max(StartFillingAt + FillingLen - 1, DB_Str.Length)
        DB_Str = DB_Str.PadRight(OrgLen)

        Dim RemovingLen As Integer = Math.Min(DB_Str.Length - StartFillingAt + 1, FillingLen)
        DB_Str = DB_Str.Remove(StartFillingAt - 1, RemovingLen)

        ' A Nothing DataStr becomes "", so the field is filled entirely with the filler.
        DB_Str = DB_Str.Insert(StartFillingAt - 1, Fit(Nz(DataStr, String.Empty), RemovingLen, filler))

    End Sub
    Private Function Fit(ByVal Str As String, ByVal len As Integer, Optional ByVal filler As Char = " "c) As String
        ' Pads, then cuts to exactly len: "ab" with 4 gives "ab  ", and "abcdef" with 3 gives
        ' "abc".
        Return Str.PadRight(len, filler).Substring(0, len)
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function FitRight(ByVal Str As String, ByVal len As Integer, Optional ByVal filler As Char = " "c) As String
        Return Str.PadRight(len, filler).Substring(0, len)
    End Function

    Public Function FitLeft(ByVal Str As String, ByVal len As Integer, Optional ByVal filler As Char = " "c) As String
        ' Padding is on the left but the cut still keeps the leftmost characters. "7" with 3 and
        ' "0" gives "007", while "12345" with 3 gives "123".
        Return Str.PadLeft(len, filler).Substring(0, len)
    End Function

    Public Function Shorten(ByVal Str As String, ByVal len As Integer, Optional ByVal filler As String = "...") As String
        ' Cuts to len and trims, so "hello world" with len 6 becomes "hello" before the filler is
        ' added, giving "hello...".
        Dim Result As String = FitRight(Str, len, " "c).Trim

        ' Only text longer than len gets the filler, whatever its last kept character.
        ' Text exactly len long is kept as is: "abc" with len 3 gives "abc".
        If Str.Length > len Then    'Too long, so, shorten it
            Return Result & filler
        End If

        Return Result
    End Function

    Public Function GuessNextString(ByVal CurrentStr As String) As String
        ' RightToLeft finds the last run of digits. CInt throws OverflowException for runs beyond
        ' the Integer range.
        Dim m As Match = Regex.Match(CurrentStr, "[0-9]+", RegexOptions.RightToLeft)
        If m.Success Then
            Dim Guess As Integer = CInt(m.Value) + 1
            ' Keeps leading zeros and widens when the number grows: "009" becomes "010", and "99"
            ' becomes "100".
            Dim len As Integer = Math.Max(m.Value.Length, Guess.ToString().Length)
            Dim NewInt As String = String.Format("{0:" & FitLeft("0", len, "0"c) & "}", Guess)
            ' The replacement is anchored at the end, so "INV009" gives "INV010". Text whose last
            ' digits are not at the end, like "A12B", comes back unchanged.
            Return Regex.Replace(CurrentStr, m.Value & "$", NewInt, RegexOptions.RightToLeft)
        Else
            ' Text without digits gets a "1" appended: "ABC" gives "ABC1".
            Return CurrentStr & "1"
        End If

    End Function

    ''' <summary>
    ''' With 2 decimal places the result is "#,###.00D;#,###.00C;-". The negative section prints no
    ''' minus sign; the C suffix marks the value instead.
    ''' </summary>
    Public Function getDCFormat() As String
        ' Positive values get "D", negative values get "C", zero shows "-"
        Return "#,###." & "".PadRight(velvatixContext.DecimalPlaces(), "0"c) & "D;#,###." & "".PadRight(velvatixContext.DecimalPlaces(), "0"c) & "C;-"
    End Function
End Module

''' <summary>
''' Used to debug something
''' </summary>
Public Class TextLogger

    ''' <summary>
    ''' Web clients get one buffer per session, other clients share one buffer; messages
    ''' collect there until Flush writes them out.
    ''' </summary>
    Private Shared _content As StringBuilder = Nothing
    ''' <summary>
    ''' Last part of every log file name built by GetToDayLogFileName and Flush.
    ''' </summary>
    Private Shared _fileName As String = "Log.txt"
    ''' <summary>
    ''' Guards every buffer access: AddLine, Flush and Text.
    ''' </summary>
    Private Shared ReadOnly _sync As New Object()
    Private Const SessionKey As String = "TextLogger.Content"

    ''' <summary>
    ''' Web clients keep their buffer in session state, so each session logs separately; the buffer
    ''' is created lazily on first use. Callers hold _sync while using the result.
    ''' </summary>
    Private Shared Function Content() As StringBuilder
        If velvatixContext.IsWebClient() Then
            Dim sb As StringBuilder = TryCast(HttpContext.Current.Session(SessionKey), StringBuilder)
            If sb Is Nothing Then
                sb = New StringBuilder()
                HttpContext.Current.Session(SessionKey) = sb
            End If
            Return sb
        End If

        If _content Is Nothing Then
            _content = New StringBuilder()
        End If

        Return _content
    End Function

    ''' <summary>
    ''' Builds the same path that Flush writes to, creating the Log folder if needed. Web files are
    ''' keyed by session ID, other files by the date from ToSunDate.
    ''' </summary>
    Public Overloads Shared Function GetToDayLogFileName() As String
        Dim fs As Microsoft.VisualBasic.MyServices.FileSystemProxy = My.Computer.FileSystem
        Dim filePath As String = fs.CombinePath(FileRepository.UserFolder, "Log")
        If Not fs.DirectoryExists(filePath) Then
            fs.CreateDirectory(filePath)
        End If

        If velvatixContext.IsWebClient() Then
            filePath = fs.CombinePath(filePath, String.Format("VELVATIX_{0}_{1}_{2}", _
                            velvatixContext.CurrentUserCode, HttpContext.Current.Session.SessionID, _
                            _fileName))
        Else
            filePath = fs.CombinePath(filePath, String.Format("VELVATIX_{0}_{1}_{2}", _
                           velvatixContext.CurrentUserCode, Microsoft.VisualBasic.DateAndTime.Today.ToSunDate, _
                           _fileName))
        End If


        Return filePath
    End Function

    Private Shared Sub AddLine(ByVal line As String)
        SyncLock _sync
            Content().AppendLine(line)
        End SyncLock
    End Sub

    Public Overloads Shared Sub Flush()
        SyncLock _sync
        ' The whole flush runs under the lock, so lines added meanwhile wait and are not lost when
        ' the buffer is cleared.
        Dim txt As String = Content.ToString()
        If String.IsNullOrEmpty(txt) Then
            Return
        End If

        Dim fs As Microsoft.VisualBasic.MyServices.FileSystemProxy = My.Computer.FileSystem
        Dim filePath As String = fs.CombinePath(FileRepository.UserFolder, "Log")
        If Not fs.DirectoryExists(filePath) Then
            fs.CreateDirectory(filePath)
        End If

        If velvatixContext.IsWebClient() Then
            filePath = fs.CombinePath(filePath, String.Format("VELVATIX_{0}_{1}_{2}", _
                            velvatixContext.CurrentUserCode, HttpContext.Current.Session.SessionID, _
                            _fileName))
        Else
            filePath = fs.CombinePath(filePath, String.Format("VELVATIX_{0}_{1}_{2}", _
                           velvatixContext.CurrentUserCode, Microsoft.VisualBasic.DateAndTime.Today.ToSunDate, _
                           _fileName))
        End If

        Try
            fs.WriteAllText(filePath, txt, True)
            ' The buffer is cleared only after a successful append. On an IOException it is kept,
            ' so the next Flush writes those lines again together with newer ones.
            Content.Length = 0
        Catch ex As IO.IOException

        End Try
        End SyncLock
    End Sub

    ''' <summary>
    ''' Returns the unflushed buffer contents for the current session or process.
    ''' </summary>
    Public Shared Function Text() As String
        SyncLock _sync
            Return Content.ToString()
        End SyncLock
    End Function

    Public Overloads Shared Sub Log(ByVal msg As String)
        ' Empty messages are dropped, including their timestamp.
        If String.IsNullOrEmpty(msg) Then
            Return
        End If

        AddLine(Now.ToString() & ": " & msg)
    End Sub

    Public Overloads Shared Sub Log(ByVal dic As Dictionary(Of String, String))
        AddLine(Now.ToString() & ": " & dic.DumpToString())
    End Sub

    Public Overloads Shared Sub Debug(ByVal dic As Dictionary(Of String, String))

        If velvatixContext.DebugMode Then
            Log(dic)
        End If
    End Sub

    Public Overloads Shared Sub Debug(ByVal msg As String)
        If velvatixContext.DebugMode Then
            Log(msg)
        End If
    End Sub

    Public Overloads Shared Sub Debug(ByVal table As DataTable)
        If velvatixContext.DebugMode Then
            Log(table)
        End If
    End Sub

    Public Overloads Shared Sub Log(ByVal table As DataTable)
        Try
            If table Is Nothing Then
                Log("No Data")
                Return
            End If

            Dim colCount As Integer = table.Columns.Count
            ' Goes through the format overload, so the table name is substituted into "{0}".
            Log("Start Table {0}:", table.TableName)
            Log(String.Join(" | ", table.Columns.Cast(Of Object)().Select(Function(col) DirectCast(col, DataColumn).ColumnName).ToArray()))
            For Each Row As DataRow In table.Rows
                Dim fields As New List(Of String)()
                For i As Integer = 0 To colCount - 1
                    ' Reads fields by position; DBNull and Nothing become empty text.
                    fields.Add(DNz(Row(i), String.Empty))
                Next
                Log(String.Join(" | ", fields.ToArray()))
            Next
            Log("End Table")
        Finally
            ' Flushes even when a row fails to format, so the lines written so far still reach the
            ' file.
            Flush()
        End Try
    End Sub

    Public Overloads Shared Sub Log(ByVal format As String, ByVal ParamArray params() As Object)
        If String.IsNullOrEmpty(format) Then
            Return
        End If

        AddLine(Now.ToString() & ": " & String.Format(format, params))
    End Sub


    Public Overloads Shared Sub Debug(ByVal format As String, ByVal ParamArray params() As Object)
        If String.IsNullOrEmpty(format) Then
            Return
        End If

        If velvatixContext.DebugMode Then
            AddLine(Now.ToString() & ": " & String.Format(format, params))
        End If
    End Sub


    Public Overloads Shared Sub Log(ByVal ex As Exception)
        Dim rowExMessage As String = String.Empty
        ex.Dump(rowExMessage)

        ' Joins the text set through ex.Dump with the stack trace, then flushes at once.
        AddLine(Now.ToString() & ": " & rowExMessage & "Stack: " & ex.StackTrace)

        Flush()

    End Sub

    Public Shared Sub TraceLog()

        ' The captured frames include TraceLog itself; each one is logged as module and method
        ' name, from TraceLog outward to its callers.
        Dim st As New StackTrace()
        Dim frames() As StackFrame = st.GetFrames()
        For Each frame As StackFrame In frames
            Log("{0}.{1}", frame.GetMethod().Module.Name, frame.GetMethod().Name)
        Next

        Flush()
    End Sub

End Class
