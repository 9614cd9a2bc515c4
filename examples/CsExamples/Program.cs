using System;

/// <summary>Runs the example of one C# library part: CsExamples NNN runs class PartNNN's Run().</summary>
static class Program
{
    [STAThread]
    static int Main(string[] args)
    {
        var example = args.Length == 1 ? Type.GetType("Part" + args[0]) : null;
        if (example == null)
        {
            Console.Error.WriteLine("usage: CsExamples NNN   (the part number of a C# library)");
            return 2;
        }
        example.GetMethod("Run").Invoke(null, null);
        return 0;
    }
}
