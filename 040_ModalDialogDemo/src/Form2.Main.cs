/*
 * Shows a new Form2 modally; Main returns once the dialog closes.
 */
using System;

namespace ModalDialogDemo
{
	public partial class Form2
	{
		[STAThread]
		public static void Main()
		{
			new Form2().ShowDialog();
		}
	}
}
