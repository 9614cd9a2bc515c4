/*
 * Redirects standard error to error.log in the working directory, runs the interactive sort, then
 * waits 2.5 seconds before the process exits.
 */
using Microsoft.VisualBasic;
using static Microsoft.VisualBasic.CompilerServices.Operators;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.IO;
namespace Console
{
	[StandardModule]
	sealed class Module1
	{
		static StreamWriter NewError;
		public static void SetErrorDevice()
		{
			NewError = new StreamWriter("error.log");
			// Each error line is written to the file at once, because this writer is never closed.
			NewError.AutoFlush = true;
			System.Console.SetError(NewError);
		}
		[STAThread]
		public static void Main()
		{
			SetErrorDevice();
			Sort.Run();
			System.Threading.Thread.Sleep(2500);
		}
	}
}
