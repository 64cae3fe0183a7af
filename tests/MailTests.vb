Imports System.Text.RegularExpressions

Public Class MailTests
    ''' <summary>
    ''' Adds the mail settings to the common cfg lines: the SMTP server is this responder on
    ''' loopback, without SSL, with a mail user and with POP3 before sending off. Extra lines come
    ''' last and may repeat a key; the POP3 test expects a later POP3CH=True or Pass= line to win.
    ''' </summary>
    Private Shared Function Settings(smtp As MailResponder, ParamArray more As String()) As String()
        Return Ui.Settings.Concat({"EmailAD=ja1xyz@example.jp", "EmailSMTP=127.0.0.1", "SMTP_No=" & smtp.Port,
                                   "SSL_ON_OFF=OFF", "EmailUser=ja1xyz", "POP3CH=False"}).Concat(more).ToArray()
    End Function

    ''' <summary>Gets the sample contact from HAMLOG and gives it an address.</summary>
    Private Shared Function OpenWithContact(settings As String()) As Form1
        Dim form = Open(settings)
        ' The address is set after Get, because Get fills that box from the address book, which
        ' Open has emptied.
        Click(form.HamlogGet_Button1)
        form.TextBox16.Text = "ja1abc@example.jp"
        Pump(1100) ' the clock names the card from its first tick on
        Return form
    End Function

    <Fact>
    Public Sub EmailUpSendsTheDrawnCardAndStoresTheAddress()
        Using smtp As New MailResponder()
            Dim form = OpenWithContact(Settings(smtp))
            form.CheckBox60.Checked = True
            ' The test expects CheckBox60 to give X-Priority: 1 and CheckBox62 to give X-Priority:
            ' 5; checking 62 clears 60 and 61.
            Click(form.CheckBox60)
            Click(form.EmailUP_Button1)

            ' The card file is named call, own call, a 14-digit timestamp and _QSLp.jpg; Single
            ' fails if the send wrote no file or more than one.
            Dim card = Directory.GetFiles(Path.Combine(Folder, "QSLp")).Single()
            Assert.Matches("^JA1ABC_JA1XYZ_\d{14}_QSLp\.jpg$", Path.GetFileName(card))
            Using drawn As New Bitmap(card)
                Assert.Equal(New Size(640, 422), drawn.Size)
                ' The ruling grid sits at the mode field's anchor (90, 250) by default.
                Assert.True(drawn.GetPixel(200, 250).GetBrightness() < 0.8)
            End Using
            ' The mail is checked as raw text: the subject is the card's file name without
            ' extension, and the attachment is found by its file name.
            Dim mail = smtp.Received.Single()
            Assert.Contains("Subject: " & Path.GetFileNameWithoutExtension(card), mail)
            Assert.Contains("To: ja1abc@example.jp", mail)
            Assert.Contains("de_JA1XYZ", mail)
            Assert.Contains(Path.GetFileName(card), mail)
            Assert.Contains("X-Priority: 1", mail)
            ' Sending also stores the address under the contact's call in Shift_JIS, like Button66
            ' in the address book.
            Assert.Equal("ja1abc@example.jp", File.ReadAllText(Path.Combine(Folder, "Email_AD", "JA1ABC"), Text.Encoding.GetEncoding("Shift_JIS")))
            Assert.Empty(Messages)
            form.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub TestMyQslSendsACopyToTheSender()
        Using smtp As New MailResponder()
            Dim form = OpenWithContact(Settings(smtp))
            ' With CheckBox48 and CheckBox62 on, two mails are expected, the second to the
            ' sender's own address under the name My Check, both with X-Priority: 5.
            form.CheckBox48.Checked = True
            form.CheckBox62.Checked = True
            Click(form.CheckBox62)
            Click(form.EmailUP_Button1)
            Assert.Equal(2, smtp.Received.Count)
            Assert.Contains("To: ""My Check"" <ja1xyz@example.jp>", smtp.Received(1))
            Assert.All(smtp.Received, Sub(mail) Assert.Contains("X-Priority: 5", mail))
            form.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub EmailUpNeedsAnSmtpUserAndAnAddress()
        Using smtp As New MailResponder()
            ' An empty EmailUser stops the send at the SMTP-settings message, before any
            ' connection.
            Dim form = OpenWithContact(Settings(smtp, "EmailUser="))
            Click(form.EmailUP_Button1)
            Assert.Contains("ＳＭＴＰの登録をしてください", Messages.Single())
            form.Dispose()

            form = OpenWithContact(Settings(smtp))
            form.TextBox16.Text = ""
            Click(form.EmailUP_Button1)
            ' An empty address gives two boxes, the request for an address and then the address
            ' book's refusal, and no mail reaches the responder.
            Assert.Contains("E-Mail アドレスを記入してください", Messages(0))
            Assert.Contains("Pse Email Address", Messages(1))
            Assert.Empty(smtp.Received)
            form.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub EmailUpStoresNoAddressForACallWithASlash()
        Using smtp As New MailResponder()
            Dim form = OpenWithContact(Settings(smtp))
            ' A call with a slash is refused by the address store with the JA9XYZ/3 message, shown
            ' last, so Email_AD stays empty.
            form.TextBox3.Text = "JA1ABC/1"
            Click(form.EmailUP_Button1)
            Assert.Contains("JA9XYZ/3 = NO!", Messages.Last())
            Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(Folder, "Email_AD")))
            form.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub Pop3LogsOnBeforeSending()
        ' The POP3 responder accepts only user ja1xyz with password secret, which come from
        ' EmailUser and Settings' Pass=secret.
        Using smtp As New MailResponder(), pop3 As New MailResponder("ja1xyz", "secret")
            Dim form = OpenWithContact(Settings(smtp, "POP3CH=True", "EmailPOP3=127.0.0.1", "POP_No=" & pop3.Port))
            Click(form.EmailUP_Button1)
            Assert.Equal("ja1xyz:secret", pop3.Received.Single())
            Assert.Single(smtp.Received)
            form.Dispose()

            ' A later Pass=wrong overrides the password; the refused logon shows the POP3 error
            ' and no second mail is sent, so the SMTP responder still holds only the first.
            form = OpenWithContact(Settings(smtp, "POP3CH=True", "EmailPOP3=127.0.0.1", "POP_No=" & pop3.Port, "Pass=wrong"))
            Click(form.EmailUP_Button1)
            Assert.Contains("[POP3 Error ] 接続失敗", Messages.Single())
            Assert.Single(smtp.Received)
            form.Dispose()
        End Using
    End Sub
End Class
