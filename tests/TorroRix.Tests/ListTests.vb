''' <summary>
''' The Manage List jobs on list1.csv in datapath, the current folder.
''' </summary>
<Collection("Form1")>
Public Class ListTests
    <Fact>
    Public Sub DeleteRemovesEveryCopyOfTheAddress()
        ' NewFolder makes a fresh temp folder the current one, so the list1.csv written next is
        ' the list Form1 works on.
        NewFolder()
        ' The address to delete appears twice, once bare and once followed by ",Al", so both
        ' copies go only if the match looks at the part before the comma.
        File.WriteAllLines("list1.csv", {"a@x.com", "b@x.com,Bob", "a@x.com,Al", "c@x.com"})
        Using form = Started()
            form.deleteaddress.Text = "a@x.com"
            ' Press first selects Button1's tab and then clicks it, as a user would.
            Press(form.Button1)
            Assert.Equal({"b@x.com,Bob", "c@x.com"}, File.ReadAllLines("list1.csv"))
            ' The count in the message, 2, is the number of matching lines removed, and the
            ' address box is emptied afterwards.
            Assert.Equal("Removing a@x.com....." & vbNewLine & "2 copies of a@x.com removed", form.TextBox1.Text)
            Assert.Equal("", form.deleteaddress.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveMemberDropsTheAddress()
        NewFolder()
        File.WriteAllLines("list1.csv", {"a@x.com", "b@x.com,Bob"})
        Using form = Started()
            ' removemember is called directly with the address and "1"; the test checks only that
            ' the matching line goes and the other line stays.
            form.removemember("a@x.com", "1")
            Assert.Equal({"b@x.com,Bob"}, File.ReadAllLines("list1.csv"))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateSizeCountsTheLines()
        NewFolder()
        File.WriteAllLines("list1.csv", {"a@x.com", "b@x.com", "c@x.com"})
        Using form = Started()
            Press(form.Button2)
            ' Button2 sets TextBox10 to the number of lines in list1.csv, three here.
            Assert.Equal("3", form.TextBox10.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LoadAppendsTheFilesAddresses()
        Dim dir = NewFolder()
        File.WriteAllLines("list1.csv", {"a@x.com"})
        File.WriteAllLines("more.txt", {"b@x.com", "", "c@x.com"})
        Using form = Started()
            ' The answer is queued before the click because the file dialog blocks in ShowDialog;
            ' the timer finds the dialog and types the full path.
            OnNextDialog(Sub(d) ChooseFile(d, Path.Combine(dir, "more.txt")))
            Press(form.Button19)
            Assert.Equal({"a@x.com", "b@x.com", "c@x.com"}, File.ReadAllLines("list1.csv"))
            Assert.Equal("You have added 2 new members to the list" & vbNewLine & "This list now has 3 members", form.TextBox1.Text)
            Assert.Equal("3", form.TextBox10.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CleanRemovesDuplicatesAndMalformedEntries()
        NewFolder()
        File.WriteAllLines("list1.csv", {"b@x.com", "a@x.com", "b@x.com", "bad", "c@x.com"})
        Using form = Started()
            Press(form.Button20)
            Assert.Equal({"a@x.com", "b@x.com", "c@x.com"}, File.ReadAllLines("list1.csv"))
            Assert.Equal("Removed 1 malformed entries from the list" & vbNewLine & "Removed 1 duplicate entires from the list", form.TextBox1.Text)
            ' The form must be enabled again once the clean has finished.
            Assert.True(form.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ListTypeIsSavedWithItsBanner()
        NewFolder()
        Using form = Started()
            ' With ComboBox1 left as it is, Button10 saves "Other" to genre.txt.
            Press(form.Button10)
            Assert.Equal("Other", File.ReadAllText("genre.txt").Trim())
            Assert.Equal("Other is your chosen list type", form.TextBox1.Text)
            form.ComboBox1.Text = "Science"
            Press(form.Button10)
            Assert.Equal("Science", File.ReadAllText("genre.txt").Trim())
            ' Choosing Science also changes bannercode, which must then contain advert013.
            Assert.Contains("advert013", form.bannercode)
        End Using
    End Sub

    <Fact>
    Public Sub ExcelShowsTheListUntilItsWindowCloses()
        Dim dir = NewFolder()
        File.WriteAllLines("list1.csv", {"a@x.com", "b@x.com"})
        Using form = Started()
            ' PictureBox14 has no PerformClick, so Raise calls its protected OnClick through
            ' reflection.
            Raise(form.PictureBox14, "OnClick", EventArgs.Empty)
            ' While the sheet is open, the main form is disabled and at half opacity; closing the
            ' sheet restores both.
            Assert.False(form.Enabled)
            Assert.Equal(0.5, form.Opacity)
            ' The sheet window is found by its title, the folder joined to list1.csv.
            Dim sheet = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Text = dir & "\list1.csv")
            Assert.Equal({"a@x.com", "b@x.com"}, sheet.Controls.OfType(Of ListBox)().Single().Items.Cast(Of String)())
            sheet.Close()
            Assert.True(form.Enabled)
            Assert.Equal(1.0, form.Opacity)
            Assert.False(sheet.Visible)
        End Using
    End Sub
End Class
