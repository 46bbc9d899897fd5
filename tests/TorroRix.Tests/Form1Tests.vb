<Collection("Form1")>
Public Class Form1Tests
    <Fact>
    Public Sub StartsAsFreeAccountAfterTheTerms()
        NewFolder()
        Dim form = Started()
        Assert.Equal("Welcome to the Quadenor Newsletter System", form.TextBox1.Text)
        Assert.Equal("free", form.account)
    End Sub
End Class
