' Models one three-lamp traffic signal drawn inside a given rectangle. The constructor lays out
' the lamps, lights green and starts a background thread. That thread repeatedly sleeps, advances
' to the next lamp and raises OnChange so the owner can repaint. Lamp state in FLights is written
' by that thread and read by whichever thread calls Draw. Dispose stops the thread once.
Imports System.Drawing
Imports System
Imports System.Threading


Public Class Signal
    ''' <summary>
    ''' Raised from the cycle thread after each lamp change, with the Signal as sender and Nothing
    ''' as the event arguments.
    ''' </summary>
    Event OnChange(ByVal sender As Object, ByVal e As EventArgs)

    Sub Draw(ByVal Graphic As Graphics)
        Graphic.FillRectangle(Brushes.Brown, Rect)
        DrawLights(Graphic)
    End Sub
    ''' <summary>
    ''' FRect must be set before PositionLights, because GetRect reads it. Green must be lit before
    ''' the thread starts, so the first change begins from a lit green.
    ''' </summary>
    Sub New(ByVal Rect As Rectangle)
        FRect = Rect
        PositionLights()
        TurnOnGreen()
        CreateThread()
    End Sub

    Private MustInherit Class Light
        Public State As Boolean
        Public Rect As Rectangle
        Sub New()
            State = False
        End Sub
        ''' <summary>
        ''' Element 0 is the unlit brush and element 1 is the lit brush, chosen by State in
        ''' GetBrush.
        ''' </summary>
        Protected MustOverride ReadOnly Property BrushArray() As Brush()
        Protected Function GetBrush() As Brush
            If State Then Return BrushArray(1) Else Return BrushArray(0)
        End Function
        Sub Draw(ByVal Graphic As Graphics)
            Graphic.FillEllipse(GetBrush(), Rect)
        End Sub
    End Class

    Private Class RedLight
        Inherits Light
        Protected Overrides ReadOnly Property BrushArray() As Brush()
            Get
                Static R As Brush() = {Brushes.Gray, Brushes.Red}
                Return R
            End Get
        End Property
    End Class
    Private Class YellowLight
        Inherits Light
        Protected Overrides ReadOnly Property BrushArray() As Brush()
            Get
                Static Y As Brush() = {Brushes.Gray, Brushes.Yellow}
                Return Y
            End Get
        End Property
    End Class
    Private Class GreenLight
        Inherits Light
        Protected Overrides ReadOnly Property BrushArray() As Brush()
            Get
                Static G As Brush() = {Brushes.Gray, Brushes.Green}
                Return G
            End Get
        End Property
    End Class


    ''' <summary>
    ''' Array order fixes the indexes: 0 is green, 1 is yellow and 2 is red. Green, Yellow, Red,
    ''' ChangeState and GetRect all depend on this order.
    ''' </summary>
    Private FLights() As Light = {New GreenLight, New YellowLight, New RedLight}
    Private FRect As Rectangle
    Private FThread As Thread
   
   

    Public Sub NextSignal()
        ' IsAlive stays true while this loop runs, so it repeats until StopSignal aborts the
        ' thread. SleepTime is read before ChangeState, so each wait is how long the current lamp
        ' stays lit.
        While FThread.IsAlive
            System.Threading.Thread.Sleep(SleepTime)
            ChangeState()
            DoChange()
        End While
    End Sub

    Protected Sub CreateThread()
        FThread = New Thread(New ThreadStart(AddressOf NextSignal))
        FThread.IsBackground = True
        StartSignal()
    End Sub

  
    Protected Sub StartSignal()
        FThread.Start()
    End Sub
    Protected Sub StopSignal()
        FThread.Abort()
        FThread.Join()
    End Sub

    Protected Sub KillThread()
        StopSignal()
        FThread = Nothing
    End Sub
    Protected Sub DrawLights(ByVal Graphic As Graphics)
        For I As Integer = 0 To FLights.GetUpperBound(0)
            FLights(I).Draw(Graphic)
        Next I
    End Sub

    Private ReadOnly Property Green() As Light
        Get
            Return FLights(0)
        End Get
    End Property
    Private ReadOnly Property Yellow() As Light
        Get
            Return FLights(1)
        End Get
    End Property
    Private ReadOnly Property Red() As Light
        Get
            Return FLights(2)
        End Get
    End Property
    Private ReadOnly Property Rect() As Rectangle
        Get
            Return FRect
        End Get
    End Property

    Private Sub PositionLights()
        For I As Integer = 0 To FLights.GetUpperBound(0)
            FLights(I).Rect = GetRect(I)
        Next
    End Sub
    Private Sub TurnOnGreen()
        Green.State = True
    End Sub
    Private Sub DoChange()
        RaiseEvent OnChange(Me, Nothing)
    End Sub

 
    Private Function GetRect(ByVal Index As Integer) As Rectangle
        Dim Left As Integer
        Dim Top As Integer
        Dim Y As Integer
        Dim Width As Integer
        Dim Height As Integer
        Left = Rect.Left + 10
        Y = Rect.Top + 10
        ' Index 2 (red) goes at the top and index 0 (green) at the bottom. For a body of
        ' (10,10,100,300), green's Top is 20 + 2/3*300 = 220 and red's is 20. Each lamp is 80 by
        ' 80 at Left 20.
        Top = Y + CInt((2 - Index) / 3 * Rect.Height)
        Width = Rect.Width - 20
        Height = CInt(Rect.Height / 3) - 20
        Return New Rectangle(Left, Top, Width, Height)
    End Function

    Private Sub ChangeState()
        Static Current As Integer = 0
        ' The Static counter is kept per Signal and starts at 0, matching the green lit by
        ' TurnOnGreen. Its values run 0→1→2→0, which gives green→yellow→red→green.
        Current = (Current + 1) Mod 3
        For I As Integer = FLights.GetLowerBound(0) To FLights.GetUpperBound(0)
            FLights(I).State = (I = Current)
        Next

    End Sub
    Private Function SleepTime() As Integer
        Static Sleeps() As Integer = {1000, 5000}

        ' Yellow is held for 1000 ms, while green and red are each held for 5000 ms.
        If Yellow.State Then Return Sleeps(0)

        Return Sleeps(1)

    End Function

    'Public interface of the Signal class:
    Public Overloads Sub Dispose()
        ' This Static flag is kept per instance, so a second Dispose call on the same Signal does
        ' nothing.
        Static HasRun As Boolean = False
        If Not HasRun Then
            HasRun = True
            KillThread()
            GC.SuppressFinalize(Me)
        End If
    End Sub

End Class
