Imports System.Globalization

Module DemoDataTypes
    Sub MembersOf()
        ' Demonstrate the methods, constructors, properties, and fields of a variable ...

        Dim d As Integer

        ' ... Cast to object.
        Debug.WriteLine(DirectCast(d, Object).GetType())

        ' ... with a namespace

        Debug.WriteLine(Integer.MaxValue)

        Debug.WriteLine(System.Int32.MaxValue)

        Dim o As Object

        ' o is Nothing, and any Integer compares greater than Nothing, so this prints 1.
        Debug.WriteLine(d.CompareTo(o))

        Dim b As Boolean = True

        Debug.WriteLine(b)

        ' ... Shared method.
        Dim j1 As Integer = Integer.Parse(100000)

        Debug.WriteLine(j1)

        ' ... Instance method and then inline.
        Dim s As String = "4"

        Dim j2 As Integer = Int32.Parse(s)

        Debug.WriteLine(j2)

        MsgBox(s.GetHashCode())

        ' ... Instance method with wrapper type in C#.

        Dim c As Integer = d

        ' CompareTo returns 0 because d equals c, and 0 converts to False while any nonzero result
        ' converts to True.
        b = d.CompareTo(c)

        Debug.WriteLine(b)

        b = d.Equals(c)

        Debug.WriteLine(b)

        ' ... Shared method with wrapper type.
        MsgBox(d.GetTypeCode())

    End Sub

    Sub DemoFloat()
        ' Demonstrate Single and Double types.

        Dim f As Single

        ' An unassigned Single is 0, so the product is 0 and this shows True.
        MsgBox(f * 10000 = 0)

        Dim d As Double = 5

        Dim e As Object = -5

        ' The Object operand makes / a Double division, so -5 / 0 gives negative infinity instead
        ' of raising an exception.
        d = e / 0

        MsgBox("IsInfinity:" & Double.IsInfinity(e / 0))

        MsgBox(e / 0)

        ' The square root of a negative number is NaN, not an exception.
        MsgBox(Math.Sqrt(-1))

        ' ... Min and Max constants.
        MsgBox(Double.Epsilon)

        ' Epsilon is the smallest positive value (about 4.9E-324 for Double and 1.4E-45 for
        ' Single), not the gap above 1.
        MsgBox(Single.Epsilon)
    End Sub

    Sub DemoDecimal()
        ' Demonstrate System.Decimal type.

        Dim f1 As Decimal
        Dim f2 As Decimal

        ' Unassigned Decimals are both zero, so Compare returns 0.
        MsgBox(Decimal.Compare(f1, f2))

        ' ... Divide with constructors.
        Dim d1 As Decimal = New Decimal(10)

        ' The arguments are the low, middle and high words, the sign and the scale, so this is 57
        ' with scale 1, or 5.7, and 10 / 5.7 is about 1.7544.
        Dim d2 As Decimal = New Decimal(57, 0, 0, False, 1)

        MsgBox(Decimal.Divide(d1, d2))

        ' ... Use Floor method.
        MsgBox(Decimal.Floor(New Decimal(57, 0, 0, False, 1)))

        ' ... Access array of integers.
        MsgBox(Decimal.GetBits(New Decimal(3)).GetValue(0))
    End Sub

    Sub DemoStruct()
        ' Demonstrate structure type with Decimal.

        ' ... Create new decimal on stack.
        Dim d1 As New Decimal(100)

        Dim d2 As New Decimal(200)

        ' ... Change with addition.
        d1 = Decimal.Add(d1, d2)

        ' ... Use negation methods.
        d1 = Decimal.Negate(Decimal.Negate(d1))

        ' ... Assign to another decimal variable on stack.
        d1 = d2

        Dim o1 As ValueType
    End Sub

    Sub DemoChar()
        ' Demonstrate Char type and shared methods.

        Dim c As Char = "a"

        ' ... Use ToUpper shared method.
        MsgBox(Char.ToUpper(c))
    End Sub

    Sub DemoString()
        ' Demonstrate String type.

        Dim s1 As String = "Welcome to Valhalla Tower Material Defender"

        ' ... Create copy of string with Clone.
        Dim c As String = s1.Clone()

        ' ... Use instance and shared methods of String.
        Debug.WriteLine(s1.ToLower())

        Debug.WriteLine(s1.ToUpper())

        Debug.WriteLine(c.EndsWith("Defender"))

        ' ... Access element in string, similar to an array of Chars.
        Debug.WriteLine(s1(5))

        ' ... Join two strings together.
        Dim joined As String = "Hello" & " " & "World"

        Debug.WriteLine(joined)

        ' ... Get substring.
        Dim sub1 As String = s1.Substring(5, 10)

        ' This prints "me to Valh", the ten characters starting at zero-based index 5.
        Debug.WriteLine(sub1)

        ' ... Format a date that is stored in a string.
        Debug.WriteLine(String.Format("Abraham Lincoln was born {0:s}", "Febraury 12"))

        ' ... Enumerate the string.
        For Each c1 As Char In s1
            Debug.WriteLine(c1)
        Next

        ' ... Create and join an array of strings.
        Dim ar1() As String = {"2", "12", "1966"}

        Dim date1 As String = String.Join("/", ar1)

        ' Join puts "/" between the elements, giving "2/12/1966".
        MsgBox(date1)
    End Sub

    Sub DemoBoolean()
        ' Demonstrate Boolean type with True and False values.

        Dim b As Boolean

        ' ... Set to true.
        b = True

        Debug.WriteLine(b)

        ' ... Set back to false.
        b = False

        Debug.WriteLine(b)

        ' ... Make sure Boolean values are not integers.
        b = False

        Debug.WriteLine(b)

        b = False

        Debug.WriteLine(b)

        Dim d As Integer

        d = 7

        Debug.WriteLine(d)

        ' False converts to the Integer 0, and True would convert to -1.
        d = False

        Debug.WriteLine(d)

        d = False

        Debug.WriteLine(d)

        d = -6

        Debug.WriteLine(d)
    End Sub

    Sub TestDateTime()
        ' Demonstrate date and time functions.

        Debug.WriteLine(Date.FromOADate(0.5))

        ' FromOADate(0.5) is noon on day zero, and a time-only string parses onto today's date.
        Debug.WriteLine(Date.Parse("12:00:00 PM"))

        ' ... Show AMDesignator from info (or must use CultureInfo class).
        Dim info As New DateTimeFormatInfo()

        ' The parameterless constructor gives culture-independent settings, so this is "AM"
        ' whatever the machine culture.
        Debug.WriteLine(info.AMDesignator)

        ' ... Test some date and time values.
        Debug.WriteLine(Date.ParseExact("12:42", "hh:mm", info))

        ' At 10,000,000 ticks per second this is about 11,574 days after 1 January 0001, and .Date
        ' drops the time part.
        Dim d1 As New Date(10000333333333333)

        Debug.WriteLine("10000 ticks is " & d1.Date)

        Dim d2 As Date = Now

        Debug.WriteLine(d2.ToUniversalTime().GetType().Name)

        ' UTC minus local time is the negated zone offset, for example -02:00:00 at UTC+2.
        Debug.WriteLine("UTC-LocalTime=" & d2.ToUniversalTime().Subtract(d2).ToString())

        Debug.WriteLine("Ticks since 12:00AM January 1, 1 CE=" & Now.Ticks.ToString())
    End Sub
End Module
