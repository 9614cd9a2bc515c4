''' <summary>013 ClassFeatures: Base.GetName and Child.GetName each give their own nested class's name.</summary>
Public Class Part013

    Public Shared Sub Run()
        Console.WriteLine("Base.GetName: " & ClassFeatures.Base.GetName())
        Console.WriteLine("Child.GetName: " & ClassFeatures.Child.GetName())
    End Sub

End Class
