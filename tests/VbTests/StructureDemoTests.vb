Imports Xunit

Public Class StructureDemoTests

    <Fact>
    Public Sub AssignRaisesChangedPerFieldAndFullNameShowsTheNames()
        Using form As New StructureDemo.Form1()
            form.Show()
            form.TextBoxFirstName.Text = "Jane"
            form.TextBoxLastName.Text = "Doe"
            ' All three inputs are set before Button1 is clicked, so the one assignment reports
            ' each field change in turn.
            form.ComboBoxEyeColor.SelectedIndex = 1
            ' Eye colour is set first, then first name, then last name: one notice each.
            Assert.Equal({"  changed", "Jane  changed", "Jane Doe changed"}, Dialogs.Answer(Sub() form.Button1.PerformClick()))
            ' Button2 shows the full name with the first name first.
            Assert.Equal({"Jane Doe"}, Dialogs.Answer(Sub() form.Button2.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub FullNameLastNameFirst()
        ' FullName(False) puts the last name first, separated by a comma: "Jane" and "Doe" give
        ' "Doe, Jane".
        Assert.Equal("Doe, Jane", New StructureDemo.Description("Jane", "Doe").FullName(False))
    End Sub

End Class
