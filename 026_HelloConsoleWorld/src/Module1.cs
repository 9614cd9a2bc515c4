/*
 * Writes a greeting, waits 2.5 seconds and returns; Module1.Main is the entry point and calls
 * ShowGreeting, while ShowMessage and FarDar are not called here.
 */
using System;
using System.Threading;

namespace HelloConsoleWorld
{
    static class Module1
    {
        public static void Main()
        {
            // The class name is qualified because, inside Module1, a bare Main means this method
            // rather than the class.
            HelloConsoleWorld.Main.ShowGreeting();
        }
    }

    public class Main
    {
        [STAThread]    
        public static void ShowGreeting()
        {
            Console.WriteLine("Hello Console World!");
            Thread.Sleep(2500);
        }

        public static void ShowMessage(string Params)
        {
            Microsoft.VisualBasic.Interaction.MsgBox(Params,
                Microsoft.VisualBasic.MsgBoxStyle.OkOnly, null);
        }

        public static void FarDar()
        {
            Console.WriteLine("FarDar");
        }
    }
}
