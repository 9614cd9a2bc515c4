' A Windows Forms window whose menu items use reflection to show details of its own assembly in a
' text box: name, code base, location, entry point, types, the members of its first type, and a
' hex dump of its manifest file. The hex dump is built on a thread-pool thread into the shared
' Contents field, then handed back to the UI thread through Invoke. Other items load
' ReflectionEventDemo.exe from the application folder. They create a form from it, and then either
' attach a handler to its Click event or call a non-public method on it by name.
Imports System.Reflection
Imports System.IO
Imports System.Threading

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    <STAThread()> Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    ''' <summary>
    ''' GetCallingAssembly gives the assembly of the method that called this one, which is the
    ''' assembly that holds this form.
    ''' </summary>
    Private Function GetAssembly() As Assembly
        Return [Assembly].GetCallingAssembly()
    End Function

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        TextBox1.Text = GetAssembly.FullName
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        TextBox1.Text = GetAssembly.CodeBase
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        TextBox1.Text = GetAssembly.GetManifestResourceInfo("ReflectionDemo.exe.licenses").FileName
    End Sub

    ''' <summary>
    ''' Appends one line, so successive calls build up a listing instead of replacing the text.
    ''' </summary>
    Private Sub InsertText(ByVal Text As String)
        TextBox1.Text += Text & vbCrLf
    End Sub

    ''' <summary>
    ''' GetMethods and GetFields return only public members, so private members of the type are not
    ''' listed.
    ''' </summary>
    Private Sub InsertModuleElements(ByVal AType As Type)
        Dim Member As Reflection.MethodInfo
        Dim Field As Reflection.FieldInfo

        Dim methods As Reflection.MethodInfo() = AType.GetMethods()

        Dim etor As IEnumerator = methods.GetEnumerator()

        TextBox1.Text += "Methods:" & vbCrLf
        While etor.MoveNext
            Member = CType(etor.Current, Reflection.MethodInfo)
            TextBox1.Text += Member.Name & vbCrLf
        End While

        Dim fields As Reflection.FieldInfo() = AType.GetFields()
        etor = fields.GetEnumerator
        TextBox1.Text += "Fields:" & vbCrLf
        While etor.MoveNext
            Field = CType(etor.Current, Reflection.FieldInfo)
            TextBox1.Text += Field.Name & vbCrLf
        End While
    End Sub

    ''' <summary>
    ''' Lists the name of the first module, then the first type returned by GetTypes, then that
    ''' type's methods and fields.
    ''' </summary>
    Private Sub WalkModule()
        InsertText(GetAssembly.GetModules()(0).Name)
        InsertText(GetAssembly.GetTypes()(0).Name)

        InsertModuleElements(GetAssembly.GetTypes()(0))
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        WalkModule()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Clear()
    End Sub

    ''' <summary>
    ''' Written by the worker thread in WriteFileAsHex and read by UpdateText on the UI thread.
    ''' </summary>
    Dim Contents As String

    ''' <summary>
    ''' Runs on a thread-pool thread. GetFiles()(0) is the assembly's manifest file.
    ''' </summary>
    Private Sub WriteFileAsHex(ByVal state As Object)
        Dim fs As IO.FileStream
        Dim c As Integer

        fs = GetAssembly.GetFiles()(0)

        ' VB array bounds are upper indexes, so Length - 1 gives exactly Length bytes.
        Dim buffer(fs.Length - 1) As Byte
        fs.Read(buffer, 0, fs.Length)
        fs.Close()

        SyncLock GetType(Form1)
            Contents = ""
            For c = 0 To UBound(buffer)
                ' Adds a space after every 8 bytes and a line break after every 16. At byte 16,
                ' for example, both tests pass, so the previous line ends with a space.
                If c Mod 8 = 0 And c > 0 Then
                    Contents += " "
                End If
                If c Mod 16 = 0 And c > 0 Then
                    Contents += vbCrLf
                End If

                ' PadLeft keeps each byte two digits wide, so 10 is written as "0A" and not "A".
                Contents += Hex(buffer(c)).PadLeft(2, "0"c)
            Next
        End SyncLock

        ' Controls may only be touched on the thread that created them, so the text update is
        ' marshalled to the UI thread.
        Me.Invoke(New MethodInvoker(AddressOf UpdateText))
    End Sub

    Private Sub UpdateText()
        TextBox1.Text = Contents
        StatusBar1.Text = "Loaded"
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        StatusBar1.Text = "Loading File..."
        TextBox1.Clear()

        ' Queuing the work returns at once, so "Loading File..." stays visible until UpdateText
        ' replaces it.
        ThreadPool.QueueUserWorkItem(AddressOf WriteFileAsHex)
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        TextBox1.Clear()
        InsertText(GetAssembly.Location)
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        TextBox1.Clear()
        InsertText(GetAssembly.EntryPoint.Name)
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        TextBox1.Clear()
        Dim Type As Type
        For Each Type In GetAssembly.GetTypes()
            TextBox1.Text += Type.Name & vbCrLf
        Next
    End Sub

    Private ReadOnly Property Target() As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ReflectionEventDemo.exe")
        End Get
    End Property

    ''' <summary>
    ''' Creates the first type in the target assembly through its default constructor. It then
    ''' attaches Handler to the first event named Click, so clicking that form shows a message from
    ''' this application.
    ''' </summary>
    Private Sub AssignEvent()
        Dim ass As [Assembly] = [Assembly].LoadFrom(Target)
        Dim type As Type = ass.GetTypes()(0)
        Dim instance As Form = CType(ass.CreateInstance(type.FullName), Form)
        instance.Show()
        Dim member As EventInfo
        Dim clickHandler As EventHandler = AddressOf Handler

        For Each member In type.GetEvents()
            If member.Name = "Click" Then
                member.AddEventHandler(instance, clickHandler)
                Exit For
            End If
        Next
    End Sub

    Private Sub Handler(ByVal sender As Object, ByVal e As EventArgs)
        MsgBox("Called from " & Application.ProductName)
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Application.Exit()
    End Sub

    Private Sub MenuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuHelpAbout.Click
        MsgBox("Caldemex VB.NET Unleashed" & vbCrLf & "Written by Jane Sample", MsgBoxStyle.OKOnly + MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        AssignEvent()
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Dim ass As [Assembly] = [Assembly].LoadFrom(Target)
        Dim type As Type = ass.GetType("ReflectionEventDemo.Form1")
        Dim instance As Form = CType(ass.CreateInstance(type.FullName), Form)
        ' Any failure is shown in a message box. Invoke wraps an exception thrown inside
        ' SecurityTest, so the message shown is that wrapper's. A missing method gives a null
        ' reference error, which is shown the same way.
        Try
            type.GetMethod("SecurityTest", BindingFlags.NonPublic + BindingFlags.Instance).Invoke(instance, New Object() {})
        Catch ex As Exception
            MsgBox("Exception: " & ex.Message)
        End Try
    End Sub

End Class
