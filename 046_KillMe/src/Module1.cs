/*
 * Writes a greeting to the console, then blocks the main thread for two seconds before Main
 * returns and the program ends.
 */
using Microsoft.VisualBasic;
using System;
using System.Threading;
using static Microsoft.VisualBasic.Conversion;
using static Microsoft.VisualBasic.CompilerServices.Operators;



namespace KillMe
{
	internal static class Module1
	{
		[STAThread]
		public static void Main()
		{
			Console.WriteLine("Hello World!");
			Thread.Sleep(2000);
		}
	}
}
