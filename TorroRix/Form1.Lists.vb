Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public totalcount As Integer
    Friend WithEvents ProgressBar3 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Appends every non-blank line of a chosen file to list1.csv in datapath, then counts every
    ''' line of list1.csv and shows both numbers. The append and the count both use file number 1,
    ''' one after the other.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' add txt files using windows dialog

        Dim objWriter As System.IO.StreamWriter
        Dim ln As String
        Dim emailcount As Integer
        Dim totalmember As Integer
        Dim datalocation As String
        Dim lineText As String
        Dim OFD As New OpenFileDialog
        ' The first filter entry matches only *.txt, so the dialog opens showing text files.
        OFD.Filter = "HTM Files TEXT Files (*.txt)|*.txt|CSV Files (*.csv)|*.csv|ALL Files (*.*)|*.*"
        OFD.Title = "Open a TXT or CSV file"
        ' The dialog result is not checked. A cancelled dialog leaves FileName empty, and the If
        ' below then skips the append.
        OFD.ShowDialog()
        datalocation = datapath & "\list1.csv"
        If OFD.FileName <> "" Then
            FileOpen(1, OFD.FileName, OpenMode.Input)
            ' AppendText creates list1.csv if it does not exist yet and otherwise writes after its
            ' last line, so earlier members are kept.
            objWriter = System.IO.File.AppendText(datalocation)
            Do While Not EOF(1)
                lineText = LineInput(1)
                ' Blank lines are neither copied nor counted. For example, a file with three
                ' addresses and one empty line gives emailcount 3 and appends three lines.
                If lineText <> "" Then
                    emailcount = emailcount + 1
                    objWriter.WriteLine(lineText)
                End If
            Loop
            objWriter.Close()
        End If

        ' Number 1 is closed here so that it can be opened again at once for the count of the
        ' whole list.
        FileClose(1)
        datalocation = datapath & "\list1.csv"
        ' This pass counts the whole list, old and new lines, blank ones included. TextBox10
        ' therefore shows lines, not checked addresses.
        FileOpen(1, datalocation, OpenMode.Input)
        'count total entries
        Do While Not EOF(1)
            ln = LineInput(1)
            totalmember = totalmember + 1
        Loop
        ' The Integer is converted to text for the box, as Button2_Click and sendnow_Click also
        ' do.
        TextBox10.Text = totalmember

        FileClose(1)
        TextBox1.Text = "You have added " & emailcount & " new members to the list"
        TextBox1.Text = TextBox1.Text & vbNewLine & "This list now has " & totalmember & " members"

    End Sub
    ''' <summary>
    ''' Opens list1.csv in a visible Excel window. The form stays half transparent and disabled
    ''' until xlApp_WorkbookBeforeClose restores it when a workbook is closed.
    ''' </summary>
    Private Sub PictureBox14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        'view list in excel
        xlApp = CreateObject("Excel.Application")
        Me.Opacity = 0.5
        Me.Enabled = False
        Dim datalocation As String
        datalocation = datapath & "\list1.csv"
        xlApp.Visible = True
        ' The ninth argument of OpenText is the comma-delimiter flag. With the double-quote
        ' qualifier, a field such as "Ann, Smith" stays in one column.
        xlApp.Workbooks.OpenText(datalocation, , , , Excel.XlTextQualifier.xlTextQualifierDoubleQuote, , , , True)
    End Sub
    ''' <summary>
    ''' Cleans list1.csv in two passes. The first sorts and removes repeated lines into temp.csv.
    ''' The second drops lines that do not look like addresses into list-temp.csv. Each pass
    ''' replaces list1.csv only when it wrote something, and the counts are reported at the end.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        'cleanup list

        Me.Cursor = Cursors.WaitCursor
        ' The form is disabled for the whole cleanup and re-enabled only at the end of the method.
        Me.Enabled = False
        TextBox1.Text = "Cleaning list"

        Dim objWriter As System.IO.StreamWriter
        Dim found As String
        Dim members() As String
        Dim i, c, DupCheck As Integer
        Dim fd As String
        Dim cc As Integer = 0
        Dim listno As Integer
        Dim entry As Integer
        Dim cl As Integer
        Dim malformed As String
        Dim malformymember As String
        Dim duplicatecount As Integer = 0
        i = 0
        c = 0
        DupCheck = 0
        Dim datalocation As String
        Dim templist As String
        Dim dedupedlist As String
        datalocation = datapath & "\list1.csv"
        templist = datapath & "\list-temp.csv"
        dedupedlist = datapath & "\temp.csv"
        ' The first read only counts lines, so that the array below can be sized before the lines
        ' are stored.
        FileOpen(7, datalocation, OpenMode.Input)
        Do While Not EOF(7)
            fd = LineInput(7)
            cc = cc + 1
        Loop
        FileClose(7)
        'determine amount of entries
        listno = cc
        ' cc is reused as the next free index while the lines are stored.
        cc = 0
        'put each line of list into the array members
        ReDim members(0 To listno)


        ' The array holds listno + 1 slots, so one slot beyond the file's lines stays Nothing.
        ' Array.Sort places Nothing first, and Nothing equals "" in VB string comparison, so that
        ' slot is never written.
        FileOpen(6, datalocation, OpenMode.Input)
        Do While Not EOF(6)
            members(cc) = LineInput(6)
            cc = cc + 1
        Loop
        FileClose(6)
        ' Sorting puts equal lines next to each other, so a repeated line can be found by
        ' comparing each line with the next. For example, the lines b, a, b become Nothing, a, b,
        ' b.
        Array.Sort(members)
        ' A line is written only when it differs from the next, so each run keeps its last copy
        ' and every earlier copy adds one to duplicatecount. With Nothing, a, b, b and listno 3,
        ' the loop writes a, counts one duplicate at i = 2, and stops at i = 3. Blank lines equal
        ' the Nothing slot and each other, so they also add to the duplicate count.
        Do Until i = listno
            If members(i) <> members(i + 1) Then
                If members(i) <> "" Then
                    ' temp.csv is opened, appended to and closed for each written line, so nothing
                    ' stays open if the loop stops early.
                    objWriter = System.IO.File.AppendText(dedupedlist)
                    objWriter.WriteLine(members(i))
                    objWriter.Close()
                    found = "yes"
                    Dim progress As Object
                    ' Progress is the share of lines compared so far. For example, i = 1 with
                    ' listno = 4 gives 25.
                    progress = (i / listno) * 100
                    If progress > 100 Then
                        progress = 100
                    End If
                    ProgressBar3.Value = progress
                End If
            Else
                duplicatecount = duplicatecount + 1
            End If
            i = i + 1
        Loop
        ' The loop ends with i = listno. That last slot has no next line to compare with, so it is
        ' written here if it is not empty.
        If (members(i) <> "") Then
            objWriter = System.IO.File.AppendText(dedupedlist)
            objWriter.WriteLine(members(i))
            objWriter.Close()
            found = "yes"
        End If
        ' found stays unset when no line was written, for example for an empty list, and list1.csv
        ' is then left as it was.
        If found = "yes" Then
            ' The old list goes first because File.Copy without overwrite fails on an existing
            ' target. temp.csv is then removed.
            System.IO.File.Delete(datalocation)
            System.IO.File.Copy(dedupedlist, datalocation)
            System.IO.File.Delete(dedupedlist)
        End If
        i = 0
        datalocation = datapath & "\list1.csv"
        templist = datapath & "\list-temp.csv"
        ' The second pass reads the list as the first pass left it, deduplicated or unchanged.
        FileOpen(5, datalocation, OpenMode.Input)
        Do While Not EOF(5)
            cl = cl + 1
            malformymember = LineInput(5)
            ' A line is rejected when it has no "." or no "@", or when it contains any of < > ( )
            ' ? $ €. A space is not tested here, but the send loop does reject lines with a space.
            If malformymember.IndexOf(".") = -1 Then malformed = "yes"
            If malformymember.IndexOf("@") = -1 Then malformed = "yes"
            If malformymember.IndexOf("<") <> -1 Then malformed = "yes"
            If malformymember.IndexOf(">") <> -1 Then malformed = "yes"
            If malformymember.IndexOf("(") <> -1 Then malformed = "yes"
            If malformymember.IndexOf(")") <> -1 Then malformed = "yes"
            If malformymember.IndexOf("?") <> -1 Then malformed = "yes"
            If malformymember.IndexOf("$") <> -1 Then malformed = "yes"
            If malformymember.IndexOf("€") <> -1 Then malformed = "yes"
            ' entry rises for every line and falls again for each kept line, so it ends as the
            ' number of rejected lines. For example, 5 lines with 2 kept give 3.
            entry = entry + 1
            If malformed <> "yes" Then
                objWriter = System.IO.File.AppendText(templist)
                objWriter.WriteLine(malformymember)
                objWriter.Close()
                ' c counts the lines written to list-temp.csv, which decides below whether the
                ' list is replaced.
                c = c + 1
                entry = entry - 1
            End If
            ' The flag is cleared for each line so that one bad line does not reject the lines
            ' after it.
            malformed = "no"
            Dim progress As Object
            ' cl and totalcount are Integers, but "/" returns a Double. A totalcount of 0
            ' therefore gives infinity, which the clamp turns into 100.
            progress = cl / totalcount * 100
            If progress > 100 Then progress = 100
            ProgressBar3.Value = progress
        Loop
        FileClose(5)
        ' When some lines were kept, list-temp.csv replaces the list. When none were kept but some
        ' were rejected and the list had more than one line, the list is emptied.
        If c > 0 Then
            System.IO.File.Delete(datalocation)
            System.IO.File.Copy(templist, datalocation)
            System.IO.File.Delete(templist)
        ElseIf entry > 0 And listno > 1 Then
            System.IO.File.WriteAllText(datalocation, "")
        End If
        ' Because entry starts at zero and is decremented only after an increment, the clamp only
        ' guards the report against a negative count.
        If entry < 0 Then entry = 0
        ' For a one-line list, both reported counts are forced to zero.
        If listno = 1 Then duplicatecount = 0
        If listno = 1 Then entry = 0
        ' The report replaces the earlier log text in TextBox1.
        TextBox1.Text = "Removed " & entry & " malformed entries from the list" & vbNewLine & "Removed " & duplicatecount & " duplicate entires from the list"
        ProgressBar3.Value = 0
        duplicatecount = 0
        Me.Enabled = True
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Rewrites list1.csv without any line whose text before the first comma equals member, using
    ''' listout.txt in the working directory as the new copy. removed counts the dropped lines.
    ''' </summary>
    Public Sub removemember(ByVal member As String, ByVal listno As String)
        'remove member from list
        Dim removed As Integer
        Dim entryLine As String
        Dim commaPos As Integer
        Dim filename As String
        Dim infile, outfile As System.IO.FileStream
        filename = datapath & "\list1.csv"
        infile = New System.IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read)
        Dim lineLength As Integer
        Dim reader As New System.IO.StreamReader(infile)
        ' listout.txt is a relative path, so it is written in the current working directory, not
        ' in datapath. FileMode.Create empties any earlier copy.
        outfile = New System.IO.FileStream("listout.txt", IO.FileMode.Create, IO.FileAccess.Write)
        Dim writer As New System.IO.StreamWriter(outfile)
        Try
            ' Peek returns -1 at the end of the stream, which ends the loop after the last line.
            Do While reader.Peek() > -1
                entryLine = reader.ReadLine()
                lineLength = Len(entryLine)
                commaPos = entryLine.IndexOf(",")
                If commaPos = -1 Then commaPos = lineLength
                If entryLine.Substring(0, commaPos) <> member Then writer.WriteLine(entryLine)
                If entryLine.Substring(0, commaPos) = member Then removed = removed + 1
            Loop
            ' Both streams are closed before the list is replaced, so that no open handle holds
            ' it. The Finally block closes them again, and that second close has no further
            ' effect.
            reader.Close()
            writer.Close()
            System.IO.File.Delete(filename)
            System.IO.File.Copy("listout.txt", filename)
            System.IO.File.Delete("listout.txt")
        Catch ex As System.IO.IOException
            MsgBox(ex.Message)
        Finally
            reader.Close()
            writer.Close()
        End Try
        ' The address box is cleared after a success and after a caught IO error.
        deleteaddress.Text = ""
    End Sub
    ''' <summary>
    ''' Counts the lines of list1.csv, blank ones included, and shows the number in TextBox10 in the
    ''' same way as Button19_Click.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'count total entries
        Dim ln As String
        Dim filename As String
        Dim totalmember As Integer
        filename = datapath & "\list1.csv"
        FileOpen(1, filename, OpenMode.Input)
        Do While Not EOF(1)
            ln = LineInput(1)
            totalmember = totalmember + 1
        Loop
        TextBox10.Text = totalmember
        FileClose(1)
    End Sub

    ''' <summary>
    ''' The terms text replaces whatever log TextBox1 held.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' call terms and conditions
        Dim terms As String
        terms = "By using this software, you expressly agree that such use is at your own risk. Quadenor LLP endeavours to provide a service of the highest quality, but cannot guarantee that our service will be uninterrupted or error-free, or that the service selected will reach the intended recipient. " & vbNewLine & "Quadenor LLP PROVIDES THIS SOFTWARE AND ITS CONTENTS ON AN 'AS IS' BASIS AND MAKES NO REPRESENTATIONS OR WARRANTIES OF ANY KIND, EXPRESS OR IMPLIED, WITH RESPECT TO THIS SOFTWARE OR ITS OPERATION, CONTENTS, PRODUCTS OR SERVICES." & vbNewLine & "Quadenor LLP DOES NOT REPRESENT OR WARRANT THAT INFORMATION AVAILABLE ON IN THE SOFTWARE IS ACCURATE, CURRENT OR COMPLETE, AND WE DISCLAIM ANY AND ALL REPRESENTATIONS AND WARRANTIES, INCLUDING BUT NOT LIMITED TO ANY WARRANTY OF MERCHANTABILITY OR FITNESS FOR A PARTICULAR PURPOSE TO THE FULL EXTENT PERMITTED BY THE APPLICABLE LAW." & vbNewLine & "IN NO EVENT SHALL Quadenor LLP BE LIABLE TO YOU OR TO ANY OTHER PERSON OR ENTITY, IN ANY MANNER (INCLUDING NEGLIGENCE) FOR DAMAGES OF ANY KIND ARISING FROM THE USE OF THIS SOFTWARE, INCLUDING BUT NOT LIMITED TO DIRECT, INDIRECT, ACTUAL, INCIDENTAL, PUNITIVE, SPECIAL OR CONSEQUENTIAL DAMAGES, LOST INCOME, REVENUE OR PROFITS, LOST OR DAMAGED DATA, OR OTHER COMMERCIAL OR ECONOMIC LOSS, THAT RESULT FROM YOUR USE OF, OR INABILITY TO USE, THIS SOFTWARE, EVEN IF Quadenor LLP HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH DAMAGES OR SUCH DAMAGES ARE FORESEEABLE. BY USING THIS SOFTWARE YOU AGREE THAT THIS LIMITATION WILL APPLY TO ALL SERVICES, CONTENT, GOODS OR SERVICES AVAILABLETHROUGH THIS SOFTWARE. IN THE EVENT THAT THE APPLICABLE LAW DOES NOT ALLOW THE LIMITATION OR EXCLUSION OF LIABILITY OR DAMAGES, YOU AGREE THAT IN NO EVENT SHALL Quadenor LLP'S TOTAL LIABILITY TO YOU FOR ALL DAMAGES, LOSSES AND CAUSES OF ACTION OF ANY KIND EXCEED THE AMOUNT, IF ANY, YOU HAVE PAID Quadenor LLP FOR ANY GOODS OR SERVICES PURCHASED." & vbNewLine & "This software must be used in accordance with the current legislation with respect to the sending of emails and the data protection action. It is your responsibility to ensure no laws are broken by use of this software."
        TextBox1.Text = "Terms & Conditions" & vbNewLine & terms

    End Sub

    ''' <summary>
    ''' Opens the tutorials page with the default handler for web links.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        'tutorial link
        System.Diagnostics.Process.Start("http://newsletter.quadenor.example/tutorials")
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        'tutorial link
        System.Diagnostics.Process.Start("http://newsletter.quadenor.example/tutorials")
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only when it is attached with AddHandler.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        'home page
        System.Diagnostics.Process.Start("http://www.quadenor.example")
    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        'tutorial link
        System.Diagnostics.Process.Start("http://newsletter.quadenor.example/tutorials")

    End Sub

    ''' <summary>
    ''' Opens the home page, the same page as LinkLabel1.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        'upgrade fom trial
        System.Diagnostics.Process.Start("http://www.quadenor.example")
    End Sub

    ''' <summary>
    ''' Accepts the code only when each of the five boxes equals its expected group exactly, in
    ''' order. The groups are saved to code.txt, one per line, in the order that Form1_Load reads
    ''' them back.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'detect upgrade code
        If TextBox4.Text = "1824" And TextBox5.Text = "6161" And TextBox6.Text = "2588" And TextBox7.Text = "7169" And TextBox8.Text = "1007" Then
            TextBox1.Text = "Your upgrade code has been accepted thank you for your support"
            Dim afile As System.IO.FileStream
            ' FileMode.Create replaces any earlier code.txt in the working directory.
            afile = New System.IO.FileStream("code.txt", IO.FileMode.Create, IO.FileAccess.Write)
            Dim outStream As New System.IO.StreamWriter(afile)
            outStream.WriteLine(TextBox4.Text)
            outStream.WriteLine(TextBox5.Text)
            outStream.WriteLine(TextBox6.Text)
            outStream.WriteLine(TextBox7.Text)
            outStream.WriteLine(TextBox8.Text)

            outStream.Close()
            ' The boxes and Button4 are locked in the same way Form1_Load locks them for a paid
            ' account.
            TextBox4.Enabled = False
            TextBox5.Enabled = False
            TextBox6.Enabled = False
            TextBox7.Enabled = False
            TextBox8.Enabled = False
            Button4.Enabled = False
            ' sendnow_Click reads account on each send, so the banner is left out from the next
            ' send on.
            account = "paid"
        Else : TextBox1.Text = "Your upgrade code was NOT accepted, please try again"
        End If
    End Sub
    ''' <summary>
    ''' Saves the chosen list type to genre.txt and picks the banner for that type. Each If tests a
    ''' different value, so at most one matches. Unlike Form1_Load, there is no default first, so a
    ''' typed value that matches no branch keeps the banner that was already set.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        'choose list type
        If ComboBox1.Text = "Select" Then ComboBox1.Text = "Other"

        Dim afile As System.IO.FileStream
        ' genre.txt is written in the working directory and replaced on each save. Form1_Load
        ' reads its first line as the genre.
        afile = New System.IO.FileStream("genre.txt", IO.FileMode.Create, IO.FileAccess.Write)
        Dim outStream As New System.IO.StreamWriter(afile)
        outStream.WriteLine(ComboBox1.Text)
        outStream.Close()
        TextBox1.Text = ComboBox1.Text & " is your chosen list type"
        genre = ComboBox1.Text
        ' Only the advert number in the links differs from one branch to the next.
        If genre = "Adult" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert001.php><img src=http://newsletter.quadenor.example/adverts/image001.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        If genre = "Arts" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert002.php><img src=http://newsletter.quadenor.example/adverts/image002.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        If genre = "Business" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert003.php><img src=http://newsletter.quadenor.example/adverts/image003.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        If genre = "Computers" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert004.php><img src=http://newsletter.quadenor.example/adverts/image004.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        If genre = "Culture" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert005.php><img src=http://newsletter.quadenor.example/adverts/image005.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        If genre = "Education" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert006.php><img src=http://newsletter.quadenor.example/adverts/image006.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        If genre = "Entertainment" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert007.php><img src=http://newsletter.quadenor.example/adverts/image007.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        If genre = "Health" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert008.php><img src=http://newsletter.quadenor.example/adverts/image008.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        If genre = "News" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert009.php><img src=http://newsletter.quadenor.example/adverts/image009.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        If genre = "Recreation" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert010.php><img src=http://newsletter.quadenor.example/adverts/image010.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        If genre = "Reference" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert011.php><img src=http://newsletter.quadenor.example/adverts/image011.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        If genre = "Regional" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert012.php><img src=http://newsletter.quadenor.example/adverts/image012.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        If genre = "Science" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert013.php><img src=http://newsletter.quadenor.example/adverts/image013.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
        ' An empty combo box text lands here. "Select" never does, because it was already changed
        ' to "Other" above.
        If genre = "Other" Or genre = "" Then
            'add design code
            bannercode = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td><td><center><a href=http://newsletter.quadenor.example/adverts/advert014.php><img src=http://newsletter.quadenor.example/adverts/image014.gif width=480 height=60 border=0></a></td><td><center><font face=arial size=-2 color=black>Please visit them to show your support and to ensure future newsletters.</td></tr></table></td></tr></table><p>"
        End If
    End Sub
    ''' <summary>
    ''' Opens the upgrade page, where the code for Button4 is obtained.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'upgrade key
        System.Diagnostics.Process.Start("http://newsletter.quadenor.example/upgrade.php")
    End Sub
    ''' <summary>
    ''' The format shown matches Button19_Click, which copies each non-blank line as one member.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        'Format of adding multiple emails
        TextBox1.Text = "Example format for adding emails" & vbNewLine & "text file with 1 email on a new line . . " & vbNewLine & "email01@domain-name.com" & vbNewLine & "email02@domain-name.com" & vbNewLine & "email03@domain-name.com" & vbNewLine & "email04@domain-name.com"

    End Sub

    ''' <summary>
    ''' Opens the same tutorials page as the other tutorial links.
    ''' </summary>
    Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        System.Diagnostics.Process.Start("http://newsletter.quadenor.example/tutorials")
    End Sub
End Class
