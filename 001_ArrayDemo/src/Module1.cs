using System;
using System.Collections;
using System.Diagnostics;

namespace ArrayDemo
{
	internal static class Module1
	{
		// The array demonstration below should compile and run. Execute and view
		// the results in the Immediate window. 

		public static void Main()
		{
			// You can also call the NestArrays procedure.
			NestArrays();

			int[] intArray;
			Array[] jaggedArray;
			IEnumerator myEnumerator;
			double[] dblArray;
			string[] a1, a2, strArray = {"This", "is", "a", "test"};

			// a2 is the same array object as strArray, not a copy, so the sort and reverse below
			// also reorder strArray.
			a2 = strArray;
			dblArray = new double[3];

			// Call the shared Sort method.
			Array.Sort(a2);

			// Get an enumerator for the array.
			myEnumerator = a2.GetEnumerator();
			// Traverse the sorted array.
			while ((myEnumerator.MoveNext())) {
				Debug.WriteLine(myEnumerator.Current);
			}

			// Reverse the order of the elements.
			Array.Reverse(a2);
			// Reset the enumerator.
			myEnumerator.Reset();
			// Traverse the reversed array.
			while ((myEnumerator.MoveNext())) {
				// Reset rewinds to before the first element; Reverse ran on the same array, so
				// this pass reads the new order.
				Debug.WriteLine(myEnumerator.Current);
			}

			// After sorting to a, is, test, This and reversing, "test" sits at index 1.
			Debug.WriteLine(Array.IndexOf(a2, "test"));
			// Create an array.
			a1 = new string[a2.Length];
			// Copy elements from one array to another.
			Array.Copy(a2, a1, a2.Length);
			// Call a method for a specific array.
			Debug.WriteLine(Array.IndexOf(a1, "a"));

			// The example code below demonstrates a jagged array.
			jaggedArray = new Array[5];
			// The slot holds the array as the base type Array, so reading an element needs the
			// cast below.
			jaggedArray[0] = a2;

			Debug.WriteLine(((string[])(jaggedArray[0]))[0]);
		}

		// Jagged arrays are ragged arrays.
		public static void NestArrays()
		{
			string stringA;
			string[] strArray = {"This", "is", "a", "test"};
			Array[] jaggedArray;
			object obj;
			string[] a1;

			// Array of arrays.
			jaggedArray = new Array[5];
			jaggedArray[0] = strArray;
			// Casting back to string[] works only because slot 0 holds a string array; other slots
			// are still null.
			obj = jaggedArray[0];
			a1 = ((string[])(obj));
			stringA = a1[0];
			Debug.WriteLine(stringA);
		}
	}
}
