' Counts loop passes against a per-thread counter, then prints the thread id and total.
Imports System.Threading

Public Class ThreadStaticDemo

	Private Count As Integer

	<ThreadStatic()> Private Shared I As Integer = 0


	Public Sub New()
		Count = 0
	End Sub

	Private Sub WriteCount()
		Console.WriteLine(String.Format("Thread {0} added {1} to count", _
			AppDomain.GetCurrentThreadId(), Count))
	End Sub

	Public Sub Increment()
		' Each thread has its own I, so its first call adds 999,999 to Count and later calls on
		' that thread add none.
		While Interlocked.Increment(I) < 1000000
			Me.Count += 1
		End While
		Me.WriteCount()
	End Sub


	Public Shared Function Instance() As ThreadStaticDemo
		Return New ThreadStaticDemo()
	End Function

End Class
