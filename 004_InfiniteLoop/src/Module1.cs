/*
 * Loops forever at startup, so Main never returns.
 */
using System;
using Microsoft.VisualBasic;

namespace InfiniteLoop
{
    sealed class Module1
    {
        [System.STAThread()]
        public static void Main()
        {
            // Without DEBUG, WriteLine is compiled out and this spins empty.
            while (true)
                System.Diagnostics.Debug.WriteLine("Stuck");
        }
    }
}
