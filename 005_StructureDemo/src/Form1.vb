' Copies the form's text boxes and eye-colour list into one Description when Button1 is clicked,
' and shows its full name when Button2 is clicked. On load the form routes Changed to a message
' box and fills the list in enum order, so each list index matches the enum value Assign casts it
' to.
Option Strict On
Public Class Form1

#Region "Code"

        Private FDescription As Description

        Private Sub Assign()
            ' Index 0, 1, 2 maps to Blue, Brown, Green; with no pick, the eye colour is left as it is.
            If ComboBoxEyeColor.SelectedIndex >= 0 Then FDescription.EyeColor = CType(ComboBoxEyeColor.SelectedIndex, EyeColor)
            ' Each assignment raises Changed, so one click shows two or three messages.
            FDescription.FirstName = TextBoxFirstName.Text
            FDescription.LastName = TextBoxLastName.Text
        End Sub

        Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
            Assign()
        End Sub

        Private Sub InitializeEyeColors()
            ComboBoxEyeColor.Items.Add(EyeColor.Blue)
            ComboBoxEyeColor.Items.Add(EyeColor.Brown)
            ComboBoxEyeColor.Items.Add(EyeColor.Green)
        End Sub

        Private Sub Changed(ByVal ADescription As Description)
            MsgBox(ADescription.FullName(True) & " changed")
        End Sub

        Private Sub Initialize()
            AddHandler FDescription.Changed, AddressOf Changed
            InitializeEyeColors()
        End Sub

        Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Dim Foo As New Description
            Initialize()
        End Sub

        Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
            ' The name is always shown in first-name order.
            MsgBox(FDescription.FullName(True))
        End Sub


#End Region

    Private Description2 As Description
End Class
