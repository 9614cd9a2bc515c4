''' <summary>
''' Demonstration routines that show Visual Basic type behavior through message boxes and debug
''' output: implicit conversions, numeric, Decimal and floating-point results, string methods,
''' defaults produced by Nothing, and date and time values. Each Sub stands alone, shares no state
''' and calls no other, so they can run in any order. Results only appear on screen or in the debug
''' output; nothing is returned.
''' </summary>
Module Module1
    Public Sub Test()
        Dim v As Object = "Module1"
        MsgBox(v.GetType.Name)
    End Sub
    Public Sub TestStrictMode()
        Dim i As Integer = 5
        Dim longVal As Long = 100000000000
        ' This implicit narrowing compiles only with Option Strict Off, and since 100000000000
        ' exceeds Integer.MaxValue (2147483647) the conversion raises an OverflowException at run
        ' time.
        i = longVal
        MsgBox(i)
    End Sub
End Module

#Region "Structure and Object Oriented Programming Examples"
Module Module2
    Sub Test()
        MsgBox("Module2")
    End Sub
End Module

#End Region
#Region "DATA TYPES"

Module DemoDataTypes

#Region "Members of Type"

    Sub MembersOf()
        Dim x As Integer
        Debug.WriteLine(x.GetType)
        Debug.WriteLine(Integer.MaxValue)
        Debug.WriteLine(Int32.MaxValue)

        Dim y As Integer, z As String, w As Object
        ' w is Nothing, and Int32.CompareTo returns 1 for a null argument.
        Debug.WriteLine(x.CompareTo(w))
        Dim b As Boolean = True
        Debug.WriteLine(b)

        ' The Integer 100000 is implicitly converted to the string "100000" before parsing.
        Debug.WriteLine(Int32.Parse(100000))
        z = "4"
        Debug.WriteLine(Integer.Parse(z))
        MsgBox(z.GetHashCode)


        y = x
        ' x and y are both 0, so CompareTo gives 0 and b becomes False.
        b = x.CompareTo(y) <> 0
        Debug.WriteLine(b)
        Debug.WriteLine(x.Equals(y))

        MsgBox(x.GetTypeCode)
    End Sub
#End Region

#Region "Floating point and decimal"

    Sub TestFloatingPoint()
        Dim sng As Single
        ' sng starts at 0, so the product stays 0 and the next line shows True.
        sng *= 10000
        MsgBox(sng = 0)
        Dim dbl As Double = 5
        Dim b As Object = -5
        ' Because b is Object, the division is late-bound Double division: -5 / 0 gives negative
        ' infinity instead of throwing.
        dbl = b / 0
        MsgBox("IsInfinity:" & Double.IsInfinity(b / 0))
        MsgBox(b / 0)
        MsgBox(Math.Sqrt(-1))
        MsgBox(Double.Epsilon)
        MsgBox(Single.Epsilon)
    End Sub

    Sub TestDecimal()
        Dim d1 As Decimal
        Dim d2 As Decimal
        MsgBox(Decimal.Compare(d1, d2))
        d1 = 10
        d2 = 5.7D
        MsgBox(Decimal.Divide(d1, d2))
        MsgBox(Decimal.Floor(5.7D))
        ' Element 0 of GetBits holds the low 32 bits of the value, here 3.
        MsgBox(Decimal.GetBits(3).GetValue(0))
    End Sub

    Sub TestDecimalOperators()
        Dim d As Decimal = 100
        Dim e As Decimal = 200
        d = d + e
        d = -(-(d))
        d = e
    End Sub


#End Region

#Region "Character Data"

    Sub TestChar()
        MsgBox(Char.ToUpper("a"c))
    End Sub

    Sub TestStringMethods()
        Dim c As Char
        Dim s As String
        s = "Welcome to Valhalla Tower Material Defender"
        Dim s2 As String = CStr(s.Clone)
        Debug.WriteLine(s.ToLower)
        Debug.WriteLine(s.ToUpper)
        Debug.WriteLine(s2.EndsWith("Defender"))
        Debug.WriteLine(s(5))
        Debug.WriteLine("Hello" & " " & "World")
        Debug.WriteLine(s.Substring(5, 10))
        Debug.WriteLine(String.Format("Abraham Lincoln was born {0:s}", "Febraury 12"))
        For Each c In s
            Debug.WriteLine(c)
        Next
        Dim dateParts() As String = {"2", "12", "1966"}
        MsgBox(String.Join("/", dateParts))
    End Sub

#End Region

#Region "Boolean type and Integer types"

    Sub TestBooleans()
        Dim bln As Boolean
        bln = True
        Debug.WriteLine(bln)
        ' Zero converts to False, and any nonzero value converts to True.
        bln = 0
        Debug.WriteLine(bln)
        bln = Nothing
        Debug.WriteLine(bln)
        bln = CBool(Nothing)
        Debug.WriteLine(bln)
        Dim i As Integer
        i = 7
        Debug.WriteLine(i)
        ' Assigning Nothing to a value type gives its default, 0.
        i = Nothing
        Debug.WriteLine(i)
        i = CInt(Nothing)
        Debug.WriteLine(i)
        i = -6
        Debug.WriteLine(i)

    End Sub

#End Region

#Region "Date and Time"

    Sub TestDateTime()
        '.5 represents half of a day, or noon
        Debug.WriteLine(Date.FromOADate(0.5))
        Debug.WriteLine(Date.Parse("12:00:00 PM"))
        Dim format As New Globalization.DateTimeFormatInfo
        Debug.WriteLine(format.AMDesignator)
        Debug.WriteLine(Date.ParseExact("12:42", "hh:mm", format))
        Dim x As New Date(10000333333333333)
        Debug.WriteLine("10000 ticks is " & x.Date)
        x = Now
        Debug.WriteLine(x.ToUniversalTime.GetType.Name)
        ' Subtracting local time from its UTC form gives the offset as a TimeSpan.
        Debug.WriteLine("UTC-LocalTime=" & x.ToUniversalTime.Subtract(x).ToString)
        Debug.WriteLine("Ticks since 12:00AM January 1, 1 CE=" & Now.Ticks.ToString)
    End Sub

#End Region

End Module

#End Region
