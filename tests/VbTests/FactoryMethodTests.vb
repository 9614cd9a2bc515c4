Imports System.IO
Imports Xunit

Public Class FactoryMethodTests

    <Fact>
    Public Sub FactoryButtonAddsTheLastFileNameOption()
        ' Options.mdb is made from Options.sql beside the program. Application.StartupPath is the test
        ' host's folder here, so the schema is put there for the test and taken away after it.
        Dim folder = Application.StartupPath
        Dim schema = Path.Combine(folder, "Options.sql")
        Dim database = Path.Combine(folder, "Options.mdb")
        Dim ownSchema = File.Exists(schema)
        If Not ownSchema Then
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Options.sql"), schema)
        End If
        File.Delete(database)
        Try
            Using form As New FactoryMethod.Form1()
                form.Show()
                form.Button1.PerformClick()
            End Using

            Dim c As New ADODB.Connection()
            c.ConnectionString = "Data Source=" & database
            c.Open()
            Dim r As New ADODB.Recordset()
            r.Open("Options", c)
            Assert.Equal("LastFileName", r.Fields("Key").Value)
            Assert.Equal("file.txt", r.Fields("Value").Value)
            c.Close()
        Finally
            File.Delete(database)
            If Not ownSchema Then File.Delete(schema)
        End Try
    End Sub

End Class
