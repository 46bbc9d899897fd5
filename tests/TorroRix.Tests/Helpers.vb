''' <summary>
''' Each test runs in a fresh temp folder made the current folder, where Form1 keeps its files.
''' Dialogs are answered from a timer, since the job blocks in ShowDialog until they close.
''' </summary>
Public Module Helpers
    Public Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        ChDir(dir)
        Return dir
    End Function

    Public Sub OnNextDialog(answer As Action(Of Form))
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Visible AndAlso Not TypeOf f Is TorroRix.Form1 Then
                                       t.Stop()
                                       answer(f)
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    Public Function Started() As TorroRix.Form1
        Dim form As New TorroRix.Form1()
        OnNextDialog(Sub(terms) terms.DialogResult = DialogResult.Yes)
        form.Show()
        Return form
    End Function
End Module
