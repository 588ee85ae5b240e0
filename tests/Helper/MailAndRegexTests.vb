Imports System.Text.RegularExpressions
Imports velvatix.Helper
Imports velvatix.Helper.Mail

Namespace Helper
    ''' <summary>
    ''' MailExtensions reading RFC 822 headers and addresses, and the velvatixRegex field patterns.
    ''' </summary>
    Public Class MailAndRegexTests
        Private Const RawHeader As String =
            "Return-Path: <bounce@example.com>" & vbCrLf &
            "From: Ann Lee <ann@example.com>" & vbCrLf &
            "To: bob@example.org, Carl <carl@example.net>" & vbCrLf &
            "Cc: dan@example.com; eve@example.com" & vbCrLf &
            "Subject: Monthly" & vbCrLf & vbTab & "report" & vbCrLf &
            "Message-ID: <m1@example.com>" & vbCrLf &
            "MIME-Version: 1.0" & vbCrLf &
            "Content-Type: text/plain; charset=utf-8" & vbCrLf &
            "Size: 1234" & vbCrLf &
            "X-Mailer: Test Mailer" & vbCrLf

        <Fact>
        Public Sub ParsesAMailHeader()
            Dim mail As RxMailMessage = Nothing
            RawHeader.ParseMailHeader(mail)
            Assert.NotNull(mail)
            Assert.Equal("ann@example.com", mail.From.Address)
            Assert.Equal("ann@example.com", mail.Sender.Address)
            Assert.Equal({"bob@example.org", "carl@example.net"}, mail.To.Select(Function(a) a.Address).ToArray())
            Assert.Equal(2, mail.CC.Count)
            Assert.Equal("bounce@example.com", mail.ReturnPath.Address)
            Assert.Equal("Monthly report", mail.Subject)
            Assert.Equal("<m1@example.com>", mail.MessageId)
            Assert.Equal("1.0", mail.MimeVersion)
            Assert.Equal("text/plain", mail.ContentType.MediaType)
            Assert.Equal(1234L, mail.Size)
            Assert.Equal("Test Mailer", mail.Headers("X-Mailer"))
            Assert.Equal({"Test Mailer"}, mail.UnknowHeaderlines.ToArray())
        End Sub

        <Fact>
        Public Sub ParsesFoldedAndUnspacedFields()
            Dim mail As RxMailMessage = Nothing
            Dim header = "To:bob@example.org," & vbCrLf & " carl@example.net" & vbCrLf & "Subject:Plan" & vbCrLf
            header.ParseMailHeader(mail)
            Assert.Equal({"bob@example.org", "carl@example.net"}, mail.To.Select(Function(a) a.Address).ToArray())
            Assert.Equal("Plan", mail.Subject)
        End Sub

        <Fact>
        Public Sub ReadsAddressesAndDates()
            Assert.Null("no address here".ToMailAddress())
            Assert.Empty("".ToMailAddresses())
            Assert.Equal("b@example.co", "x a@bad, <b@example.co>".ToMailAddress().Address)
            Assert.Equal(New Date(2024, 1, 15, 10, 30, 0), "Mon, 15 Jan 2024 10:30:00 +0000 (UTC)".ToDateTime())
            Assert.Equal(Date.MinValue, "not a date".ToDateTime())
        End Sub

        <Fact>
        Public Sub FieldPatterns()
            Assert.Matches(velvatixRegex.EntryDate, "15/01/2024")
            Assert.Matches(velvatixRegex.EntryDate, "20240115")
            Assert.DoesNotMatch(velvatixRegex.EntryDate, "15 Jan")
            Assert.Matches(velvatixRegex.YYYY_MM_DD, "2024-1-5")
            Assert.Matches(velvatixRegex.PeriodRelative, "+3")
            Assert.Matches(velvatixRegex.Period, "003/2015")
            Assert.DoesNotMatch(velvatixRegex.Period, "+3")
            Assert.Matches(velvatixRegex.HH_MM, "9:30")
            Assert.Matches(velvatixRegex.YesNoBlank, "n")
            Assert.DoesNotMatch(velvatixRegex.YesNoBlank, "x")
            Assert.Matches(velvatixRegex.IntegerString, "-12")
            Assert.DoesNotMatch(velvatixRegex.IntegerString, "1.5")
            Assert.Equal("ann@example.com", Regex.Match("mail ann@example.com now", velvatixRegex.email).Value)
            Assert.Equal("A1", Regex.Match("ANAL_A1", velvatixRegex.AnalysisHeader).Value)
        End Sub
    End Class
End Namespace
