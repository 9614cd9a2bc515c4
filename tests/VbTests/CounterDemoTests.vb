Imports CounterDemo
Imports Xunit

Public Class CounterDemoTests

    <Fact>
    Public Sub EachClickPutsTheNextLettersInTheTitle()
        Dim titles As New List(Of String)
        ' Form1.Main runs the form's message loop on this thread, so a WinForms timer ticking in
        ' that loop drives it: the first tick that finds the form records its title, clicks 26
        ' times recording each title, then closes the form, which ends Main.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim f = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                                       ' Ticks before the form is open do nothing.
                                       If f Is Nothing Then Return
                                       titles.Add(f.Text)
                                       For i = 1 To 26
                                           f.Button1.PerformClick()
                                           titles.Add(f.Text)
                                       Next
                                       f.Close()
                                   End Sub
            timer.Start()
            Form1.Main()
        End Using
        ' A, B ... Z, then Z carries into a second letter.
        Assert.Equal(Enumerable.Range(AscW("A"c), 26).Select(Function(c) ChrW(c).ToString()).Concat({"AA"}), titles)
    End Sub

End Class
