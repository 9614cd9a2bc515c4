''' <summary>045 UseWebDicelocalhost: the SOAP proxy calls part 007's dice service served on this machine (./run serve 007 first), in one session.</summary>
Public Class Part045

    Public Shared Sub Run()
        Dim Dice As New UseWebDice.localhost.Dice
        ' ./run serve 007 serves the service at the root of port 8007, not at the proxy's localhost/Dice.
        Dice.Url = "http://localhost:8007/Service1.asmx"
        ' The service keeps the sum and count in the session; the container carries its cookie.
        Dice.CookieContainer = New System.Net.CookieContainer
        Console.WriteLine("Roll(3): " & String.Join(" ", Dice.Roll(3)))
        Console.WriteLine("Roll(2): " & String.Join(" ", Dice.Roll(2)))
        Console.WriteLine("GetCount: " & Dice.GetCount())
        Console.WriteLine("GetSum: " & Dice.GetSum())
        Console.WriteLine("AverageRoll: " & Dice.AverageRoll())
    End Sub

End Class
