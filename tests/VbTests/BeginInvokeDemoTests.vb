Imports System.Collections.Generic
Imports System.Threading
Imports BeginInvokeDemo
Imports Xunit

Public Class BeginInvokeDemoTests

    <Fact>
    Public Sub LoadFillsTheListThroughBeginInvokeAndShowsEndInvokesResult()
        Dim shown As List(Of String) = Nothing
        Dim items As Object() = Nothing
        ' EndInvoke blocks the form's thread until the queued call has run: a thread of its own
        ' keeps this test from hanging when it never does.
        Dim ui As New Thread(Sub()
                                 Using f As New Form1
                                     shown = Dialogs.Answer(AddressOf f.Show)
                                     items = f.ListBox1.Items.Cast(Of Object)().ToArray()
                                 End Using
                             End Sub)
        ui.IsBackground = True
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        Assert.True(ui.Join(30000), "Load did not end")
        Assert.Equal({"100000", "True"}, shown)
        Assert.Equal(Enumerable.Range(0, 100001).Cast(Of Object)(), items)
    End Sub

End Class
