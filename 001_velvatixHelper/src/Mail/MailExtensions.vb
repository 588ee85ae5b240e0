Imports System.Text.RegularExpressions

Namespace Mail
''' <summary>
''' Mail handling extensions and values.
''' </summary>
Public Module MailExtensions
    Public BlankChars() As Char = ({" "c})
    Public BracketChars() As Char = ({"("c, ")"c})
    Public ColonChars() As Char = ({":"c})
    Public CommaChars() As Char = ({","c})
    Public EqualChars() As Char = ({"="c})
    Public ForwardSlashChars() As Char = ({"/"c})
    Public SemiColonChars() As Char = ({";"c})
    Public WhiteSpaceChars() As Char = ({" "c, ControlChars.Tab})

    ''' <summary>
    ''' List of delimiter characters.
    ''' </summary>
    Public NonValueChars() As Char = ({""""c, "("c, ")"c})
    ''' <summary>
    ''' A fixed en-US culture makes date parsing give the same result on every machine, whatever its
    ''' regional settings.
    ''' </summary>
    Private culture As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", True)

    ''' <summary>
    ''' Convert a string to a MailAddress object.
    ''' </summary>
    ''' <returns>MailAddress</returns>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToMailAddress(ByVal addressText As String) As System.Net.Mail.MailAddress
        Dim addresses As List(Of System.Net.Mail.MailAddress)
        addresses = addressText.ToMailAddresses()
        ' An input with no recognisable address gives Nothing rather than an empty address;
        ' otherwise only the first address is used.
        If addresses.Count < 1 Then
            Return Nothing
        Else
            Return addresses.Item(0)
        End If

    End Function

    ''' <summary>
    ''' Search a string for comma or semicolon delimited values occurring in the format address&lt;email##@domain.net&gt;.
    ''' If multiple addresses were specified in the string, they will be separated into addresses using a comma or a semicolon.
    ''' </summary>
    ''' <param name="addressText">String to examine for addresses.</param>
    ''' <returns>Returns a list of MailAddress objects.</returns>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToMailAddresses(ByVal addressText As String) As List(Of System.Net.Mail.MailAddress)
        Dim emailAddresses() As String
        Dim address, displayName As String
        Dim mailAddressCollection As New List(Of System.Net.Mail.MailAddress)
        Dim emailAddress As String
        Dim mailFrom As System.Net.Mail.MailAddress

        ' Split along both comma (RFC822) and semicolon (other mailers) boundaries.
        emailAddresses = addressText.Split(New Char() {","c, ";"c})
        displayName = String.Empty
        address = String.Empty

        ' Grab each recipient out.
        For Each emailAddress In emailAddresses
            ' The greedy match takes everything before the last "<", including quotes and spaces.
            ' Without angle brackets the display name is empty.
            displayName = Regex.Match(emailAddress, ".+(?=\<)").Value
            ' The match is not anchored, so the first address-shaped text anywhere in the entry is
            ' taken. The top-level domain must be one in the list or any two letters.
            address = Regex.Match(emailAddress, "[A-Za-z0-9._%+-]+@[A-Za-z0-9.-]+\.(com|org|net|gov|mil|biz|info|mobi|name|aero|jobs|museum|[A-Za-z]{2})(?![A-Za-z0-9-]|\.[A-Za-z0-9])").Value

            ' Entries with no matching address are dropped silently, so the list can be empty but
            ' is not Nothing.
            If (String.IsNullOrEmpty(address) = False) Then
                mailFrom = New System.Net.Mail.MailAddress(address, displayName, System.Text.Encoding.UTF8)
                mailAddressCollection.Add(mailFrom)
            End If
        Next

        Return mailAddressCollection
    End Function

    ''' <summary>
    ''' Parse a string to a DateTime object based on en-US culture.
    ''' </summary>
    ''' <param name="date">String to parse.</param>
    ''' <returns>A DateTime object or DateTime.MinValue.</returns>
    ''' <remarks>If the parsing fails, an exception is not thrown and 
    ''' DateTime.MinValue will be returned.</remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToDateTime([date] As String) As System.DateTime
        Dim parsedDate As System.DateTime = System.DateTime.MinValue
        Dim dateString As String
        Dim index As Integer
        Dim splitString() As String

        Try
            dateString = [date]
            ' Eventually strip the day of the week.
            splitString = dateString.Split(CommaChars, 2)
            If (splitString.Length > 1) Then
                dateString = splitString(1)
            End If

            ' Keeps only the text before a bracket, dropping a trailing comment such as a zone
            ' name in parentheses.
            splitString = dateString.Split(BracketChars)

            If (splitString.Length > 1) Then
                dateString = splitString(0)
            End If

            ' With AdjustToUniversal, a date that carries an offset comes back in UTC.
            If (Not System.DateTime.TryParse(dateString, culture, System.Globalization.DateTimeStyles.AllowLeadingWhite Or System.Globalization.DateTimeStyles.AllowTrailingWhite Or System.Globalization.DateTimeStyles.AllowInnerWhite Or System.Globalization.DateTimeStyles.AdjustToUniversal, parsedDate)) Then
                ' The fallback cuts from three characters before the first colon, dropping
                ' "hh:mm:ss" and the zone, and parses the date alone. With no colon, Substring
                ' throws and MinValue is returned.
                index = dateString.IndexOf(":"c) - 3
                dateString = dateString.Substring(0, index)
                System.DateTime.TryParse(dateString, culture, System.Globalization.DateTimeStyles.AllowLeadingWhite Or System.Globalization.DateTimeStyles.AllowTrailingWhite Or System.Globalization.DateTimeStyles.AllowInnerWhite Or System.Globalization.DateTimeStyles.AdjustToUniversal, parsedDate)
            End If
        Catch
        End Try
        Return parsedDate
    End Function

    ''' <summary>
    ''' Extract an RFC822 mail message header.
    ''' </summary>
    ''' <param name="RawHeaderText">String containing the RFC822 mail message header.</param>
    ''' <param name="mail">RxMailMessage reference to apply properties to.</param>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub ParseMailHeader(ByVal RawHeaderText As String, ByRef mail As RxMailMessage)
        Dim fieldLines(), fieldLine, lowerName, fieldName, fieldValue As String

        ' Because mail is ByRef, the caller receives the new instance.
        If (mail Is Nothing) Then
            mail = New RxMailMessage
        End If
        If String.IsNullOrEmpty(RawHeaderText) Then
            Return
        End If

        ' Unfold lines first.
        RawHeaderText = Regex.Replace(RawHeaderText, "\r\n[ \t|\b]+", " ")

        ' Iterate through all message header lines.
        fieldLines = RawHeaderText.Split(New Char() {ControlChars.Lf})

        fieldName = String.Empty
        fieldValue = String.Empty

        For Each fieldLine In fieldLines
            If (fieldLine.Contains(":") = False) Then
                Continue For
            End If

            ' Extract field name.
            fieldName = Regex.Match(fieldLine, "(?<=^)[^\:]+(?=\:)").Value

            ' Remove [field-name]: from the embed variable.
            fieldValue = fieldLine.Substring(fieldName.Length + 1).Trim()

            If (String.IsNullOrEmpty(fieldValue)) Then
                fieldValue = "N/A"
            End If

            ' Names with other characters stay out of Headers but are still handled below.
            If (Regex.IsMatch(fieldName, "^[A-Za-z0-9,\-]+$")) Then
                mail.Headers.Add(fieldName.Trim(), fieldValue.Trim())
            End If
            lowerName = fieldName.ToLower.Trim

            If (lowerName = "content-description") Then
                mail.ContentDescription = fieldValue
            ElseIf (lowerName = "content-id") Then
                mail.ContentId = fieldValue
            ElseIf (lowerName = "content-type") Then
                mail.SetContentTypeFields(fieldValue)
            ElseIf (lowerName = "delivered-to") Then
                mail.DeliveredTo = fieldValue.ToMailAddress()
            ElseIf (lowerName = "date") Then
                fieldValue.ToDateTime()
            ElseIf (lowerName = "message-id") Then
                mail.MessageId = fieldValue
            ElseIf (lowerName = "mime-version") Then
                mail.MimeVersion = fieldValue
            ElseIf (lowerName = "size") Then
                ' A value that is not numeric sets Size to 0.
                Long.TryParse(fieldValue, mail.Size)
            ElseIf (lowerName = "sender" OrElse lowerName = "from") Then
                ' When both headers are present, the later one sets Sender and From.
                mail.Sender = fieldValue.ToMailAddress()
                mail.From = fieldValue.ToMailAddress()
            ElseIf (lowerName = "to") Then
                ' To, CC and Bcc build up across repeated headers. Single-valued fields keep the
                ' last one.
                For Each address As System.Net.Mail.MailAddress In fieldValue.ToMailAddresses
                    mail.To.Add(address)
                Next
            ElseIf (lowerName = "return-path") Then
                mail.ReturnPath = fieldValue.ToMailAddress()
            ElseIf (lowerName = "cc") Then
                For Each address As System.Net.Mail.MailAddress In fieldValue.ToMailAddresses
                    mail.CC.Add(address)
                Next
            ElseIf (lowerName = "bcc") Then
                For Each address As System.Net.Mail.MailAddress In fieldValue.ToMailAddresses
                    mail.Bcc.Add(address)
                Next
            ElseIf (lowerName = "reply-to") Then
                mail.ReplyTo = fieldValue.ToMailAddress()
            ElseIf (lowerName = "subject") Then
                mail.Subject = fieldValue
            Else
                ' Only the value is kept; the field name is lost.
                mail.UnknowHeaderlines.Add(fieldValue)
            End If
        Next
    End Sub
End Module
End Namespace
