/*
 * Sorts a list taken from the command line, or from a prompt when none was given, and prints one
 * item per line. Run reads and validates the input, then a Sort instance sorts its array in place
 * before displaying it.
 */
using Microsoft.VisualBasic;
using static Microsoft.VisualBasic.CompilerServices.Operators;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Threading;
namespace Console
{
	public partial class Sort
	{
		private string[] Data;
		public Sort(string[] Args)
		{
			Data = Args;
		}
		public void BubbleSort()
		{
			int a;
			int b;
			string swap;
			int upper;
			// Compares every pair (a, b) with b after a, swapping when Data[a] sorts after
			// Data[b]. With a single element, last is -1, so the outer loop never runs.
			int last = checked(Data.GetUpperBound(0) - 1);
			int lower = Data.GetLowerBound(0);
			for (a = lower; a <= last; a += 1)
			{
				int start = a + 1;
				upper = Data.GetUpperBound(0);
				for (b = start; b <= upper; b += 1)
				{
					// Binary comparison orders by character code, so "10" sorts before "2" and
					// empty entries come first.
					if (Operators.CompareString(Data[a], Data[b], false) > 0)
					{
						swap = Data[a];
						Data[a] = Data[b];
						Data[b] = swap;
					}
				}
			}
		}
		public static void Run()
		{
			string input = GetInput();
			// Every comma and every space separates items, so "b, a" yields "b", "", "a", which
			// prints a blank line first.
			DoCommand(input.Split(", ".ToCharArray()));
		}
		static void DoCommand(string[] Args)
		{
			new Sort(Args).Process();
		}
		void Process()
		{
			BubbleSort();
			Display();
		}
		void Display()
		{
			IEnumerator enumerator = Data.GetEnumerator();
			while (enumerator.MoveNext())
				System.Console.WriteLine(enumerator.Current);
		}
		static void Prompt()
		{
			System.Console.Write("Enter comma delimited list to sort:  ");
		}
		static void Validate(string Input)
		{
			// Null and empty input compare equal here, so either one logs the syntax line to
			// error.log and ends the app.
			if (Operators.CompareString(Input, null, false) == 0)
			{
				System.Console.Error.WriteLine("Syntax: console 1,2,3,4,...,n");
				Thread.Sleep(2500);
				ProjectData.EndApp();
			}
		}
		static string GetInput()
		{
			string input;
			if (Operators.CompareString(Interaction.Command(), null, false) == 0)
			{
				Prompt();
				input = System.Console.ReadLine();
			}
			else
			{
				input = Interaction.Command();
			}
			Validate(input);
			return input;
		}
	}
}
