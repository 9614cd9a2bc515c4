Imports ParameterClass
Imports Xunit

Public Class ParameterClassTests

    <Theory>
    <InlineData("0", True)>
    <InlineData("101", False)>
    Public Sub RangeTellsWhetherTheNumberIsWithin0To100(ByVal typed As String, ByVal within As Boolean)
        Using f As New Form1
            f.Show()
            f.TextBox1.Text = typed
            ' Traced for "0": the box reads "0 <= 0 <= 100 is True". For "101" it ends in False.
            Assert.Equal({"0 <= " & typed & " <= 100 is " & within.ToString()}, Dialogs.Answer(AddressOf f.Button1.PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub RangeRefusesTheStartingText()
        Using f As New Form1
            f.Show()
            ' TextBox1's starting text doesn't convert to a number, so the cast fails and the
            ' InvalidCastException passes up through PerformClick.
            Assert.Throws(Of InvalidCastException)(Sub() f.Button1.PerformClick())
        End Using
    End Sub

End Class
