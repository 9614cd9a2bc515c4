Imports System.Reflection
Imports FieldsAndProperties
Imports Xunit

Public Class FieldsAndPropertiesTests

    ''' <summary>
    ''' Reads a private instance field by name and casts it to T. A wrong name makes GetField return
    ''' Nothing, and the call fails.
    ''' </summary>
    Private Shared Function Field(Of T)(ByVal form As Form1, ByVal name As String) As T
        Return CType(GetType(Form1).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), T)
    End Function

    <Fact>
    Public Sub TemperatureKeepsTheLastValueBelow400()
        Using f As New Form1
            f.Show()
            ' A legal value is set first, so the check below can tell that 400 was dropped rather
            ' than never set.
            f.Temperature.Value = 250
            ' 400 fails Stove's Debug.Assert and is ignored.
            Dialogs.Answer(Sub() f.Temperature.Value = 400)
            Assert.Equal(250.0, Field(Of Stove)(f, "AStove").Temperature)
        End Using
    End Sub

    <Fact>
    Public Sub ThrottleScrollSetsTheFuelSystemsThrottle()
        Using f As New Form1
            f.Show()
            f.Throttle.Value = 2
            ' Setting Value doesn't raise Scroll, so OnScroll is invoked through reflection to
            ' raise it as a drag would. Position 2 should map to Accelerate.
            GetType(TrackBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.Throttle, {EventArgs.Empty})
            Assert.Equal(FuelSystem.ThrottleSetting.Accelerate, Field(Of FuelSystem)(f, "AFuelSystem").Throttle)
        End Using
    End Sub

    ''' <summary>
    ''' Clicks Button1 the given number of times and records its caption after each click. The index
    ''' carries over between calls on the same form.
    ''' </summary>
    Private Shared Function NextIndexTexts(ByVal f As Form1, ByVal clicks As Integer) As String()
        Return Enumerable.Range(0, clicks).Select(Function(i)
                                                      f.Button1.PerformClick()
                                                      Return f.Button1.Text
                                                  End Function).ToArray()
    End Function

    <Fact>
    Public Sub NextIndexCyclesThroughTheStrings()
        Using f As New Form1
            f.Show()
            ' Four clicks wrap around: after "Three" the index returns to "One".
            Assert.Equal({"One", "Two", "Three", "One"}, NextIndexTexts(f, 4))
        End Using
    End Sub

    <Fact>
    Public Sub SwapIndexSwapsOneAndTwoAndBack()
        Using f As New Form1
            f.Show()
            f.Button2.PerformClick()
            ' Each run of three clicks ends on the third slot, so the next run starts from the
            ' first again. After one swap the first two slots read Two, One; a second swap
            ' restores them.
            Assert.Equal({"Two", "One", "Three"}, NextIndexTexts(f, 3))
            f.Button2.PerformClick()
            Assert.Equal({"One", "Two", "Three"}, NextIndexTexts(f, 3))
        End Using
    End Sub

    <Fact>
    Public Sub TestIndexedShowsMinusOneThenTheIndexedExceptionsMessage()
        Using f As New Form1
            f.Show()
            ' Two boxes in order: the index Button3 reads first, then the message of the
            ' IndexedException it catches.
            Assert.Equal({"-1", "-1 is an invalid index"}, Dialogs.Answer(AddressOf f.Button3.PerformClick))
        End Using
    End Sub

    <Theory>
    <InlineData("Four", 1, "-1 is an invalid index")>
    <InlineData("Two", 3, "3 is an invalid index")>
    Public Sub NamesRefusesAnUnknownNameOrIndexAndKeepsTheStrings(ByVal name As String, ByVal newIndex As Integer, ByVal message As String)
        ' A fresh Indexed for each case. "Four" isn't one of its names and fails with -1, while
        ' "Two" moved to index 3 is out of range. Either way the three strings stay as they were.
        Dim strings As New Indexed
        Assert.Equal(message, Assert.Throws(Of IndexedException)(Sub() strings(name) = newIndex).Message)
        Assert.Equal({"One", "Two", "Three"}, {strings.Strings(0), strings.Strings(1), strings.Strings(2)})
    End Sub

    <Fact>
    Public Sub ModifiersShowsTheElapsedTimeAndTheSharedName()
        Using f As New Form1
            f.Show()
            Dim shown = Dialogs.Answer(AddressOf f.Button4.PerformClick)
            Assert.Equal(2, shown.Count)
            ' The first box must parse as a TimeSpan of 1 to 10 seconds; the second holds the
            ' shared name.
            Assert.InRange(TimeSpan.Parse(shown(0)), TimeSpan.FromSeconds(1), TimeSpan.FromSeconds(10))
            Assert.Equal("PropertyModifiers", shown(1))
        End Using
    End Sub

    <Fact>
    Public Sub IDisposableDropsTheObjectWithoutDisposingIt()
        Using f As New Form1
            f.Show()
            ' Button5 must finish without showing any box.
            Assert.Empty(Dialogs.Answer(AddressOf f.Button5.PerformClick))
        End Using
    End Sub

End Class
