Imports System.Linq
Imports System.Reflection
Imports Xunit

''' <summary>
''' Each test drives a real Form1 through its menu handlers and then reads what they leave in
''' TextBox1, StatusBar1 or the message boxes they show.
''' </summary>
Public Class ReflectionDemoTests

    ''' <summary>
    ''' Fetches the menu item through a non-public instance property of Form1 with that name and
    ''' clicks it. If the name is misspelled, GetProperty returns Nothing and the line throws
    ''' instead of clicking nothing.
    ''' </summary>
    Private Shared Sub Click(ByVal form As ReflectionDemo.Form1, ByVal item As String)
        CType(GetType(ReflectionDemo.Form1).GetProperty(item, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), MenuItem).PerformClick()
    End Sub

    ''' <summary>
    ''' Each row names a menu item and a regular expression that the whole of TextBox1's text must
    ''' match. For example, MenuItem13 must leave exactly "Main" and one CRLF.
    ''' </summary>
    <Theory>
    <InlineData("MenuItem7", "^ReflectionDemo, Version=\d")>
    <InlineData("MenuItem8", "^file:///.*/ReflectionDemo\.exe$")>
    <InlineData("MenuItem10", "^ReflectionDemo\.exe\r\n.+\r\nMethods:\r\n(?s).*Fields:\r\n")>
    <InlineData("MenuItem12", "^/.*/ReflectionDemo\.exe\r\n$")>
    <InlineData("MenuItem13", "^Main\r\n$")>
    Public Sub AssemblyMenuShowsThisProgramsAssembly(ByVal item As String, ByVal pattern As String)
        Using form As New ReflectionDemo.Form1()
            form.Show()
            Click(form, item)
            Assert.Matches(pattern, form.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MyTypesListsTheFormAndMyManifestFindsTheLicenses()
        Using form As New ReflectionDemo.Form1()
            form.Show()
            Click(form, "MenuItem14")
            Assert.Contains("Form1", form.TextBox1.Lines)
            ' The licenses resource is embedded in the exe, so it names no file of its own.
            Click(form, "MenuItem9")
            Assert.Equal("", form.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GetFileDumpsTheExeAsHexFromThePool()
        Using form As New ReflectionDemo.Form1()
            form.Show()
            Click(form, "MenuItem11")
            ' The hex dump is built on the thread pool, and StatusBar1 only reads "Loaded" once it
            ' is done. DoEvents lets the posted updates run, and the 30 s cap makes a stuck load
            ' fail at the assert instead of hanging.
            Dim until = DateTime.Now.AddSeconds(30)
            Do While form.StatusBar1.Text <> "Loaded" AndAlso DateTime.Now < until
                Application.DoEvents()
            Loop
            Assert.Equal("Loaded", form.StatusBar1.Text)
            ' "MZ" and the first bytes of the PE header, eight bytes to a group.
            Assert.StartsWith("4D5A900003000000 04000000FFFF0000 " & vbCrLf, form.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DynamicEventHandlesClicksOnTheLoadedForm()
        Using form As New ReflectionDemo.Form1()
            form.Show()
            Click(form, "MenuItem6")
            ' MenuItem6 opens a form from another assembly, which is found by its full type name.
            ' Single fails if none or more than one is open.
            Dim loaded = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().FullName = "ReflectionEventDemo.Form1")
            Try
                ' OnClick is protected on Control, so it is invoked by reflection to raise Click
                ' as a user click would. Dialogs.Answer returns the texts of the message boxes
                ' shown during the call.
                Dim shown = Dialogs.Answer(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(loaded, New Object() {EventArgs.Empty}))
                Assert.Equal(New String() {"Called from ReflectionDemo"}, shown)
            Finally
                ' The loaded form is closed even when the assertion fails, so it stays out of
                ' Application.OpenForms for later tests.
                loaded.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SecurityTestAndAboutShowTheirMessages()
        Using form As New ReflectionDemo.Form1()
            form.Show()
            Assert.Equal(New String() {"Must have security permissions!"}, Dialogs.Answer(Sub() Click(form, "MenuItem15")))
            Assert.Equal(New String() {"Caldemex VB.NET Unleashed" & vbCrLf & "Written by Jane Sample"}, Dialogs.Answer(Sub() Click(form, "MenuHelpAbout")))
        End Using
    End Sub

    <Fact>
    Public Sub FileExitClosesTheForm()
        ' There is no Using here, because the exit item is expected to dispose the form itself,
        ' and that is what the assertion checks.
        Dim form As New ReflectionDemo.Form1()
        form.Show()
        Click(form, "MenuItem2")
        ' Application.Exit posts a quit message: let it go by before the next test.
        MessagePump.PumpUntil(Function() False, 200)
        Assert.True(form.IsDisposed)
    End Sub

End Class
