Imports System.Threading

Friend Class MonitorDemo

    ' this is the array that we are going to sort
    Dim Integers() As Integer
    ' this indicates how man items to sort
    Dim MAX As Integer = 1000
    ' these represnt the items that we are comparing
    Dim I, J As Integer
    ' signalled once SortArray holds the lock on Integers
    Dim SortHasLock As New ManualResetEvent(False)

    Public Sub FillArray()
        ' An upper bound of MAX gives MAX + 1 elements, indexes 0 to 1000.
        ReDim Integers(MAX)

        Dim k As Integer
        Dim r As New Random

        ' fill it up from MAX to Zero backwards
        ' doing this assures that it is not in any
        ' order other than reverese...
        For k = 0 To Integers.Length - 1
            ' With 1001 elements, index 0 gets 1000 and index 1000 gets 0.
            Integers(k) = Integers.Length - 1 - k
        Next

    End Sub

    Public Sub SortArray(ByVal State As Object)

        ' Before we start working with the array
        ' insure that the thread has exclusive cccess 
        ' the the object
        Monitor.Enter(Integers)
        SortHasLock.Set()

        Dim TempData As Integer
        ' the first time thru I will =0
        For I = 0 To Integers.Length - 1
            ' the first time thru J will =1
            For J = I + 1 To Integers.Length - 1
                ' if this item is larger than the next
                ' then perform the swap so it gets sorted
                If Integers(I) > Integers(J) Then
                    TempData = Integers(I)
                    Integers(I) = Integers(J)
                    Integers(J) = TempData
                End If
            Next

            ' release the lock we hold on object Integers
            ' and wait until Monitor.Pulse is called
            ' for Integers. Other threads may obtain a 
            ' lock on Integers while Monitor.Wait has
            ' released it
            Monitor.Wait(Integers)

            ' Reached only after the printing thread pulses, so the sort advances one outer
            ' pass per pulse.
            Console.Write("Sorted: ")

            ' Let go another thread waiting to obtain a
            ' lock on Integers
            Monitor.Pulse(Integers)
        Next

        ' Exit method means that we no longer require
        ' exclusive access to Integers object
        Monitor.Exit(Integers)

    End Sub ' SortArray

    Public Sub PrintArray(ByVal State As Object)

        ' Static keeps PrintIndex between calls, so another call resumes where the last one
        ' stopped.
        Static PrintIndex As Integer = 0

        ' request acces to the Integer object and obtain an object lock
        SortHasLock.WaitOne()
        Monitor.Enter(Integers)

        ' allow the other thread to get an object lock, since this thread
        ' holds the lock and already has the data
        Monitor.Pulse(Integers)

        ' Wait gives up the lock until a Pulse arrives. It returns False when none comes
        ' within 1000 ms, which is the only way this loop ends.
        Do While Monitor.Wait(Integers, 1000)
            ' Wait releases the lock on Integers.
            ' When Pulse is called in SortArray, PrintArray attempts to regain control of 
            ' the lock on Integers and then prints the next array element

            ' print the recently sorted data        
            If PrintIndex <= I Then
                Console.WriteLine(Integers(PrintIndex))
                PrintIndex += 1
            End If

            ' notify the other thread (i.e., the SortArray thread) so that it
            ' can compete for the lock on Integers
            Monitor.Pulse(Integers)
        Loop

        ' The Do structure ends when Monitor.Wait returns False after
        ' printing all the data items
        ' request exit for the object lock
        Monitor.Exit(Integers)
    End Sub


    ''' <summary>
    ''' Pool threads are background threads, so Main must block on ReadLine or the process ends
    ''' before sorting and printing finish.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' create the object that contains a method 
        ' for us to execute
        Dim sort As New MonitorDemo

        ' assign the array to be used by the object
        sort.FillArray()

        ' sort the array - in a Thread
        ' specify the address to use for the
        ' new thread by using AddressOf
        ThreadPool.QueueUserWorkItem( _
            AddressOf sort.SortArray)

        ' print the array - in a Thread
        ' specify the address to use for the
        ' new thread by using AddressOf
        ThreadPool.QueueUserWorkItem( _
            AddressOf sort.PrintArray)

        ' wait for the readline before closing the app
        ' which would let all the treads die...
        Console.ReadLine()

    End Sub


End Class
