Module Module1

    Sub Main()
        DemoQueue()
        DemoSetRange()
    End Sub

    Sub ArrayListDemo()

        Dim l1 As ArrayList = New ArrayList(10)
        l1.Add("Item")
        Debug.WriteLine(l1.Capacity)
        Debug.WriteLine(l1.Item(0))
        Dim l2 As ArrayList = New ArrayList()
        ' Repeat yields one element that is l1 itself, not l1's items.
        l2 = ArrayList.Repeat(l1, 1)
    End Sub

    Sub DemoSetRange()
        '  The array is declared with an upper bound one less than its length
        Dim al As ArrayList = New ArrayList(6)
        Dim i As Integer
        Dim arr((5 - 1)) As Int32
        arr(0) = 0
        arr(1) = 1
        arr(2) = 2
        arr(3) = 3
        arr(4) = 4
        ' Initialize the capacity
        al.Capacity = arr.Length
        ' Insert the array into the arraylist collection
        al.InsertRange(0, arr)
        For i = 0 To al.Count - 1
            Debug.WriteLine(al.Item(i))
        Next
        ' The Int32 elements and the Integer 3 are boxed values of the same type, so Contains
        ' matches by value and reports True.
        Debug.WriteLine("Contains 3? " & al.Contains(3).ToString)
    End Sub
    Sub DemoHashTable()
        '  Create a new HashTable, and IDictionaryEnumerator
        '  to enumerate its contents
        Dim hash As New Hashtable
        Dim ienum As IDictionaryEnumerator
        hash.Add("555-55-5555", "Alex Miller")
        hash.Add("555-55-5556", "Sam Carter")
        hash.Add("555-55-5557", "John Doe")
        '  Because HashTable objects are by definition an IDictionary
        '  instance, it exposes IDictionaryEnumerator for us
        ienum = hash.GetEnumerator
        ' Enumeration follows hash buckets, not the order of the Add calls.
        While ienum.MoveNext = True
            Debug.WriteLine(ienum.Key.ToString & "=" & _
              ienum.Value.ToString)
        End While
    End Sub
    Sub DemoSortedList()
        Dim sl As New SortedList
        ' Keys are kept sorted, so "Doe, Jane" comes before "Doe, John".
        sl.Add("Doe, John", "John")
        sl.Add("Doe, Jane", "Jane")
    End Sub
    Sub DemoQueue()
        Dim q As New Queue
        q.Enqueue("One")
        q.Enqueue("Two")
        ' Checking Count first avoids Dequeue throwing on an empty queue; items come out in
        ' insertion order, One then Two.
        While q.Count > 0
            Debug.WriteLine(q.Dequeue)
        End While
    End Sub

End Module
