''' <summary>
''' The start, the settings, the upgrade code and the message-box links.
''' </summary>
<Collection("Form1")>
Public Class Form1Tests
    <Fact>
    Public Sub StartsAsFreeAccountAfterTheTerms()
        NewFolder()
        ' Lines are read by position: index 0 user, 1 password, 3 authentication type, 4 server, 5
        ' address for TextBox3 and 6 test address. So the text at index 2 reaches no field, and
        ' the empty last line sits where saving writes validcode.
        File.WriteAllLines("config.txt", {"user", "secret", "dummy line not used anymore", "None", "mail.example", "from@example.com", "test@example.com", ""})
        File.WriteAllText("genre.txt", "Science")
        Using form = Started()
            Assert.Equal("Welcome to the Quadenor Newsletter System", form.TextBox1.Text)
            Assert.Equal("free", form.account)
            Assert.Equal({"user", "secret", "None", "mail.example", "from@example.com", "test@example.com"},
                         {form.username.Text, form.password.Text, form.authtype.Text, form.smtpserver.Text, form.TextBox3.Text, form.testemail.Text})
            Assert.Equal("Science", form.ComboBox1.Text)
            ' A free account is expected to carry a banner code containing advert013.
            Assert.Contains("advert013", form.bannercode)
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheSettingsInOrderAndTicksTheCodeWord()
        Dim dir = NewFolder()
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "yes.jpg"), Path.Combine(dir, "yes.jpg"))
        Using form = Started()
            Dim blank = form.PictureBox11.Image
            form.username.Text = "user"
            form.password.Text = "secret"
            form.authtype.Text = "Plain"
            form.smtpserver.Text = "mail.example"
            form.defaultemail.Text = "from@example.com"
            form.testemail.Text = "test@example.com"
            form.validcode.Text = "working"
            Press(form.Button5)
            Dim saved = File.ReadAllLines("config.txt")
            Assert.Equal({"user", "dummy line not used anymore", "Plain", "mail.example", "from@example.com", "test@example.com", "working"},
                         saved.Where(Function(line, i) i <> 1))
            Assert.DoesNotContain("secret", saved(1))
            Assert.NotSame(blank, form.PictureBox11.Image)
            Assert.Equal("from@example.com", form.TextBox3.Text)
        End Using
        ' A fresh form reading the same file must recover secret, so the stored password line,
        ' though not plain text, is reversible.
        Using form = Started()
            Assert.Equal("secret", form.password.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WrongOrEmptyUpgradeCodeIsRefused()
        NewFolder()
        Using form = Started()
            ' Both a five-group code of 1234 and an all-empty code must leave the same four traces
            ' of refusal.
            For Each group In {"1234", ""}
                For Each box In {form.TextBox4, form.TextBox5, form.TextBox6, form.TextBox7, form.TextBox8}
                    box.Text = group
                Next
                Press(form.Button4)
                Assert.Equal("Your upgrade code was NOT accepted, please try again", form.TextBox1.Text)
                Assert.False(File.Exists("code.txt"))
                Assert.Equal("free", form.account)
                Assert.True(form.Button4.Enabled)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub LinksShowTheTermsAndTheListFormat()
        NewFolder()
        Using form = Started()
            ' The event arguments carry the label's first link, as a click on it would.
            Raise(form.LinkLabel2, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel2.Links(0)))
            Assert.StartsWith("Terms & Conditions" & vbNewLine & "By using this software", form.TextBox1.Text)
            Raise(form.LinkLabel7, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel7.Links(0)))
            Assert.StartsWith("Example format for adding emails" & vbNewLine, form.TextBox1.Text)
            Assert.EndsWith("email04@domain-name.com", form.TextBox1.Text)
        End Using
    End Sub
End Class
