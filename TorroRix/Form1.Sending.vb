' Drives a desktop newsletter mailer form. It loads and saves SMTP settings, sends a test message,
' mails an HTML message to every line of a CSV list, and removes addresses from that list.
' Form1_Load must run first: it reads config.txt, code.txt and genre.txt from the working
' directory, fills the settings boxes, and sets the account and bannercode fields that
' sendnow_Click later reads to decide whether to prefix a banner. Both send handlers configure the
' shared oSMTP object afresh from the settings boxes, so edits take effect without saving. The
' list file sits under datapath, while the other files are opened by relative name.
Imports System.IO
Imports System.Security.Cryptography
Imports LanraDex

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' HTML put in front of every outgoing message unless account is "paid". Form1_Load picks it
    ''' from genre.
    ''' </summary>
    Public bannercode As String
    ''' <summary>
    ''' Taken from the first line of genre.txt at load. Its exact text selects which banner HTML
    ''' Form1_Load stores in bannercode.
    ''' </summary>
    Public genre As String
    ''' <summary>
    ''' Form1_Load sets this to "paid" or "free". Only "paid" sends the message without the banner.
    ''' </summary>
    Public account As String
    ''' <summary>
    ''' Suffix of the list file name, so with the default "1" the list is datapath\list1.csv.
    ''' Button1_Click uses it, while sendnow_Click names list1.csv directly.
    ''' </summary>
    Public listnumber As String = "1"
    ''' <summary>
    ''' Captured once when the form is constructed, so a later change of the current directory does
    ''' not move the list file.
    ''' </summary>
    Public datapath As String = CurDir()
    ''' <summary>
    ''' One SMTP component shared by the test send and the bulk send. Each handler overwrites its
    ''' settings before sending and reads its Status string afterwards to report the outcome.
    ''' </summary>
    Public WithEvents oSMTP As LanraDex.SMTP = CreateObject("LanraDex.SMTP")
    ''' <summary>
    ''' Its WorkbookBeforeClose event re-enables and restores this form.
    ''' </summary>
    Public WithEvents xlApp As Excel.Application
    ''' <summary>
    ''' Kept in a field across sends so the browser from the previous send can be quit before a new
    ''' one is created.
    ''' </summary>
    Public WithEvents explorer1 As SHDocVw.InternetExplorer
    ''' <summary>
    ''' Address typed for removal. It is compared exactly and case-sensitively with the first CSV
    ''' field of each list line.
    ''' </summary>
    Friend WithEvents deleteaddress As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Status log shown to the user. Button6_Click puts new text above the old; the other handlers
    ''' replace it.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents password As System.Windows.Forms.TextBox
    Friend WithEvents username As System.Windows.Forms.TextBox
    Friend WithEvents smtpserver As System.Windows.Forms.TextBox
    Friend WithEvents testemail As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its displayed text is matched against four exact strings. Any other text leaves the
    ''' component's authentication type as it was.
    ''' </summary>
    Friend WithEvents authtype As System.Windows.Forms.ComboBox
    Friend WithEvents defaultemail As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Code word the user copies from the test email. "working" makes PictureBox11 show yes.jpg on
    ''' save and on load.
    ''' </summary>
    Friend WithEvents validcode As System.Windows.Forms.TextBox
    Friend WithEvents message As System.Windows.Forms.TextBox
    Friend WithEvents sendnow As System.Windows.Forms.Button
    ''' <summary>
    ''' Shows the percentage of list lines processed during a send.
    ''' </summary>
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' From address for the bulk send. Load and save reset it to defaultemail.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shows the line count of the list taken before sending.
    ''' </summary>
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' First of five boxes filled from the lines of code.txt and compared in Form1_Load.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Disabled once the account is found to be paid.
    ''' </summary>
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Removes every line whose first comma-separated field equals the address in deleteaddress. The
    ''' list file is rewritten through listout.txt in the working directory, not in datapath.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Remove
        Me.Cursor = Cursors.WaitCursor
        ' Disabling the whole form blocks a second click or other edits while the list file is
        ' rewritten.
        Me.Enabled = False
        Dim deleteemail, holderstring, wholeline As String
        Dim thislen, found, deleted As Integer
        deleteemail = deleteaddress.Text
        ' With the default listnumber "1", this resolves to datapath\list1.csv.
        Dim filelistdata As String = datapath & "\list" & listnumber & ".csv"
        ' OpenOrCreate creates a missing list file instead of failing. The loop then runs zero
        ' times and an empty list is written back.
        Dim OrgFile As New FileStream(filelistdata, FileMode.OpenOrCreate, FileAccess.Read)
        Dim reader As New StreamReader(OrgFile)
        ' Create truncates any listout.txt left from an earlier run.
        Dim NewFile As New FileStream("listout.txt", FileMode.Create, FileAccess.Write)
        Dim writer As New StreamWriter(NewFile)


        Try
            ' Peek returns -1 only at the end of the stream, so every line is read, blank ones
            ' included.
            While reader.Peek() > -1
                holderstring = reader.ReadLine
                wholeline = holderstring

                thislen = Len(holderstring)

                found = holderstring.IndexOf(",")
                If found = -1 Then
                    found = thislen
                End If
                'Chop off after the comma to compare the address alone
                holderstring = holderstring.Substring(0, found)

                'Write the whole line out if it's not the one we want to delete
                If holderstring <> deleteemail Then
                    writer.WriteLine(wholeline)
                End If

                ' Every matching line is counted, so all duplicates of the address are dropped and
                ' reported as the number of copies removed.
                If holderstring = deleteemail Then
                    deleted = deleted + 1

                End If

                ' Rewritten after each line, so once the loop ends it shows the final count for
                ' this address.
                Me.TextBox1.Text = "Removing " + deleteemail + "....." + vbNewLine + CStr(deleted) + " copies of " + deleteemail + " removed"

            End While

            ' Closing here flushes the writer, so listout.txt holds every kept line, and it
            ' releases the list file so the delete below can succeed.
            reader.Close()
            writer.Close()

            ' Delete then copy replaces the list with the filtered lines. If either step throws,
            ' the catch shows the message and the streams are closed again in Finally.
            System.IO.File.Delete(filelistdata)

            System.IO.File.Copy("listout.txt", filelistdata)

            System.IO.File.Delete("listout.txt")

        Catch ex As Exception

            MsgBox(ex.Message)

        Finally
            ' Repeating the closes here also releases both files when the loop throws. Closing an
            ' already closed reader or writer has no further effect.
            reader.Close()
            writer.Close()
        End Try

        ' The address box is cleared after every attempt, including after an error.
        deleteaddress.Text = ""
        ' Re-enables the form and restores the cursor whatever path the Try took.
        Me.Enabled = True
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Sends one test message to the testemail address using the current, possibly unsaved,
    ''' settings boxes. The message asks the user to type a code word into the settings page, which
    ''' Button5_Click and Form1_Load then check.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Test Email Connection
        Me.Cursor = Cursors.WaitCursor
        Dim replymessage, holderstring As String
        With oSMTP
            .Username = username.Text
            .Password = password.Text
            ' The POP server is blanked on every send, including when POP3 authentication is
            ' chosen.
            .POPServer = ""
            ' Only these four exact texts set an authentication type. Anything else keeps whatever
            ' type the component last had.
            If authtype.Text = "Login (most common)" Then
                .AuthenticationType = authentication_type.AuthLogin
            End If
            If authtype.Text = "POP3" Then
                .AuthenticationType = authentication_type.AuthPOP
            End If
            If authtype.Text = "Plain" Then
                .AuthenticationType = authentication_type.AuthPlain
            End If
            If authtype.Text = "None" Then
                .AuthenticationType = authentication_type.AuthNone
            End If

            .Server = smtpserver.Text
            .MailFrom = defaultemail.Text
            .SendTo = testemail.Text
            .MessageSubject = "Test Email from your Desktop Mailer!"
            .MessageText = "Hello," + vbNewLine + vbNewLine + "You have all your settings correct! Please enter the word 'working' (lowercase and don't include the two ') into the code box on the settings page to confirm you have the settings correct"
            .SendEmail()


        End With

        ' Only the status text "SMTP connection closed" counts as success. Otherwise replymessage
        ' stays Nothing, which concatenates as an empty string.
        If oSMTP.Status = "SMTP connection closed" Then

            replymessage = "Please check your email account for " + testemail.Text + " for the code word" + vbNewLine
        End If

        ' The new result is placed above the existing log, so repeated tests stack newest first.
        holderstring = TextBox1.Text
        Me.TextBox1.Text = replymessage + oSMTP.Status + vbNewLine + holderstring


        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Writes the settings as eight lines in a fixed order. Form1_Load reads them back by position,
    ''' so any change to the order must be made in both places.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        'Save Config
        Dim SettingsFile As New FileStream("config.txt", FileMode.Create, FileAccess.Write)
        Dim writer As New StreamWriter(SettingsFile)

        writer.WriteLine(username.Text)
        ' The password is kept protected for this Windows user.
        writer.WriteLine(Convert.ToBase64String(ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(password.Text), Nothing, DataProtectionScope.CurrentUser)))
        ' Holds the third line position, which Form1_Load reads into icustom and does not use.
        writer.WriteLine("dummy line not used anymore")
        writer.WriteLine(authtype.Text)
        writer.WriteLine(smtpserver.Text)
        writer.WriteLine(defaultemail.Text)
        writer.WriteLine(testemail.Text)
        writer.WriteLine(validcode.Text)

        writer.Close()

        ' Exact, case-sensitive comparison; any other text leaves the picture unchanged.
        If validcode.Text = "working" Then
            Me.PictureBox11.Image = Image.FromFile("yes.jpg")
        End If

        ' Keeps the send page's From address in step with the saved default.
        Me.TextBox3.Text = Me.defaultemail.Text

    End Sub

    ''' <summary>
    ''' Counts the list lines, replaces the hidden browser, builds the HTML body, and configures
    ''' oSMTP from the settings boxes. It then calls SendEmail once for each list line that passes a
    ''' character check, moving the progress bar as it goes.
    ''' </summary>
    Private Sub sendnow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sendnow.Click
        'Send Emails
        Me.Cursor = Cursors.WaitCursor
        Me.ProgressBar2.Value = 0

        Me.TextBox1.Text = "Sending in progress . . . "
        Dim email, filelistdata, countlist, countline, filedate, replymessage, messagehtml As String
        Dim linecount, shownumberout As Integer
        ' String flag set to "yes" by any failed check and reset to "no" after each line.
        Dim novalid As String = "no"
        Dim totalnumberout As Integer = 0
        Dim sentemails As Integer = 0
        Dim percentout As Decimal
        Dim url As String

        'Count the emails in the list
        countlist = datapath & "\list1.csv"
        ' First pass only counts lines, to give the progress percentage its denominator. File
        ' number 1 must be closed before the send pass reuses it.
        FileOpen(1, countlist, OpenMode.Input)
        While Not EOF(1)
            countline = LineInput(1)
            linecount = linecount + 1
        End While
        Me.TextBox10.Text = CStr(linecount)
        FileClose(1)

        'START CACHE DELETION - IMPORTANT!
        ' The browser of the last send is quit before a new one starts.
        If explorer1 IsNot Nothing Then explorer1.Quit()
        ' A new hidden browser is created for each send and kept in the field.
        explorer1 = New SHDocVw.InternetExplorer
        explorer1.Visible = False
        ' The current date and time text makes each request URL differ from the previous one.
        filedate = CStr(System.DateTime.Now)
        url = "http://www.quadenor.example/index.php?cache=" + filedate
        explorer1.Navigate(url)
        'END CACHE

        filelistdata = datapath & "\list" & listnumber & ".csv"

        'If free account then append banner ad
        If account = "paid" Then
            ' A paid account sends the message as typed. Any other account value, including
            ' Nothing, gets bannercode prefixed below.
            messagehtml = message.Text
        Else
            messagehtml = bannercode + message.Text
        End If

        With oSMTP

            .Username = username.Text
            .Password = password.Text
            .POPServer = ""
            If authtype.Text = "Login (most common)" Then
                .AuthenticationType = authentication_type.AuthLogin
            End If
            If authtype.Text = "POP3" Then
                .AuthenticationType = authentication_type.AuthPOP
            End If
            If authtype.Text = "Plain" Then
                .AuthenticationType = authentication_type.AuthPlain
            End If
            If authtype.Text = "None" Then
                .AuthenticationType = authentication_type.AuthNone
            End If

            .Server = smtpserver.Text
            ' Subject and From come from the send page boxes, not from the saved defaults.
            .MessageSubject = TextBox2.Text
            .MailFrom = TextBox3.Text
            ' The body is always set as HTML, so plain text from the message box is also sent as
            ' HTML.
            .MessageHTML = messagehtml

            ' Each whole line of this file, commas included, becomes the recipient.
            filelistdata = datapath & "\list1.csv"

            FileOpen(1, filelistdata, OpenMode.Input)

            While Not EOF(1)
                email = LineInput(1)
                ' SendTo is assigned before the checks, but it is only used if SendEmail is called
                ' for this line.
                .SendTo = email


                If email.IndexOf(".") = -1 Then
                    novalid = "yes"
                End If
                If email.IndexOf("@") = -1 Then
                    novalid = "yes"
                End If
                If email.IndexOf("<") <> -1 Then
                    novalid = "yes"
                End If
                If email.IndexOf(">") <> -1 Then
                    novalid = "yes"
                End If
                If email.IndexOf("(") <> -1 Then
                    novalid = "yes"
                End If
                If email.IndexOf(")") <> -1 Then
                    novalid = "yes"
                End If
                If email.IndexOf("?") <> -1 Then
                    novalid = "yes"
                End If
                If email.IndexOf(" ") <> -1 Then
                    novalid = "yes"
                End If

                shownumberout = shownumberout + 1
                percentout = (shownumberout / linecount) * 100
                ' The clamp keeps the value within the bar's range if the file has more lines than
                ' the first pass counted.
                If percentout > 100 Then percentout = 100
                ProgressBar2.Value = CInt(percentout)


                ' Blank lines and lines that failed any check are skipped without stopping the
                ' loop.
                If Not email = "" And Not novalid = "yes" Then
                    .SendEmail()
                    ' Counts only lines actually handed to SendEmail; this is the number reported
                    ' at the end.
                    totalnumberout = totalnumberout + 1
                    sentemails = sentemails + 1
                End If

                ' Reset so one invalid line does not block the lines after it.
                novalid = "no"

            End While


            FileClose(1)

        End With

        replymessage = TextBox1.Text

        ' Only the status left by the last SendEmail is checked. Any status other than the success
        ' text is shown as it stands.
        If oSMTP.Status = "SMTP connection closed" Then

            Me.TextBox1.Text = "Finished sending " & totalnumberout & " valid emails"
        Else
            Me.TextBox1.Text = oSMTP.Status

        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Shows the terms first and closes the form unless the user answers Yes. It then restores
    ''' settings, decides the account type from code.txt, reads the genre, and picks the banner HTML
    ''' that sendnow_Click uses for non-paid accounts.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Initial Load
        Dim terms As String = "This system must not be used to send unsolicated email (spam)" & vbNewLine & "By pressing yes you argree to the following" & vbNewLine & vbNewLine & "1. You must only send emails to people who have given their permission" & vbNewLine & "2. You must provide a removal option in your messages and honour all" & vbNewLine & "     removals promptly" & vbNewLine & "3. You must read our full terms and conditions from the link in the" & vbNewLine & "     lower right of the main window"
        If MessageBox.Show(terms, "Quadenor Newsletter System Terms and Conditions", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Me.Close()
        End If

        ' These stay Nothing when config.txt is missing or unreadable, so the boxes filled from
        ' them below end up empty.
        Dim iusername, ipassword, iauthtype, icustom, iserver, idefaultemail, itestemail, ivalid As String

        Try
            'Load settings if their here
            Dim SettingsFile As New FileStream("config.txt", FileMode.Open, FileAccess.Read)
            Dim reader3 As New StreamReader(SettingsFile)

            ' Read by position, in the same order Button5_Click writes them.
            iusername = reader3.ReadLine
            ipassword = reader3.ReadLine
            ' A line that does not unprotect, as saved before the password was protected, is
            ' taken as it stands.
            Try
                ' With CurrentUser scope, unprotecting only succeeds for the Windows user who
                ' saved the file.
                ipassword = System.Text.Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(ipassword), Nothing, DataProtectionScope.CurrentUser))
            Catch ex As Exception
            End Try
            ' The third line is the placeholder written by Button5_Click and is not used.
            icustom = reader3.ReadLine
            iauthtype = reader3.ReadLine
            iserver = reader3.ReadLine
            idefaultemail = reader3.ReadLine
            itestemail = reader3.ReadLine
            ivalid = reader3.ReadLine

            reader3.Close()

            ' Same exact check as on save, so a confirmed code word shows yes.jpg at startup.
            If ivalid = "working" Then
                Me.PictureBox11.Image = Image.FromFile("yes.jpg")
            End If

        Catch ex As Exception

        End Try

        ' Any failure here, including a missing code.txt, is treated as a free account by the
        ' catch below.
        Try
            Dim SettingsFile As New FileStream("code.txt", FileMode.Open, FileAccess.Read)
            Dim reader6 As New StreamReader(SettingsFile)

            Dim one, two, three, four, five As String

            ' Missing lines read as Nothing. That leaves a box empty and makes the comparison
            ' below fail.
            one = reader6.ReadLine
            two = reader6.ReadLine
            three = reader6.ReadLine
            four = reader6.ReadLine
            five = reader6.ReadLine

            'account status checker
            Me.TextBox4.Text = one
            Me.TextBox5.Text = two
            Me.TextBox6.Text = three
            Me.TextBox7.Text = four
            Me.TextBox8.Text = five

            ' All five lines must match exactly for the account to count as paid.
            If Me.TextBox4.Text = "1824" And Me.TextBox5.Text = "6161" And Me.TextBox6.Text = "2588" And Me.TextBox7.Text = "7169" And Me.TextBox8.Text = "1007" Then
                account = "paid"
            End If

            If account = "paid" Then
                TextBox1.Text = "You have the upgraded version with no banner adverts"
                ' The code boxes and Button4 are locked once the account is paid.
                Me.TextBox4.Enabled = False
                Me.TextBox5.Enabled = False
                Me.TextBox6.Enabled = False
                Me.TextBox7.Enabled = False
                Me.TextBox8.Enabled = False
                Me.Button4.Enabled = False
            Else
                TextBox1.Text = "Welcome to the Quadenor Newsletter System"
                account = "free"
            End If

            reader6.Close()

        Catch ex As Exception
            TextBox1.Text = "Welcome to the Quadenor Newsletter System"
            account = "free"
        End Try

        ' Only the first line of genre.txt is used. If the file is missing, genre stays Nothing
        ' and the combo box is left as it is.
        Try
            Dim GenreFile As New FileStream("genre.txt", FileMode.Open, FileAccess.Read)
            Dim readergenre As New StreamReader(GenreFile)

            genre = readergenre.ReadLine

            readergenre.Close()

            Me.ComboBox1.Text = genre

        Catch ex As Exception

        End Try


        'END Checking genre file

        'Loading the rest of the settings file
        Me.username.Text = iusername
        ' Holds the unprotected text, or the stored line when unprotecting failed.
        Me.password.Text = ipassword
        Me.authtype.Text = iauthtype
        Me.smtpserver.Text = iserver
        Me.defaultemail.Text = idefaultemail
        Me.testemail.Text = itestemail
        Me.validcode.Text = ivalid
        ' The From box starts from the saved default address.
        Me.TextBox3.Text = Me.defaultemail.Text

        ' Default banner, kept when genre matches none of the names below.
        bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert014.php><img src=http://newsletter.quadenor.example/adverts/image014.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"

        ' Each exact, case-sensitive genre name replaces the default with its own banner HTML.
        If genre = "Adult" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert001.php><img src=http://newsletter.quadenor.example/adverts/image001.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        If genre = "Arts" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert002.php><img src=http://newsletter.quadenor.example/adverts/image002.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        If genre = "Business" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert003.php><img src=http://newsletter.quadenor.example/adverts/image003.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        If genre = "Computers" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert004.php><img src=http://newsletter.quadenor.example/adverts/image004.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        If genre = "Culture" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert005.php><img src=http://newsletter.quadenor.example/adverts/image005.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        If genre = "Education" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert006.php><img src=http://newsletter.quadenor.example/adverts/image006.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        If genre = "Entertainment" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert007.php><img src=http://newsletter.quadenor.example/adverts/image007.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        If genre = "Health" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert008.php><img src=http://newsletter.quadenor.example/adverts/image008.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        If genre = "News" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert009.php><img src=http://newsletter.quadenor.example/adverts/image009.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        If genre = "Recreation" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert010.php><img src=http://newsletter.quadenor.example/adverts/image010.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        If genre = "Reference" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert011.php><img src=http://newsletter.quadenor.example/adverts/image011.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        If genre = "Regional" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert012.php><img src=http://newsletter.quadenor.example/adverts/image012.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        If genre = "Science" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert013.php><img src=http://newsletter.quadenor.example/adverts/image013.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If

        ' With no genre.txt, genre is Nothing. In Visual Basic that compares equal to "", so this
        ' branch also runs and assigns the default banner.
        If genre = "Other" Or genre = "" Then
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert014.php><img src=http://newsletter.quadenor.example/adverts/image014.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If


    End Sub

    ''' <summary>
    ''' When a workbook is about to close, this makes the form fully opaque and enabled again, then
    ''' quits the Excel instance held in xlApp.
    ''' </summary>
    Private Sub xlApp_WorkbookBeforeClose(ByVal Wb As Excel.Workbook, ByRef Cancel As Boolean) Handles xlApp.WorkbookBeforeClose
        'excel close actions
        Me.Opacity = 1
        Me.Enabled = True
        xlApp.Quit()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        'Clear the message box
        Me.message.Text = ""
        ' Clearing the text also fires message_TextChanged, which disables the button; this line
        ' sets the same state directly.
        Me.sendnow.Enabled = False
    End Sub

    Private Sub message_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles message.TextChanged
        'Disable the send button until something is in the text box.
        If Me.message.Text <> "" Then
            Me.sendnow.Enabled = True
        End If

        If Me.message.Text = "" Then
            Me.sendnow.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a file and reads it line by line into the message box, adding a line
    ''' break after each line read.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        'import text or htm file
        Dim messagetext, inputline As String
        Dim OFD As New OpenFileDialog
        OFD.Filter = "HTM Files (*.htm)|*.htm|HTML Files (*.html)|*.html|TEXT Files (*.txt)|*.txt|ALL Files (*.*)|*.*"
        OFD.Title = "Open an HTM / HTML or TXT file"
        OFD.ShowDialog()
        ' A cancelled dialog leaves FileName empty, so nothing is read and the message is kept.
        If OFD.FileName = "" Then
        Else
            Try
                ' Uses file number 1, as sendnow_Click does. Finally closes it even when opening
                ' or reading fails.
                FileOpen(1, OFD.FileName, OpenMode.Input)
                While Not EOF(1)
                    inputline = LineInput(1)
                    ' Every line gains vbNewLine, so the loaded text always ends with a line
                    ' break.
                    messagetext = messagetext + inputline + vbNewLine
                End While
            Catch
                MsgBox("Error opening HTML file", MsgBoxStyle.OkOnly)
            Finally
                FileClose(1)
            End Try

            ' After an error, whatever lines were read before it still replace the message.
            ' Setting the text fires message_TextChanged, which enables sending if it is not
            ' empty.
            Me.message.Text = messagetext
        End If
    End Sub
End Class
