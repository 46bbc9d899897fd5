''' <summary>
''' Compose and send: the message box, the test email and the send to the list, through the
''' SMTP session to a real server on 127.0.0.1.
''' </summary>
<Collection("Form1")>
Public Class SendTests
    ''' <summary>
    ''' PointAt directs Form1's SMTP client at a local port and fills in the sender and test
    ''' addresses that each send test needs.
    ''' </summary>
    Private Shared Sub PointAt(form As TorroRix.Form1, port As Integer)
        form.smtpserver.Text = "127.0.0.1"
        form.oSMTP.Port = port
        form.defaultemail.Text = "from@example.com"
        form.testemail.Text = "test@example.com"
    End Sub

    <Fact>
    Public Sub LoadFillsTheMessageAndClearEmptiesIt()
        Dim dir = NewFolder()
        ' WriteAllLines ends every line with a newline, so the loaded message is expected to end
        ' with vbNewLine after the second line.
        File.WriteAllLines("news.htm", {"<h1>Hi</h1>", "<p>Body</p>"})
        Using form = Started()
            ' sendnow stays disabled until a message is loaded, and Button11 disables it again
            ' when it clears the message.
            Assert.False(form.sendnow.Enabled)
            OnNextDialog(Sub(d) ChooseFile(d, Path.Combine(dir, "news.htm")))
            Press(form.Button9)
            Assert.Equal("<h1>Hi</h1>" & vbNewLine & "<p>Body</p>" & vbNewLine, form.message.Text)
            Assert.True(form.sendnow.Enabled)
            Press(form.Button11)
            Assert.Equal("", form.message.Text)
            Assert.False(form.sendnow.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SendTestReachesTheTestingAddress()
        NewFolder()
        ' MailServer starts aiosmtpd on a free port and waits until it accepts connections;
        ' disposing of it kills the process.
        Using server As New MailServer(), form = Started()
            PointAt(form, server.Port)
            form.authtype.Text = "None"
            Press(form.Button6)
            ' Single also asserts that exactly one message reached the maildir.
            Dim mail = server.Messages().Single()
            Assert.Contains("From: from@example.com", mail)
            Assert.Contains("To: test@example.com", mail)
            Assert.StartsWith("Please check your email account for test@example.com for the code word" & vbNewLine & "SMTP connection closed", form.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SendTestLogsInOnlyForALoginType()
        NewFolder()
        ' AuthListener offers AUTH LOGIN and records every line the client sends.
        Using server As New AuthListener(), form = Started()
            PointAt(form, server.Port)
            form.username.Text = "user"
            form.password.Text = "secret"
            form.authtype.Text = "Login (most common)"
            Press(form.Button6)
            Assert.Equal("SMTP connection closed", form.oSMTP.Status)
            Dim login = server.Lines.IndexOf("AUTH LOGIN")
            ' AUTH LOGIN sends the username and then the password base64-encoded, each answering
            ' one 334 prompt, so the two lines after the command must be the encoded "user" and
            ' "secret".
            Assert.Equal({"dXNlcg==", "c2VjcmV0"}, server.Lines.Skip(login + 1).Take(2))
            ' Clearing the lines means the second check sees only what the second send produced.
            server.Lines.Clear()
            form.authtype.Text = "None"
            Press(form.Button6)
            Assert.Equal("SMTP connection closed", form.oSMTP.Status)
            Assert.DoesNotContain(server.Lines, Function(l) l.StartsWith("AUTH"))
        End Using
    End Sub

    <Fact>
    Public Sub SendTestShowsTheStatusOfARefusingServer()
        NewFolder()
        Using form = Started()
            ' FreePort returns a port that was free a moment ago, with nothing listening on it, so
            ' the connection is refused.
            PointAt(form, FreePort())
            Press(form.Button6)
            Assert.NotEqual("SMTP connection closed", form.oSMTP.Status)
            ' The failing status is expected as the first line of TextBox1.
            Assert.StartsWith(form.oSMTP.Status & vbNewLine, form.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SendToListSendsOneMessagePerValidLine()
        NewFolder()
        ' Only two of the five lines are valid; the empty line, the one with no @ and the one with
        ' a space are skipped.
        File.WriteAllLines("list1.csv", {"one@example.com", "", "not-an-address", "two@example.com", "sp ace@example.com"})
        Using server As New MailServer(), form = Started()
            PointAt(form, server.Port)
            form.authtype.Text = "None"
            form.TextBox3.Text = "from@example.com"
            form.message.Text = "<p>News</p>"
            Press(form.sendnow)
            Dim mails = server.Messages()
            ' The To headers are sorted before comparing because the maildir gives no fixed file
            ' order.
            Assert.Equal({"one@example.com", "two@example.com"}, mails.Select(Function(m) m.Split({vbLf}, 0).First(Function(l) l.StartsWith("To: ")).Substring(4).Trim()).OrderBy(Function(a) a))
            ' Body takes the text after the first blank line, which must be the banner followed by
            ' the message.
            Assert.All(mails, Sub(m) Assert.Equal(form.bannercode & "<p>News</p>", Body(m)))
            ' Without a list type saved in this folder, bannercode is expected to contain
            ' advert014.
            Assert.Contains("advert014", form.bannercode)
            Assert.Equal("Finished sending 2 valid emails", form.TextBox1.Text)
            ' TextBox10 shows 5, the count of every line in the file, valid or not.
            Assert.Equal("5", form.TextBox10.Text)
        End Using
    End Sub
End Class
