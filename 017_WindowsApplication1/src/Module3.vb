Module Module3
    Sub MultipleVariables()
        ' Demonstrate two variables on the same line.

        ' ... Assign the variables the literal value 5.
        Dim value1 As Integer = 5

        Dim value2 As Integer = 5

        ' ... Assign the variables the same value.
        Dim value3 As Integer = 15
    End Sub

    Sub Multiples()
    End Sub

    Sub Constants()
        ' Demonstrate constants, which are assigned only once at the declaration.

        ' ... With other variables at runtime.
        Dim value3 As Date = Now

        ' Nothing for a Date constant is its default, midnight of 1 January 0001.
        Const value4 As Date = Nothing

        Debug.WriteLine(value4)
    End Sub

    Sub OperatorTest()
        ' Demonstrate numeric types with arithmetic operators.

        Dim value1 As Integer = 2

        value1 *= 5

        Debug.WriteLine(value1)

        ' value1 is 10 here, and / always divides as floating point, so this is 3.333...; \ would
        ' give 3.
        Dim value2 As Double = value1 / 3

        Debug.WriteLine(value2)
    End Sub

    Sub ConversionTest()
        Dim value1 As Date = Date.Parse("12:00:00 AM")

        MsgBox(value1)

        Dim value2 As String = value1.ToString()

        ' ... Casts a string to a Date.
        MsgBox(value2)
        ' CDate parses with the current culture, the same one ToString used, so the value
        ' round-trips.
        MsgBox(CDate(value2))
    End Sub

    Sub BlockScope()
        ' Demonstrate for loop in block scope.

        ' ... Declare total outside of block scope.
        Dim total As Integer

        ' ... Loop with new counter / loop variable each iteration.

        For i As Integer = 1 To 100
            ' The loop runs 100 times, so total ends at 100, and i exists only inside the loop.
            total += 1
        Next

        MsgBox(total)
    End Sub

    Sub WhileEndWhileTest()
        ' Demonstrate the WhileEnd While construct.

        Dim i As Integer = 1

        ' The increment comes before the write, so this prints 2 through 10.
        While i < 10
            i += 1

            Debug.WriteLine(i)
        End While
    End Sub

    Function GetArray() As Byte()
        ' Return a simple byte array.

        Return New Byte() {0, 1, 2, 3, 4, 5}
    End Function

    Sub TestArray()
        ' Create 10 by 10 "ten by ten" array.
        ' This is an overly simple one.
        Dim array1(,) As Double = New Double(10, 10) {}

        Dim i As Integer

        ' The declaration gives upper bounds, so each dimension runs from 0 to 10, giving 11 by 11
        ' elements.
        For i = array1.GetLowerBound(0) To array1.GetUpperBound(0)
            Dim j As Integer

            For j = array1.GetLowerBound(1) To array1.GetUpperBound(1)
                ' ... Initialize an element in the 2D array.
                array1(i, j) = i * j

                Debug.WriteLine(array1(i, j))
            Next
        Next

        ' Change dimensions of 10 by 10 array to 10 by 100 array.
        ReDim Preserve array1(10, 100)

        ' Preserve may change only the last dimension, so this prints 10 and then 100.
        Debug.WriteLine(array1.GetUpperBound(0))

        Debug.WriteLine(array1.GetUpperBound(1))

        ' ... Use a function to return an array.
        Dim array2() As Byte = GetArray()

        For i = array2.GetLowerBound(0) To array2.GetUpperBound(0)
            Debug.WriteLine(array2(i))
        Next

        ' ... Demonstrate an exception.

        Dim value As Integer

        Try
            ' / yields 0 / 0, which is NaN, and converting NaN back to Integer raises the
            ' OverflowException caught below.
            value /= 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Sub DemoStack()
        ' Demonstrate the Stack class in the System.Collections namespace.

        Dim s As New Stack()

        ' ... Push integers onto the stack of the same type.
        Dim i As Integer

        ' This pushes the codes 102 down to 65 as boxed integers, so the pops print numbers from
        ' 65 up to 102.
        For i = Asc("f"c) To Asc("A"c) Step -1
            s.Push(i)
        Next

        ' ... Step through the characters in the stack.
        While s.Count > 0
            Debug.WriteLine(s.Pop())
        End While
    End Sub
End Module
